<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbYTD
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.YTDLabel = New System.Windows.Forms.Label()
        Me.YTDTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.SuspendLayout()
        '
        'YTDLabel
        '
        Me.YTDLabel.AutoSize = True
        Me.YTDLabel.Dock = System.Windows.Forms.DockStyle.Right
        Me.YTDLabel.Location = New System.Drawing.Point(0, 0)
        Me.YTDLabel.Name = "YTDLabel"
        Me.YTDLabel.Size = New System.Drawing.Size(76, 13)
        Me.YTDLabel.TabIndex = 0
        Me.YTDLabel.Text = "YTD Earnings:"
        '
        'YTDTextBox
        '
        Me.YTDTextBox.AllowDecimal = True
        Me.YTDTextBox.AllowSeparator = True
        Me.YTDTextBox.Dock = System.Windows.Forms.DockStyle.Right
        Me.YTDTextBox.IsRate = False
        Me.YTDTextBox.Location = New System.Drawing.Point(76, 0)
        Me.YTDTextBox.Name = "YTDTextBox"
        Me.YTDTextBox.Size = New System.Drawing.Size(89, 20)
        Me.YTDTextBox.TabIndex = 1
        Me.YTDTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pbYTD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.YTDLabel)
        Me.Controls.Add(Me.YTDTextBox)
        Me.Name = "pbYTD"
        Me.Size = New System.Drawing.Size(165, 23)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents YTDLabel As System.Windows.Forms.Label
    Friend WithEvents YTDTextBox As altevia.PayBreezeII.pbNumTextBox
End Class
