<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MemoForm
#Region "Windows Form Designer generated code "
    Inherits BaseWin

    'The form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
    Me.DefaultsButton = New System.Windows.Forms.Button
    Me.OkButton = New System.Windows.Forms.Button
    Me.Cancel_Button = New System.Windows.Forms.Button
    Me.UsageLabel = New System.Windows.Forms.Label
    Me.MemoPbRichTextBox = New altevia.PayBreezeII.pbRichTextBox
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
    Me.DeftButton = New System.Windows.Forms.Button
    Me.OK_Button = New System.Windows.Forms.Button
    Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
    Me.Button1 = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.TableLayoutPanel1.SuspendLayout()
    Me.TableLayoutPanel4.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.TableLayoutPanel3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.AutoSize = True
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.UsageLabel, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.MemoPbRichTextBox, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 3
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(536, 355)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'TableLayoutPanel4
    '
    Me.TableLayoutPanel4.ColumnCount = 3
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel4.Controls.Add(Me.DefaultsButton, 2, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.OkButton, 0, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.Cancel_Button, 1, 0)
    Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 322)
    Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
    Me.TableLayoutPanel4.RowCount = 1
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel4.Size = New System.Drawing.Size(530, 30)
    Me.TableLayoutPanel4.TabIndex = 3
    '
    'DefaultsButton
    '
    Me.DefaultsButton.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.DefaultsButton.Location = New System.Drawing.Point(407, 3)
    Me.DefaultsButton.Name = "DefaultsButton"
    Me.DefaultsButton.Size = New System.Drawing.Size(67, 23)
    Me.DefaultsButton.TabIndex = 2
    Me.DefaultsButton.Text = "Defaults"
    '
    'OkButton
    '
    Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OkButton.Location = New System.Drawing.Point(54, 3)
    Me.OkButton.Name = "OkButton"
    Me.OkButton.Size = New System.Drawing.Size(67, 23)
    Me.OkButton.TabIndex = 0
    Me.OkButton.Text = "OK"
    '
    'Cancel_Button
    '
    Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Cancel_Button.Location = New System.Drawing.Point(230, 3)
    Me.Cancel_Button.Name = "Cancel_Button"
    Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
    Me.Cancel_Button.TabIndex = 1
    Me.Cancel_Button.Text = "Cancel"
    '
    'UsageLabel
    '
    Me.UsageLabel.BackColor = System.Drawing.SystemColors.Window
    Me.UsageLabel.Dock = System.Windows.Forms.DockStyle.Top
    Me.UsageLabel.Location = New System.Drawing.Point(3, 0)
    Me.UsageLabel.Name = "UsageLabel"
    Me.UsageLabel.Size = New System.Drawing.Size(530, 37)
    Me.UsageLabel.TabIndex = 1
    '
    'MemoPbRichTextBox
    '
    Me.MemoPbRichTextBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.MemoPbRichTextBox.Location = New System.Drawing.Point(3, 56)
    Me.MemoPbRichTextBox.Name = "MemoPbRichTextBox"
    Me.MemoPbRichTextBox.Size = New System.Drawing.Size(530, 260)
    Me.MemoPbRichTextBox.TabIndex = 4
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 3
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel2.Controls.Add(Me.DeftButton, 2, 0)
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 1
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
    Me.TableLayoutPanel2.TabIndex = 0
    '
    'DeftButton
    '
    Me.DeftButton.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.DeftButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.DeftButton.Location = New System.Drawing.Point(135, 38)
    Me.DeftButton.Name = "DeftButton"
    Me.DeftButton.Size = New System.Drawing.Size(62, 23)
    Me.DeftButton.TabIndex = 2
    Me.DeftButton.Text = "Defaults"
    '
    'OK_Button
    '
    Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OK_Button.Location = New System.Drawing.Point(98, 3)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(67, 23)
    Me.OK_Button.TabIndex = 0
    Me.OK_Button.Text = "OK"
    '
    'TableLayoutPanel3
    '
    Me.TableLayoutPanel3.ColumnCount = 3
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.TableLayoutPanel3.Controls.Add(Me.Button1, 2, 0)
    Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
    Me.TableLayoutPanel3.RowCount = 1
    Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
    Me.TableLayoutPanel3.TabIndex = 0
    '
    'Button1
    '
    Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Button1.Location = New System.Drawing.Point(135, 38)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(62, 23)
    Me.Button1.TabIndex = 2
    Me.Button1.Text = "Defaults"
    '
    'Button2
    '
    Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Button2.Location = New System.Drawing.Point(98, 3)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(67, 23)
    Me.Button2.TabIndex = 0
    Me.Button2.Text = "OK"
    '
    'MemoForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(536, 355)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Location = New System.Drawing.Point(4, 36)
    Me.Name = "MemoForm"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Memo"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel4.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.TableLayoutPanel3.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents UsageLabel As System.Windows.Forms.Label
  Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents DefaultsButton As System.Windows.Forms.Button
  Friend WithEvents OkButton As System.Windows.Forms.Button
  Friend WithEvents Cancel_Button As System.Windows.Forms.Button
  Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents DeftButton As System.Windows.Forms.Button
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents MemoPbRichTextBox As altevia.PayBreezeII.pbRichTextBox
#End Region 
End Class
