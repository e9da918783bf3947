<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbROResults
    Inherits pbResults

#Region "Standard Container Dispose"
    ''' <summary>
    ''' So it cleans up unwanted Components.
    ''' </summary>
    ''' <param name="disposing"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

#End Region

#Region " Designer Generated Code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'pbROResults
        '
        Me.SuspendLayout()
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.Name = "pbROResults"
        Me.Size = New System.Drawing.Size(86, 33)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
