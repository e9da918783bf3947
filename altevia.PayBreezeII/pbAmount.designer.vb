<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pbAmount
    Inherits pbUIUserControl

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
        Me.AmtPanel = New System.Windows.Forms.Panel
        Me.AmtPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.AmtLabel = New System.Windows.Forms.Label
        Me.AmtPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'AmtPanel
        '
        Me.AmtPanel.AutoSize = True
        Me.AmtPanel.BackColor = System.Drawing.SystemColors.Control
        Me.AmtPanel.Controls.Add(Me.AmtPbNumTextBox)
        Me.AmtPanel.Controls.Add(Me.AmtLabel)
        Me.AmtPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AmtPanel.Location = New System.Drawing.Point(0, 0)
        Me.AmtPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.AmtPanel.Name = "AmtPanel"
        Me.AmtPanel.Size = New System.Drawing.Size(87, 32)
        Me.AmtPanel.TabIndex = 0
        '
        'AmtPbNumTextBox
        '
        Me.AmtPbNumTextBox.AllowDecimal = True
        Me.AmtPbNumTextBox.AllowSeparator = True
        Me.AmtPbNumTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AmtPbNumTextBox.IsRate = False
        Me.AmtPbNumTextBox.Location = New System.Drawing.Point(0, 13)
        Me.AmtPbNumTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.AmtPbNumTextBox.Name = "AmtPbNumTextBox"
        Me.AmtPbNumTextBox.Size = New System.Drawing.Size(87, 20)
        Me.AmtPbNumTextBox.TabIndex = 5
        Me.AmtPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmtLabel
        '
        Me.AmtLabel.AutoSize = True
        Me.AmtLabel.BackColor = System.Drawing.SystemColors.Control
        Me.AmtLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AmtLabel.Location = New System.Drawing.Point(0, 0)
        Me.AmtLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AmtLabel.Name = "AmtLabel"
        Me.AmtLabel.Size = New System.Drawing.Size(39, 13)
        Me.AmtLabel.TabIndex = 0
        Me.AmtLabel.Text = "Label1"
        Me.AmtLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbAmount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.AmtPanel)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "pbAmount"
        Me.Size = New System.Drawing.Size(87, 32)
        Me.AmtPanel.ResumeLayout(False)
        Me.AmtPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents AmtPanel As System.Windows.Forms.Panel
    Public WithEvents AmtLabel As System.Windows.Forms.Label
    Public WithEvents AmtPbNumTextBox As pbNumTextBox

End Class
