<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EarnOpt
    Inherits BaseWin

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
        Me.SettingsTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.StateGroupBox = New System.Windows.Forms.GroupBox()
        Me.StateExPanel = New System.Windows.Forms.Panel()
        Me.StateCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StateFlatPanel = New System.Windows.Forms.Panel()
        Me.StateHiBracketRadioButton = New System.Windows.Forms.RadioButton()
        Me.StateOtherRatePbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.StateOtherFlatRadioButton = New System.Windows.Forms.RadioButton()
        Me.StateBonusRadioButton = New System.Windows.Forms.RadioButton()
        Me.StateSupRadioButton = New System.Windows.Forms.RadioButton()
        Me.StateFlatCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExStateCheckBox = New System.Windows.Forms.CheckBox()
        Me.FedGroupBox = New System.Windows.Forms.GroupBox()
        Me.FedExPanel = New System.Windows.Forms.Panel()
        Me.FedCheckedListBox = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FedFlatPanel = New System.Windows.Forms.Panel()
        Me.FedHiBracketRadioButton = New System.Windows.Forms.RadioButton()
        Me.FedOtherRatePbNumTextBox = New altevia.PayBreezeII.pbNumTextBox()
        Me.FedOtherFlatRadioButton = New System.Windows.Forms.RadioButton()
        Me.FedBonusRadioButton = New System.Windows.Forms.RadioButton()
        Me.FedSupRadioButton = New System.Windows.Forms.RadioButton()
        Me.FedFlatCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExFedCheckBox = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.PrevButton = New System.Windows.Forms.Button()
        Me.ImputedPanel = New System.Windows.Forms.Panel()
        Me.ImputedCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExCalc1CheckBox = New System.Windows.Forms.CheckBox()
        Me.ExCalc2CheckBox = New System.Windows.Forms.CheckBox()
        Me.Ex125CheckBox = New System.Windows.Forms.CheckBox()
        Me.ExHSACheckBox = New System.Windows.Forms.CheckBox()
        Me.Ex401CatchupCheckBox = New System.Windows.Forms.CheckBox()
        Me.Ex401kCheckBox = New System.Windows.Forms.CheckBox()
        Me.DescLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SettingsTableLayoutPanel.SuspendLayout()
        Me.StateGroupBox.SuspendLayout()
        Me.StateExPanel.SuspendLayout()
        Me.StateFlatPanel.SuspendLayout()
        Me.FedGroupBox.SuspendLayout()
        Me.FedExPanel.SuspendLayout()
        Me.FedFlatPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ImputedPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SettingsTableLayoutPanel
        '
        Me.SettingsTableLayoutPanel.ColumnCount = 2
        Me.SettingsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SettingsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SettingsTableLayoutPanel.Controls.Add(Me.StateGroupBox, 0, 0)
        Me.SettingsTableLayoutPanel.Controls.Add(Me.FedGroupBox, 0, 0)
        Me.SettingsTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.SettingsTableLayoutPanel.Location = New System.Drawing.Point(190, 0)
        Me.SettingsTableLayoutPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.SettingsTableLayoutPanel.Name = "SettingsTableLayoutPanel"
        Me.SettingsTableLayoutPanel.RowCount = 1
        Me.SettingsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.SettingsTableLayoutPanel.Size = New System.Drawing.Size(406, 209)
        Me.SettingsTableLayoutPanel.TabIndex = 10
        '
        'StateGroupBox
        '
        Me.StateGroupBox.AutoSize = True
        Me.StateGroupBox.Controls.Add(Me.StateExPanel)
        Me.StateGroupBox.Controls.Add(Me.ExStateCheckBox)
        Me.StateGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateGroupBox.Location = New System.Drawing.Point(205, 2)
        Me.StateGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateGroupBox.Name = "StateGroupBox"
        Me.StateGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.StateGroupBox.Size = New System.Drawing.Size(199, 205)
        Me.StateGroupBox.TabIndex = 1
        Me.StateGroupBox.TabStop = False
        Me.StateGroupBox.Text = "State Taxes"
        '
        'StateExPanel
        '
        Me.StateExPanel.Controls.Add(Me.StateCheckedListBox)
        Me.StateExPanel.Controls.Add(Me.Label2)
        Me.StateExPanel.Controls.Add(Me.StateFlatPanel)
        Me.StateExPanel.Controls.Add(Me.StateFlatCheckBox)
        Me.StateExPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateExPanel.Location = New System.Drawing.Point(2, 32)
        Me.StateExPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StateExPanel.Name = "StateExPanel"
        Me.StateExPanel.Size = New System.Drawing.Size(195, 171)
        Me.StateExPanel.TabIndex = 10
        '
        'StateCheckedListBox
        '
        Me.StateCheckedListBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.StateCheckedListBox.FormattingEnabled = True
        Me.StateCheckedListBox.Items.AddRange(New Object() {"Withholding", "State Other Tax1", "State Other Tax2", "State Other Tax3", "State Other Tax4"})
        Me.StateCheckedListBox.Location = New System.Drawing.Point(0, 95)
        Me.StateCheckedListBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckedListBox.Name = "StateCheckedListBox"
        Me.StateCheckedListBox.Size = New System.Drawing.Size(195, 49)
        Me.StateCheckedListBox.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 82)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Exclude Which State Taxes"
        '
        'StateFlatPanel
        '
        Me.StateFlatPanel.AutoSize = True
        Me.StateFlatPanel.Controls.Add(Me.StateHiBracketRadioButton)
        Me.StateFlatPanel.Controls.Add(Me.StateOtherRatePbNumTextBox)
        Me.StateFlatPanel.Controls.Add(Me.StateOtherFlatRadioButton)
        Me.StateFlatPanel.Controls.Add(Me.StateBonusRadioButton)
        Me.StateFlatPanel.Controls.Add(Me.StateSupRadioButton)
        Me.StateFlatPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StateFlatPanel.Enabled = False
        Me.StateFlatPanel.Location = New System.Drawing.Point(0, 17)
        Me.StateFlatPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StateFlatPanel.Name = "StateFlatPanel"
        Me.StateFlatPanel.Size = New System.Drawing.Size(195, 65)
        Me.StateFlatPanel.TabIndex = 25
        '
        'StateHiBracketRadioButton
        '
        Me.StateHiBracketRadioButton.AutoSize = True
        Me.StateHiBracketRadioButton.Location = New System.Drawing.Point(2, 22)
        Me.StateHiBracketRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.StateHiBracketRadioButton.Name = "StateHiBracketRadioButton"
        Me.StateHiBracketRadioButton.Size = New System.Drawing.Size(193, 17)
        Me.StateHiBracketRadioButton.TabIndex = 4
        Me.StateHiBracketRadioButton.Text = "Use Rate of Highest Wage Bracket"
        Me.StateHiBracketRadioButton.UseVisualStyleBackColor = True
        '
        'StateOtherRatePbNumTextBox
        '
        Me.StateOtherRatePbNumTextBox.AllowDecimal = True
        Me.StateOtherRatePbNumTextBox.AllowSeparator = False
        Me.StateOtherRatePbNumTextBox.Enabled = False
        Me.StateOtherRatePbNumTextBox.IsRate = True
        Me.StateOtherRatePbNumTextBox.Location = New System.Drawing.Point(82, 43)
        Me.StateOtherRatePbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateOtherRatePbNumTextBox.Name = "StateOtherRatePbNumTextBox"
        Me.StateOtherRatePbNumTextBox.Size = New System.Drawing.Size(61, 20)
        Me.StateOtherRatePbNumTextBox.TabIndex = 3
        Me.StateOtherRatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StateOtherFlatRadioButton
        '
        Me.StateOtherFlatRadioButton.AutoSize = True
        Me.StateOtherFlatRadioButton.Location = New System.Drawing.Point(2, 43)
        Me.StateOtherFlatRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.StateOtherFlatRadioButton.Name = "StateOtherFlatRadioButton"
        Me.StateOtherFlatRadioButton.Size = New System.Drawing.Size(77, 17)
        Me.StateOtherFlatRadioButton.TabIndex = 2
        Me.StateOtherFlatRadioButton.Text = "Other Rate"
        Me.StateOtherFlatRadioButton.UseVisualStyleBackColor = True
        '
        'StateBonusRadioButton
        '
        Me.StateBonusRadioButton.AutoSize = True
        Me.StateBonusRadioButton.Location = New System.Drawing.Point(95, 2)
        Me.StateBonusRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.StateBonusRadioButton.Name = "StateBonusRadioButton"
        Me.StateBonusRadioButton.Size = New System.Drawing.Size(55, 17)
        Me.StateBonusRadioButton.TabIndex = 1
        Me.StateBonusRadioButton.Text = "Bonus"
        Me.StateBonusRadioButton.UseVisualStyleBackColor = True
        '
        'StateSupRadioButton
        '
        Me.StateSupRadioButton.AutoSize = True
        Me.StateSupRadioButton.Location = New System.Drawing.Point(2, 2)
        Me.StateSupRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.StateSupRadioButton.Name = "StateSupRadioButton"
        Me.StateSupRadioButton.Size = New System.Drawing.Size(89, 17)
        Me.StateSupRadioButton.TabIndex = 0
        Me.StateSupRadioButton.Text = "Supplemental"
        Me.StateSupRadioButton.UseVisualStyleBackColor = True
        '
        'StateFlatCheckBox
        '
        Me.StateFlatCheckBox.AutoSize = True
        Me.StateFlatCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.StateFlatCheckBox.Location = New System.Drawing.Point(0, 0)
        Me.StateFlatCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateFlatCheckBox.Name = "StateFlatCheckBox"
        Me.StateFlatCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.StateFlatCheckBox.Size = New System.Drawing.Size(195, 17)
        Me.StateFlatCheckBox.TabIndex = 24
        Me.StateFlatCheckBox.Text = "Tax State W/H At Flat Rate Using..."
        Me.StateFlatCheckBox.UseVisualStyleBackColor = True
        '
        'ExStateCheckBox
        '
        Me.ExStateCheckBox.AutoSize = True
        Me.ExStateCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExStateCheckBox.Location = New System.Drawing.Point(2, 15)
        Me.ExStateCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExStateCheckBox.Name = "ExStateCheckBox"
        Me.ExStateCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ExStateCheckBox.Size = New System.Drawing.Size(195, 17)
        Me.ExStateCheckBox.TabIndex = 9
        Me.ExStateCheckBox.Text = "Exclude from All State Taxes"
        Me.ExStateCheckBox.UseVisualStyleBackColor = True
        '
        'FedGroupBox
        '
        Me.FedGroupBox.AutoSize = True
        Me.FedGroupBox.Controls.Add(Me.FedExPanel)
        Me.FedGroupBox.Controls.Add(Me.ExFedCheckBox)
        Me.FedGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FedGroupBox.Location = New System.Drawing.Point(2, 2)
        Me.FedGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedGroupBox.Name = "FedGroupBox"
        Me.FedGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.FedGroupBox.Size = New System.Drawing.Size(199, 205)
        Me.FedGroupBox.TabIndex = 0
        Me.FedGroupBox.TabStop = False
        Me.FedGroupBox.Text = "Federal Taxes"
        '
        'FedExPanel
        '
        Me.FedExPanel.AutoSize = True
        Me.FedExPanel.Controls.Add(Me.FedCheckedListBox)
        Me.FedExPanel.Controls.Add(Me.Label3)
        Me.FedExPanel.Controls.Add(Me.FedFlatPanel)
        Me.FedExPanel.Controls.Add(Me.FedFlatCheckBox)
        Me.FedExPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FedExPanel.Location = New System.Drawing.Point(2, 32)
        Me.FedExPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FedExPanel.Name = "FedExPanel"
        Me.FedExPanel.Size = New System.Drawing.Size(195, 171)
        Me.FedExPanel.TabIndex = 10
        '
        'FedCheckedListBox
        '
        Me.FedCheckedListBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedCheckedListBox.FormattingEnabled = True
        Me.FedCheckedListBox.Items.AddRange(New Object() {"Withholding Tax", "Social Security Tax", "Medicare Tax"})
        Me.FedCheckedListBox.Location = New System.Drawing.Point(0, 95)
        Me.FedCheckedListBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedCheckedListBox.Name = "FedCheckedListBox"
        Me.FedCheckedListBox.Size = New System.Drawing.Size(195, 49)
        Me.FedCheckedListBox.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 82)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Exclude Which Federal Taxes"
        '
        'FedFlatPanel
        '
        Me.FedFlatPanel.AutoSize = True
        Me.FedFlatPanel.Controls.Add(Me.FedHiBracketRadioButton)
        Me.FedFlatPanel.Controls.Add(Me.FedOtherRatePbNumTextBox)
        Me.FedFlatPanel.Controls.Add(Me.FedOtherFlatRadioButton)
        Me.FedFlatPanel.Controls.Add(Me.FedBonusRadioButton)
        Me.FedFlatPanel.Controls.Add(Me.FedSupRadioButton)
        Me.FedFlatPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedFlatPanel.Enabled = False
        Me.FedFlatPanel.Location = New System.Drawing.Point(0, 17)
        Me.FedFlatPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FedFlatPanel.Name = "FedFlatPanel"
        Me.FedFlatPanel.Size = New System.Drawing.Size(195, 65)
        Me.FedFlatPanel.TabIndex = 25
        '
        'FedHiBracketRadioButton
        '
        Me.FedHiBracketRadioButton.AutoSize = True
        Me.FedHiBracketRadioButton.Location = New System.Drawing.Point(2, 23)
        Me.FedHiBracketRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FedHiBracketRadioButton.Name = "FedHiBracketRadioButton"
        Me.FedHiBracketRadioButton.Size = New System.Drawing.Size(193, 17)
        Me.FedHiBracketRadioButton.TabIndex = 4
        Me.FedHiBracketRadioButton.Text = "Use Rate of Highest Wage Bracket"
        Me.FedHiBracketRadioButton.UseVisualStyleBackColor = True
        '
        'FedOtherRatePbNumTextBox
        '
        Me.FedOtherRatePbNumTextBox.AllowDecimal = True
        Me.FedOtherRatePbNumTextBox.AllowSeparator = False
        Me.FedOtherRatePbNumTextBox.Enabled = False
        Me.FedOtherRatePbNumTextBox.IsRate = True
        Me.FedOtherRatePbNumTextBox.Location = New System.Drawing.Point(81, 43)
        Me.FedOtherRatePbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedOtherRatePbNumTextBox.Name = "FedOtherRatePbNumTextBox"
        Me.FedOtherRatePbNumTextBox.Size = New System.Drawing.Size(61, 20)
        Me.FedOtherRatePbNumTextBox.TabIndex = 3
        Me.FedOtherRatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FedOtherFlatRadioButton
        '
        Me.FedOtherFlatRadioButton.AutoSize = True
        Me.FedOtherFlatRadioButton.Location = New System.Drawing.Point(2, 43)
        Me.FedOtherFlatRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FedOtherFlatRadioButton.Name = "FedOtherFlatRadioButton"
        Me.FedOtherFlatRadioButton.Size = New System.Drawing.Size(77, 17)
        Me.FedOtherFlatRadioButton.TabIndex = 2
        Me.FedOtherFlatRadioButton.Text = "Other Rate"
        Me.FedOtherFlatRadioButton.UseVisualStyleBackColor = True
        '
        'FedBonusRadioButton
        '
        Me.FedBonusRadioButton.AutoSize = True
        Me.FedBonusRadioButton.Location = New System.Drawing.Point(98, 2)
        Me.FedBonusRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FedBonusRadioButton.Name = "FedBonusRadioButton"
        Me.FedBonusRadioButton.Size = New System.Drawing.Size(55, 17)
        Me.FedBonusRadioButton.TabIndex = 1
        Me.FedBonusRadioButton.Text = "Bonus"
        Me.FedBonusRadioButton.UseVisualStyleBackColor = True
        '
        'FedSupRadioButton
        '
        Me.FedSupRadioButton.AutoSize = True
        Me.FedSupRadioButton.Location = New System.Drawing.Point(2, 2)
        Me.FedSupRadioButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FedSupRadioButton.Name = "FedSupRadioButton"
        Me.FedSupRadioButton.Size = New System.Drawing.Size(89, 17)
        Me.FedSupRadioButton.TabIndex = 0
        Me.FedSupRadioButton.Text = "Supplemental"
        Me.FedSupRadioButton.UseVisualStyleBackColor = True
        '
        'FedFlatCheckBox
        '
        Me.FedFlatCheckBox.AutoSize = True
        Me.FedFlatCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedFlatCheckBox.Location = New System.Drawing.Point(0, 0)
        Me.FedFlatCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedFlatCheckBox.Name = "FedFlatCheckBox"
        Me.FedFlatCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.FedFlatCheckBox.Size = New System.Drawing.Size(195, 17)
        Me.FedFlatCheckBox.TabIndex = 24
        Me.FedFlatCheckBox.Text = "Tax W/H At Flat Rate Using..."
        Me.FedFlatCheckBox.UseVisualStyleBackColor = True
        '
        'ExFedCheckBox
        '
        Me.ExFedCheckBox.AutoSize = True
        Me.ExFedCheckBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExFedCheckBox.Location = New System.Drawing.Point(2, 15)
        Me.ExFedCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExFedCheckBox.Name = "ExFedCheckBox"
        Me.ExFedCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ExFedCheckBox.Size = New System.Drawing.Size(195, 17)
        Me.ExFedCheckBox.TabIndex = 9
        Me.ExFedCheckBox.Text = "Exclude from All Federal Taxes"
        Me.ExFedCheckBox.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.CloseButton)
        Me.Panel1.Controls.Add(Me.NextButton)
        Me.Panel1.Controls.Add(Me.PrevButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 209)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 31)
        Me.Panel1.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(398, 5)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(2)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(114, 24)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'NextButton
        '
        Me.NextButton.Location = New System.Drawing.Point(224, 5)
        Me.NextButton.Margin = New System.Windows.Forms.Padding(2)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(114, 24)
        Me.NextButton.TabIndex = 1
        Me.NextButton.Text = "Next"
        Me.NextButton.UseVisualStyleBackColor = True
        '
        'PrevButton
        '
        Me.PrevButton.Location = New System.Drawing.Point(50, 5)
        Me.PrevButton.Margin = New System.Windows.Forms.Padding(2)
        Me.PrevButton.Name = "PrevButton"
        Me.PrevButton.Size = New System.Drawing.Size(114, 24)
        Me.PrevButton.TabIndex = 0
        Me.PrevButton.Text = "Previous"
        Me.PrevButton.UseVisualStyleBackColor = True
        '
        'ImputedPanel
        '
        Me.ImputedPanel.Controls.Add(Me.ImputedCheckBox)
        Me.ImputedPanel.Controls.Add(Me.ExCalc1CheckBox)
        Me.ImputedPanel.Controls.Add(Me.ExCalc2CheckBox)
        Me.ImputedPanel.Controls.Add(Me.Ex125CheckBox)
        Me.ImputedPanel.Controls.Add(Me.ExHSACheckBox)
        Me.ImputedPanel.Controls.Add(Me.Ex401CatchupCheckBox)
        Me.ImputedPanel.Controls.Add(Me.Ex401kCheckBox)
        Me.ImputedPanel.Controls.Add(Me.DescLabel)
        Me.ImputedPanel.Controls.Add(Me.Label1)
        Me.ImputedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImputedPanel.Location = New System.Drawing.Point(0, 0)
        Me.ImputedPanel.Name = "ImputedPanel"
        Me.ImputedPanel.Size = New System.Drawing.Size(190, 209)
        Me.ImputedPanel.TabIndex = 11
        '
        'ImputedCheckBox
        '
        Me.ImputedCheckBox.AutoSize = True
        Me.ImputedCheckBox.Location = New System.Drawing.Point(2, 41)
        Me.ImputedCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ImputedCheckBox.Name = "ImputedCheckBox"
        Me.ImputedCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.ImputedCheckBox.TabIndex = 20
        Me.ImputedCheckBox.Text = "Imputed Earnings"
        Me.ImputedCheckBox.UseVisualStyleBackColor = True
        '
        'ExCalc1CheckBox
        '
        Me.ExCalc1CheckBox.AutoSize = True
        Me.ExCalc1CheckBox.Location = New System.Drawing.Point(2, 159)
        Me.ExCalc1CheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExCalc1CheckBox.Name = "ExCalc1CheckBox"
        Me.ExCalc1CheckBox.Size = New System.Drawing.Size(172, 17)
        Me.ExCalc1CheckBox.TabIndex = 19
        Me.ExCalc1CheckBox.Text = "Exclude from Calculated Ded 1"
        Me.ExCalc1CheckBox.UseVisualStyleBackColor = True
        '
        'ExCalc2CheckBox
        '
        Me.ExCalc2CheckBox.AutoSize = True
        Me.ExCalc2CheckBox.Location = New System.Drawing.Point(2, 183)
        Me.ExCalc2CheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExCalc2CheckBox.Name = "ExCalc2CheckBox"
        Me.ExCalc2CheckBox.Size = New System.Drawing.Size(172, 17)
        Me.ExCalc2CheckBox.TabIndex = 18
        Me.ExCalc2CheckBox.Text = "Exclude from Calculated Ded 2"
        Me.ExCalc2CheckBox.UseVisualStyleBackColor = True
        '
        'Ex125CheckBox
        '
        Me.Ex125CheckBox.AutoSize = True
        Me.Ex125CheckBox.Location = New System.Drawing.Point(2, 112)
        Me.Ex125CheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.Ex125CheckBox.Name = "Ex125CheckBox"
        Me.Ex125CheckBox.Size = New System.Drawing.Size(137, 17)
        Me.Ex125CheckBox.TabIndex = 17
        Me.Ex125CheckBox.Text = "Exclude from 125 Plans"
        Me.Ex125CheckBox.UseVisualStyleBackColor = True
        '
        'ExHSACheckBox
        '
        Me.ExHSACheckBox.AutoSize = True
        Me.ExHSACheckBox.Location = New System.Drawing.Point(2, 136)
        Me.ExHSACheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.ExHSACheckBox.Name = "ExHSACheckBox"
        Me.ExHSACheckBox.Size = New System.Drawing.Size(141, 17)
        Me.ExHSACheckBox.TabIndex = 16
        Me.ExHSACheckBox.Text = "Exclude from HSA Plans"
        Me.ExHSACheckBox.UseVisualStyleBackColor = True
        '
        'Ex401CatchupCheckBox
        '
        Me.Ex401CatchupCheckBox.AutoSize = True
        Me.Ex401CatchupCheckBox.Location = New System.Drawing.Point(2, 88)
        Me.Ex401CatchupCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.Ex401CatchupCheckBox.Name = "Ex401CatchupCheckBox"
        Me.Ex401CatchupCheckBox.Size = New System.Drawing.Size(192, 17)
        Me.Ex401CatchupCheckBox.TabIndex = 15
        Me.Ex401CatchupCheckBox.Text = "Exclude from 401(k) Catchup Plans"
        Me.Ex401CatchupCheckBox.UseVisualStyleBackColor = True
        '
        'Ex401kCheckBox
        '
        Me.Ex401kCheckBox.AutoSize = True
        Me.Ex401kCheckBox.Location = New System.Drawing.Point(2, 65)
        Me.Ex401kCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.Ex401kCheckBox.Name = "Ex401kCheckBox"
        Me.Ex401kCheckBox.Size = New System.Drawing.Size(149, 17)
        Me.Ex401kCheckBox.TabIndex = 14
        Me.Ex401kCheckBox.Text = "Exclude from 401(k) Plans"
        Me.Ex401kCheckBox.UseVisualStyleBackColor = True
        '
        'DescLabel
        '
        Me.DescLabel.AutoSize = True
        Me.DescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescLabel.Location = New System.Drawing.Point(-1, 23)
        Me.DescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DescLabel.Name = "DescLabel"
        Me.DescLabel.Size = New System.Drawing.Size(0, 13)
        Me.DescLabel.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Selected Line Description:"
        '
        'EarnOpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(596, 240)
        Me.Controls.Add(Me.ImputedPanel)
        Me.Controls.Add(Me.SettingsTableLayoutPanel)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "EarnOpt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Earnings Options"
        Me.SettingsTableLayoutPanel.ResumeLayout(False)
        Me.SettingsTableLayoutPanel.PerformLayout()
        Me.StateGroupBox.ResumeLayout(False)
        Me.StateGroupBox.PerformLayout()
        Me.StateExPanel.ResumeLayout(False)
        Me.StateExPanel.PerformLayout()
        Me.StateFlatPanel.ResumeLayout(False)
        Me.StateFlatPanel.PerformLayout()
        Me.FedGroupBox.ResumeLayout(False)
        Me.FedGroupBox.PerformLayout()
        Me.FedExPanel.ResumeLayout(False)
        Me.FedExPanel.PerformLayout()
        Me.FedFlatPanel.ResumeLayout(False)
        Me.FedFlatPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ImputedPanel.ResumeLayout(False)
        Me.ImputedPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SettingsTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FedGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ExFedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FedExPanel As System.Windows.Forms.Panel
    Friend WithEvents FedFlatPanel As System.Windows.Forms.Panel
    Friend WithEvents FedOtherRatePbNumTextBox As pbNumTextBox
    Friend WithEvents FedOtherFlatRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FedBonusRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FedSupRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FedFlatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FedCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents StateGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents StateExPanel As System.Windows.Forms.Panel
    Friend WithEvents StateCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StateFlatPanel As System.Windows.Forms.Panel
    Friend WithEvents StateOtherRatePbNumTextBox As pbNumTextBox
    Friend WithEvents StateOtherFlatRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateBonusRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateSupRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateFlatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExStateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents PrevButton As System.Windows.Forms.Button
    Friend WithEvents FedHiBracketRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateHiBracketRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ImputedPanel As System.Windows.Forms.Panel
    Friend WithEvents ImputedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExCalc1CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExCalc2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ex125CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExHSACheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ex401CatchupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ex401kCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DescLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
