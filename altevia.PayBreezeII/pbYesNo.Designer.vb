<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbYesNo
    Inherits pbUIUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.YesNoLabel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.NoRadioButton = New System.Windows.Forms.RadioButton()
        Me.YesRadioButton = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'YesNoLabel
        '
        Me.YesNoLabel.AutoSize = True
        Me.YesNoLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.YesNoLabel.Location = New System.Drawing.Point(0, 0)
        Me.YesNoLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.YesNoLabel.Name = "YesNoLabel"
        Me.YesNoLabel.Size = New System.Drawing.Size(95, 17)
        Me.YesNoLabel.TabIndex = 0
        Me.YesNoLabel.Text = "Put Text Here"
        Me.YesNoLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.NoRadioButton)
        Me.Panel1.Controls.Add(Me.YesRadioButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 25)
        Me.Panel1.TabIndex = 1
        '
        'NoRadioButton
        '
        Me.NoRadioButton.AutoSize = True
        Me.NoRadioButton.Location = New System.Drawing.Point(58, 2)
        Me.NoRadioButton.Margin = New System.Windows.Forms.Padding(1)
        Me.NoRadioButton.Name = "NoRadioButton"
        Me.NoRadioButton.Size = New System.Drawing.Size(47, 21)
        Me.NoRadioButton.TabIndex = 4
        Me.NoRadioButton.TabStop = True
        Me.NoRadioButton.Text = "No"
        Me.NoRadioButton.UseVisualStyleBackColor = True
        '
        'YesRadioButton
        '
        Me.YesRadioButton.AutoSize = True
        Me.YesRadioButton.Location = New System.Drawing.Point(3, 1)
        Me.YesRadioButton.Margin = New System.Windows.Forms.Padding(1)
        Me.YesRadioButton.Name = "YesRadioButton"
        Me.YesRadioButton.Size = New System.Drawing.Size(53, 21)
        Me.YesRadioButton.TabIndex = 3
        Me.YesRadioButton.TabStop = True
        Me.YesRadioButton.Text = "Yes"
        Me.YesRadioButton.UseVisualStyleBackColor = True
        '
        'pbYesNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.YesNoLabel)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "pbYesNo"
        Me.Size = New System.Drawing.Size(102, 42)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents YesNoLabel As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents NoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents YesRadioButton As System.Windows.Forms.RadioButton

End Class
