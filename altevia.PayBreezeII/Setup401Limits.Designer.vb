<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setup401Limits
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdHelp As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NoMatchRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents SingleMatchRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents TwoMatchRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents txtT2Match As pbNumTextBox
    Public WithEvents txtT2Max As pbNumTextBox
    Public WithEvents T2MaxMsgLabel As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents T2DollarLabel As System.Windows.Forms.Label
    Public WithEvents T2PercentLabel As System.Windows.Forms.Label
    Public WithEvents T2Frame As System.Windows.Forms.GroupBox
    Public WithEvents txtT1Match As pbNumTextBox
    Public WithEvents AmountRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents PercentRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents txtT1Max As pbNumTextBox
    Public WithEvents T1MaxMsgLabel As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents T1Frame As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdHelp = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ApplyLimitsCheckBox = New System.Windows.Forms.CheckBox()
        Me.CatchupEligibleCheckBox = New System.Windows.Forms.CheckBox()
        Me.MaxContributionPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.txtMaxEmpRate = New altevia.PayBreezeII.pbNumTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NoMatchRadioButton = New System.Windows.Forms.RadioButton()
        Me.SingleMatchRadioButton = New System.Windows.Forms.RadioButton()
        Me.TwoMatchRadioButton = New System.Windows.Forms.RadioButton()
        Me.T2Frame = New System.Windows.Forms.GroupBox()
        Me.txtT2Match = New altevia.PayBreezeII.pbNumTextBox()
        Me.txtT2Max = New altevia.PayBreezeII.pbNumTextBox()
        Me.T2MaxMsgLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T2DollarLabel = New System.Windows.Forms.Label()
        Me.T2PercentLabel = New System.Windows.Forms.Label()
        Me.T1Frame = New System.Windows.Forms.GroupBox()
        Me.txtT1Match = New altevia.PayBreezeII.pbNumTextBox()
        Me.AmountRadioButton = New System.Windows.Forms.RadioButton()
        Me.PercentRadioButton = New System.Windows.Forms.RadioButton()
        Me.txtT1Max = New altevia.PayBreezeII.pbNumTextBox()
        Me.T1MaxMsgLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.T2Frame.SuspendLayout()
        Me.T1Frame.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCancel.Location = New System.Drawing.Point(264, 3)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCancel.Size = New System.Drawing.Size(108, 35)
        Me.CmdCancel.TabIndex = 1
        Me.CmdCancel.Text = "&Cancel"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'CmdHelp
        '
        Me.CmdHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.CmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdHelp.Location = New System.Drawing.Point(477, 3)
        Me.CmdHelp.Name = "CmdHelp"
        Me.CmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdHelp.Size = New System.Drawing.Size(108, 35)
        Me.CmdHelp.TabIndex = 2
        Me.CmdHelp.Text = "&Help"
        Me.CmdHelp.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.AutoSize = True
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ApplyLimitsCheckBox)
        Me.Frame1.Controls.Add(Me.CatchupEligibleCheckBox)
        Me.Frame1.Controls.Add(Me.MaxContributionPbNumTextBox)
        Me.Frame1.Controls.Add(Me.txtMaxEmpRate)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(1)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(638, 124)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Describe the maximum Percent of Eligible Earnings the Employee Can Contribute."
        '
        'ApplyLimitsCheckBox
        '
        Me.ApplyLimitsCheckBox.AutoSize = True
        Me.ApplyLimitsCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplyLimitsCheckBox.Checked = True
        Me.ApplyLimitsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ApplyLimitsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyLimitsCheckBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApplyLimitsCheckBox.Location = New System.Drawing.Point(433, 26)
        Me.ApplyLimitsCheckBox.Name = "ApplyLimitsCheckBox"
        Me.ApplyLimitsCheckBox.Size = New System.Drawing.Size(114, 17)
        Me.ApplyLimitsCheckBox.TabIndex = 7
        Me.ApplyLimitsCheckBox.Text = "Apply 401(k) Limits"
        Me.ApplyLimitsCheckBox.UseVisualStyleBackColor = True
        '
        'CatchupEligibleCheckBox
        '
        Me.CatchupEligibleCheckBox.AutoSize = True
        Me.CatchupEligibleCheckBox.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CatchupEligibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CatchupEligibleCheckBox.Location = New System.Drawing.Point(20, 54)
        Me.CatchupEligibleCheckBox.Name = "CatchupEligibleCheckBox"
        Me.CatchupEligibleCheckBox.Size = New System.Drawing.Size(269, 18)
        Me.CatchupEligibleCheckBox.TabIndex = 3
        Me.CatchupEligibleCheckBox.Text = "Employee is Eligible to Contribute to a Catchup Plan"
        Me.CatchupEligibleCheckBox.UseVisualStyleBackColor = True
        '
        'MaxContributionPbNumTextBox
        '
        Me.MaxContributionPbNumTextBox.AllowDecimal = True
        Me.MaxContributionPbNumTextBox.AllowSeparator = False
        Me.MaxContributionPbNumTextBox.IsRate = False
        Me.MaxContributionPbNumTextBox.Location = New System.Drawing.Point(238, 77)
        Me.MaxContributionPbNumTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.MaxContributionPbNumTextBox.Name = "MaxContributionPbNumTextBox"
        Me.MaxContributionPbNumTextBox.ReadOnly = True
        Me.MaxContributionPbNumTextBox.Size = New System.Drawing.Size(114, 21)
        Me.MaxContributionPbNumTextBox.TabIndex = 5
        Me.MaxContributionPbNumTextBox.TabStop = False
        Me.MaxContributionPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaxEmpRate
        '
        Me.txtMaxEmpRate.AllowDecimal = True
        Me.txtMaxEmpRate.AllowSeparator = False
        Me.txtMaxEmpRate.IsRate = False
        Me.txtMaxEmpRate.Location = New System.Drawing.Point(218, 24)
        Me.txtMaxEmpRate.Name = "txtMaxEmpRate"
        Me.txtMaxEmpRate.Size = New System.Drawing.Size(72, 21)
        Me.txtMaxEmpRate.TabIndex = 2
        Me.txtMaxEmpRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(17, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(268, 21)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Maximum employee contribution rate(%): "
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(20, 82)
        Me.Label9.Margin = New System.Windows.Forms.Padding(1)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(281, 27)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Maximum annual employee contribution($): "
        '
        'Frame2
        '
        Me.Frame2.AutoSize = True
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NoMatchRadioButton)
        Me.Frame2.Controls.Add(Me.SingleMatchRadioButton)
        Me.Frame2.Controls.Add(Me.TwoMatchRadioButton)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Location = New System.Drawing.Point(0, 124)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(1)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(638, 61)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Describe how your company matches employee contributions."
        '
        'NoMatchRadioButton
        '
        Me.NoMatchRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.NoMatchRadioButton.Checked = True
        Me.NoMatchRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.NoMatchRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoMatchRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NoMatchRadioButton.Location = New System.Drawing.Point(21, 27)
        Me.NoMatchRadioButton.Margin = New System.Windows.Forms.Padding(1)
        Me.NoMatchRadioButton.Name = "NoMatchRadioButton"
        Me.NoMatchRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoMatchRadioButton.Size = New System.Drawing.Size(156, 19)
        Me.NoMatchRadioButton.TabIndex = 1
        Me.NoMatchRadioButton.TabStop = True
        Me.NoMatchRadioButton.Text = "No Company Match"
        Me.NoMatchRadioButton.UseVisualStyleBackColor = False
        '
        'SingleMatchRadioButton
        '
        Me.SingleMatchRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.SingleMatchRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SingleMatchRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SingleMatchRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SingleMatchRadioButton.Location = New System.Drawing.Point(220, 27)
        Me.SingleMatchRadioButton.Margin = New System.Windows.Forms.Padding(1)
        Me.SingleMatchRadioButton.Name = "SingleMatchRadioButton"
        Me.SingleMatchRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SingleMatchRadioButton.Size = New System.Drawing.Size(141, 19)
        Me.SingleMatchRadioButton.TabIndex = 2
        Me.SingleMatchRadioButton.TabStop = True
        Me.SingleMatchRadioButton.Text = "Single Tier Match"
        Me.SingleMatchRadioButton.UseVisualStyleBackColor = False
        '
        'TwoMatchRadioButton
        '
        Me.TwoMatchRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.TwoMatchRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.TwoMatchRadioButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TwoMatchRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TwoMatchRadioButton.Location = New System.Drawing.Point(419, 27)
        Me.TwoMatchRadioButton.Margin = New System.Windows.Forms.Padding(1)
        Me.TwoMatchRadioButton.Name = "TwoMatchRadioButton"
        Me.TwoMatchRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TwoMatchRadioButton.Size = New System.Drawing.Size(130, 19)
        Me.TwoMatchRadioButton.TabIndex = 3
        Me.TwoMatchRadioButton.TabStop = True
        Me.TwoMatchRadioButton.Text = "Two Tier Match"
        Me.TwoMatchRadioButton.UseVisualStyleBackColor = False
        '
        'T2Frame
        '
        Me.T2Frame.AutoSize = True
        Me.T2Frame.BackColor = System.Drawing.SystemColors.Control
        Me.T2Frame.Controls.Add(Me.txtT2Match)
        Me.T2Frame.Controls.Add(Me.txtT2Max)
        Me.T2Frame.Controls.Add(Me.T2MaxMsgLabel)
        Me.T2Frame.Controls.Add(Me.Label6)
        Me.T2Frame.Controls.Add(Me.T2DollarLabel)
        Me.T2Frame.Controls.Add(Me.T2PercentLabel)
        Me.T2Frame.Dock = System.Windows.Forms.DockStyle.Top
        Me.T2Frame.Enabled = False
        Me.T2Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2Frame.ForeColor = System.Drawing.Color.Blue
        Me.T2Frame.Location = New System.Drawing.Point(0, 273)
        Me.T2Frame.Name = "T2Frame"
        Me.T2Frame.Padding = New System.Windows.Forms.Padding(0)
        Me.T2Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T2Frame.Size = New System.Drawing.Size(638, 85)
        Me.T2Frame.TabIndex = 3
        Me.T2Frame.TabStop = False
        Me.T2Frame.Text = "Second Tier"
        '
        'txtT2Match
        '
        Me.txtT2Match.AcceptsReturn = True
        Me.txtT2Match.AllowDecimal = True
        Me.txtT2Match.AllowSeparator = False
        Me.txtT2Match.BackColor = System.Drawing.SystemColors.Window
        Me.txtT2Match.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT2Match.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT2Match.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT2Match.IsRate = False
        Me.txtT2Match.Location = New System.Drawing.Point(176, 32)
        Me.txtT2Match.MaxLength = 0
        Me.txtT2Match.Multiline = True
        Me.txtT2Match.Name = "txtT2Match"
        Me.txtT2Match.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT2Match.Size = New System.Drawing.Size(83, 30)
        Me.txtT2Match.TabIndex = 1
        Me.txtT2Match.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT2Max
        '
        Me.txtT2Max.AcceptsReturn = True
        Me.txtT2Max.AllowDecimal = True
        Me.txtT2Max.AllowSeparator = False
        Me.txtT2Max.BackColor = System.Drawing.SystemColors.Window
        Me.txtT2Max.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT2Max.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT2Max.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT2Max.IsRate = False
        Me.txtT2Max.Location = New System.Drawing.Point(484, 28)
        Me.txtT2Max.MaxLength = 0
        Me.txtT2Max.Multiline = True
        Me.txtT2Max.Name = "txtT2Max"
        Me.txtT2Max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT2Max.Size = New System.Drawing.Size(83, 30)
        Me.txtT2Max.TabIndex = 3
        Me.txtT2Max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T2MaxMsgLabel
        '
        Me.T2MaxMsgLabel.BackColor = System.Drawing.SystemColors.Control
        Me.T2MaxMsgLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.T2MaxMsgLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2MaxMsgLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T2MaxMsgLabel.Location = New System.Drawing.Point(271, 19)
        Me.T2MaxMsgLabel.Name = "T2MaxMsgLabel"
        Me.T2MaxMsgLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T2MaxMsgLabel.Size = New System.Drawing.Size(167, 52)
        Me.T2MaxMsgLabel.TabIndex = 2
        Me.T2MaxMsgLabel.Text = "For the next employee contribution of (use annual $ amount):"
        Me.T2MaxMsgLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(11, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(159, 52)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "For each of the next $'s employee contributes, company contributes:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T2DollarLabel
        '
        Me.T2DollarLabel.AutoSize = True
        Me.T2DollarLabel.BackColor = System.Drawing.SystemColors.Control
        Me.T2DollarLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.T2DollarLabel.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2DollarLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.T2DollarLabel.Location = New System.Drawing.Point(464, 32)
        Me.T2DollarLabel.Name = "T2DollarLabel"
        Me.T2DollarLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T2DollarLabel.Size = New System.Drawing.Size(15, 16)
        Me.T2DollarLabel.TabIndex = 15
        Me.T2DollarLabel.Text = "$"
        Me.T2DollarLabel.Visible = False
        '
        'T2PercentLabel
        '
        Me.T2PercentLabel.BackColor = System.Drawing.SystemColors.Control
        Me.T2PercentLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.T2PercentLabel.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2PercentLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.T2PercentLabel.Location = New System.Drawing.Point(574, 35)
        Me.T2PercentLabel.Name = "T2PercentLabel"
        Me.T2PercentLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T2PercentLabel.Size = New System.Drawing.Size(22, 19)
        Me.T2PercentLabel.TabIndex = 14
        Me.T2PercentLabel.Text = "%"
        '
        'T1Frame
        '
        Me.T1Frame.AutoSize = True
        Me.T1Frame.BackColor = System.Drawing.SystemColors.Control
        Me.T1Frame.Controls.Add(Me.txtT1Match)
        Me.T1Frame.Controls.Add(Me.AmountRadioButton)
        Me.T1Frame.Controls.Add(Me.PercentRadioButton)
        Me.T1Frame.Controls.Add(Me.txtT1Max)
        Me.T1Frame.Controls.Add(Me.T1MaxMsgLabel)
        Me.T1Frame.Controls.Add(Me.Label3)
        Me.T1Frame.Dock = System.Windows.Forms.DockStyle.Top
        Me.T1Frame.Enabled = False
        Me.T1Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1Frame.ForeColor = System.Drawing.Color.Blue
        Me.T1Frame.Location = New System.Drawing.Point(0, 185)
        Me.T1Frame.Margin = New System.Windows.Forms.Padding(1)
        Me.T1Frame.Name = "T1Frame"
        Me.T1Frame.Padding = New System.Windows.Forms.Padding(0)
        Me.T1Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T1Frame.Size = New System.Drawing.Size(638, 88)
        Me.T1Frame.TabIndex = 2
        Me.T1Frame.TabStop = False
        Me.T1Frame.Text = "First Tier"
        '
        'txtT1Match
        '
        Me.txtT1Match.AcceptsReturn = True
        Me.txtT1Match.AllowDecimal = True
        Me.txtT1Match.AllowSeparator = False
        Me.txtT1Match.BackColor = System.Drawing.SystemColors.Window
        Me.txtT1Match.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT1Match.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1Match.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT1Match.IsRate = False
        Me.txtT1Match.Location = New System.Drawing.Point(176, 32)
        Me.txtT1Match.MaxLength = 0
        Me.txtT1Match.Multiline = True
        Me.txtT1Match.Name = "txtT1Match"
        Me.txtT1Match.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT1Match.Size = New System.Drawing.Size(83, 30)
        Me.txtT1Match.TabIndex = 1
        Me.txtT1Match.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AmountRadioButton
        '
        Me.AmountRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.AmountRadioButton.Checked = True
        Me.AmountRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.AmountRadioButton.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AmountRadioButton.Location = New System.Drawing.Point(444, 35)
        Me.AmountRadioButton.Name = "AmountRadioButton"
        Me.AmountRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmountRadioButton.Size = New System.Drawing.Size(33, 27)
        Me.AmountRadioButton.TabIndex = 3
        Me.AmountRadioButton.TabStop = True
        Me.AmountRadioButton.Text = "$"
        Me.AmountRadioButton.UseVisualStyleBackColor = False
        '
        'PercentRadioButton
        '
        Me.PercentRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.PercentRadioButton.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PercentRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PercentRadioButton.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PercentRadioButton.Location = New System.Drawing.Point(569, 35)
        Me.PercentRadioButton.Name = "PercentRadioButton"
        Me.PercentRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PercentRadioButton.Size = New System.Drawing.Size(39, 27)
        Me.PercentRadioButton.TabIndex = 5
        Me.PercentRadioButton.Text = "%"
        Me.PercentRadioButton.UseVisualStyleBackColor = False
        '
        'txtT1Max
        '
        Me.txtT1Max.AcceptsReturn = True
        Me.txtT1Max.AllowDecimal = True
        Me.txtT1Max.AllowSeparator = False
        Me.txtT1Max.BackColor = System.Drawing.SystemColors.Window
        Me.txtT1Max.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT1Max.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1Max.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT1Max.IsRate = False
        Me.txtT1Max.Location = New System.Drawing.Point(484, 32)
        Me.txtT1Max.MaxLength = 0
        Me.txtT1Max.Multiline = True
        Me.txtT1Max.Name = "txtT1Max"
        Me.txtT1Max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT1Max.Size = New System.Drawing.Size(83, 30)
        Me.txtT1Max.TabIndex = 4
        Me.txtT1Max.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T1MaxMsgLabel
        '
        Me.T1MaxMsgLabel.BackColor = System.Drawing.SystemColors.Control
        Me.T1MaxMsgLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.T1MaxMsgLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1MaxMsgLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T1MaxMsgLabel.Location = New System.Drawing.Point(271, 20)
        Me.T1MaxMsgLabel.Name = "T1MaxMsgLabel"
        Me.T1MaxMsgLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T1MaxMsgLabel.Size = New System.Drawing.Size(167, 52)
        Me.T1MaxMsgLabel.TabIndex = 2
        Me.T1MaxMsgLabel.Text = "Up until a maximum employee contribution of (use annual $ amount):"
        Me.T1MaxMsgLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(11, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(151, 52)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "For each $1 employee contributes, company contributes:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmdOk, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdHelp, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 358)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(638, 41)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'CmdOk
        '
        Me.CmdOk.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Location = New System.Drawing.Point(52, 3)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOk.Size = New System.Drawing.Size(108, 35)
        Me.CmdOk.TabIndex = 0
        Me.CmdOk.Text = "&Ok"
        Me.CmdOk.UseVisualStyleBackColor = True
        '
        'Setup401Limits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(638, 416)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.T2Frame)
        Me.Controls.Add(Me.T1Frame)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(163, 128)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Setup401Limits"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "401(k) Plan Setup"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.T2Frame.ResumeLayout(False)
        Me.T2Frame.PerformLayout()
        Me.T1Frame.ResumeLayout(False)
        Me.T1Frame.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents txtMaxEmpRate As pbNumTextBox
    Friend WithEvents MaxContributionPbNumTextBox As pbNumTextBox
    Friend WithEvents CatchupEligibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApplyLimitsCheckBox As System.Windows.Forms.CheckBox
#End Region
End Class
