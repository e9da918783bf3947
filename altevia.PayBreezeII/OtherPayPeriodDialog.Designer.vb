<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OtherPayPeriodDialog
    Inherits altevia.PayBreezeII.BaseWin

    'Form overrides dispose to clean up the component list.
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
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.DaysRadioButton = New System.Windows.Forms.RadioButton()
        Me.WeeksRadioButton = New System.Windows.Forms.RadioButton()
        Me.MonthsRadioButton = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = True
        Me.QuantityLabel.Location = New System.Drawing.Point(12, 15)
        Me.QuantityLabel.Name = "QuantityLabel"
        Me.QuantityLabel.Size = New System.Drawing.Size(79, 13)
        Me.QuantityLabel.TabIndex = 0
        Me.QuantityLabel.Text = "Pay period of:"
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.AllowDecimal = True
        Me.QuantityTextBox.AllowSeparator = False
        Me.QuantityTextBox.IsRate = False
        Me.QuantityTextBox.Location = New System.Drawing.Point(97, 12)
        Me.QuantityTextBox.Name = "QuantityTextBox"
        Me.QuantityTextBox.Size = New System.Drawing.Size(50, 20)
        Me.QuantityTextBox.TabIndex = 1
        Me.QuantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DaysRadioButton
        '
        Me.DaysRadioButton.AutoSize = True
        Me.DaysRadioButton.Location = New System.Drawing.Point(160, 13)
        Me.DaysRadioButton.Name = "DaysRadioButton"
        Me.DaysRadioButton.Size = New System.Drawing.Size(49, 17)
        Me.DaysRadioButton.TabIndex = 2
        Me.DaysRadioButton.Text = "Days"
        '
        'WeeksRadioButton
        '
        Me.WeeksRadioButton.AutoSize = True
        Me.WeeksRadioButton.Checked = True
        Me.WeeksRadioButton.Location = New System.Drawing.Point(160, 36)
        Me.WeeksRadioButton.Name = "WeeksRadioButton"
        Me.WeeksRadioButton.Size = New System.Drawing.Size(56, 17)
        Me.WeeksRadioButton.TabIndex = 3
        Me.WeeksRadioButton.TabStop = True
        Me.WeeksRadioButton.Text = "Weeks"
        '
        'MonthsRadioButton
        '
        Me.MonthsRadioButton.AutoSize = True
        Me.MonthsRadioButton.Location = New System.Drawing.Point(160, 59)
        Me.MonthsRadioButton.Name = "MonthsRadioButton"
        Me.MonthsRadioButton.Size = New System.Drawing.Size(60, 17)
        Me.MonthsRadioButton.TabIndex = 4
        Me.MonthsRadioButton.Text = "Months"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(94, 88)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OtherPayPeriodDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(252, 129)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MonthsRadioButton)
        Me.Controls.Add(Me.WeeksRadioButton)
        Me.Controls.Add(Me.DaysRadioButton)
        Me.Controls.Add(Me.QuantityTextBox)
        Me.Controls.Add(Me.QuantityLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OtherPayPeriodDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Other Pay Period"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents DaysRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents WeeksRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MonthsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
