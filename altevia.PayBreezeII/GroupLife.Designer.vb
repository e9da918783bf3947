<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GroupLife
    Inherits Global.altevia.PayBreezeII.BaseWin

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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.KeyEmployeeCheckBox = New System.Windows.Forms.CheckBox()
        Me.AgeListBox = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CoveragePbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AnnualContributionPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PaycheckContributionPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GTLAmtPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(252, 255)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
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
        'KeyEmployeeCheckBox
        '
        Me.KeyEmployeeCheckBox.AutoSize = True
        Me.KeyEmployeeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KeyEmployeeCheckBox.Location = New System.Drawing.Point(12, 12)
        Me.KeyEmployeeCheckBox.Name = "KeyEmployeeCheckBox"
        Me.KeyEmployeeCheckBox.Size = New System.Drawing.Size(211, 17)
        Me.KeyEmployeeCheckBox.TabIndex = 1
        Me.KeyEmployeeCheckBox.Text = "Key Employee AND Discriminatory Plan"
        Me.KeyEmployeeCheckBox.UseVisualStyleBackColor = True
        '
        'AgeListBox
        '
        Me.AgeListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AgeListBox.FormattingEnabled = True
        Me.AgeListBox.Location = New System.Drawing.Point(12, 63)
        Me.AgeListBox.Name = "AgeListBox"
        Me.AgeListBox.Size = New System.Drawing.Size(127, 147)
        Me.AgeListBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Pick employee age group"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(158, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Enter Coverage Amount"
        '
        'CoveragePbNumTextBox
        '
        Me.CoveragePbNumTextBox.AllowDecimal = True
        Me.CoveragePbNumTextBox.AllowSeparator = True
        Me.CoveragePbNumTextBox.IsRate = False
        Me.CoveragePbNumTextBox.Location = New System.Drawing.Point(284, 46)
        Me.CoveragePbNumTextBox.Name = "CoveragePbNumTextBox"
        Me.CoveragePbNumTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CoveragePbNumTextBox.TabIndex = 5
        Me.CoveragePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(161, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Enter Employee Annual Contribution"
        '
        'AnnualContributionPbNumTextBox
        '
        Me.AnnualContributionPbNumTextBox.AllowDecimal = True
        Me.AnnualContributionPbNumTextBox.AllowSeparator = True
        Me.AnnualContributionPbNumTextBox.IsRate = False
        Me.AnnualContributionPbNumTextBox.Location = New System.Drawing.Point(164, 102)
        Me.AnnualContributionPbNumTextBox.Name = "AnnualContributionPbNumTextBox"
        Me.AnnualContributionPbNumTextBox.Size = New System.Drawing.Size(100, 20)
        Me.AnnualContributionPbNumTextBox.TabIndex = 7
        Me.AnnualContributionPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(145, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "OR"
        '
        'PaycheckContributionPbNumTextBox
        '
        Me.PaycheckContributionPbNumTextBox.AllowDecimal = True
        Me.PaycheckContributionPbNumTextBox.AllowSeparator = True
        Me.PaycheckContributionPbNumTextBox.IsRate = False
        Me.PaycheckContributionPbNumTextBox.Location = New System.Drawing.Point(164, 159)
        Me.PaycheckContributionPbNumTextBox.Name = "PaycheckContributionPbNumTextBox"
        Me.PaycheckContributionPbNumTextBox.Size = New System.Drawing.Size(100, 20)
        Me.PaycheckContributionPbNumTextBox.TabIndex = 10
        Me.PaycheckContributionPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(161, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(209, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Enter Employee Contribution per Paycheck"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(164, 201)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "GTL Amount = "
        '
        'GTLAmtPbNumTextBox
        '
        Me.GTLAmtPbNumTextBox.AllowDecimal = True
        Me.GTLAmtPbNumTextBox.AllowSeparator = False
        Me.GTLAmtPbNumTextBox.IsRate = False
        Me.GTLAmtPbNumTextBox.Location = New System.Drawing.Point(250, 198)
        Me.GTLAmtPbNumTextBox.Name = "GTLAmtPbNumTextBox"
        Me.GTLAmtPbNumTextBox.ReadOnly = True
        Me.GTLAmtPbNumTextBox.Size = New System.Drawing.Size(100, 20)
        Me.GTLAmtPbNumTextBox.TabIndex = 12
        Me.GTLAmtPbNumTextBox.TabStop = False
        Me.GTLAmtPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupLife
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(410, 296)
        Me.Controls.Add(Me.GTLAmtPbNumTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PaycheckContributionPbNumTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AnnualContributionPbNumTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CoveragePbNumTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AgeListBox)
        Me.Controls.Add(Me.KeyEmployeeCheckBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GroupLife"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GroupLife"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents KeyEmployeeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AgeListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoveragePbNumTextBox As pbNumTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AnnualContributionPbNumTextBox As pbNumTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PaycheckContributionPbNumTextBox As pbNumTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GTLAmtPbNumTextBox As pbNumTextBox
End Class
