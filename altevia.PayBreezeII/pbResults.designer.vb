Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbResults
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
        Me.components = New System.ComponentModel.Container()
        Me.BaseToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ValueTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.SuspendLayout()
        '
        'BaseToolTip
        '
        Me.BaseToolTip.AutomaticDelay = 1000
        Me.BaseToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.NameLabel.Location = New System.Drawing.Point(0, 0)
        Me.NameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(35, 13)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "Name"
        Me.BaseToolTip.SetToolTip(Me.NameLabel, "Base")
        '
        'ValueTextBox
        '
        Me.ValueTextBox.AllowDecimal = True
        Me.ValueTextBox.AllowSeparator = True
        Me.ValueTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.ValueTextBox.IsRate = False
        Me.ValueTextBox.Location = New System.Drawing.Point(0, 13)
        Me.ValueTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ValueTextBox.Name = "ValueTextBox"
        Me.ValueTextBox.Size = New System.Drawing.Size(86, 20)
        Me.ValueTextBox.TabIndex = 1
        Me.ValueTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BaseToolTip.SetToolTip(Me.ValueTextBox, "Base")
        '
        'pbResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.ValueTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "pbResults"
        Me.Size = New System.Drawing.Size(86, 33)
        Me.BaseToolTip.SetToolTip(Me, "Base")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BaseToolTip As System.Windows.Forms.ToolTip
    Public WithEvents NameLabel As System.Windows.Forms.Label
    Public WithEvents ValueTextBox As pbNumTextBox

End Class
