<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EarnMaint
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EarnMaint))
    Me.DescLabel = New System.Windows.Forms.Label()
    Me.Ex401kCheckBox = New System.Windows.Forms.CheckBox()
    Me.Ex401CatchupCheckBox = New System.Windows.Forms.CheckBox()
    Me.ExHSACheckBox = New System.Windows.Forms.CheckBox()
    Me.Ex125CheckBox = New System.Windows.Forms.CheckBox()
    Me.ExCalc2CheckBox = New System.Windows.Forms.CheckBox()
    Me.ExCalc1CheckBox = New System.Windows.Forms.CheckBox()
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
    Me.ImputedCheckBox = New System.Windows.Forms.CheckBox()
    Me.DescTextBox = New System.Windows.Forms.TextBox()
    Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
    Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
    Me.DescToolStripComboBox = New System.Windows.Forms.ToolStripComboBox()
    Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
    Me.SettingsTableLayoutPanel.SuspendLayout
    Me.StateGroupBox.SuspendLayout
    Me.StateExPanel.SuspendLayout
    Me.StateFlatPanel.SuspendLayout
    Me.FedGroupBox.SuspendLayout
    Me.FedExPanel.SuspendLayout
    Me.FedFlatPanel.SuspendLayout
    Me.Panel1.SuspendLayout
    CType(Me.BindingNavigator1,System.ComponentModel.ISupportInitialize).BeginInit
    Me.BindingNavigator1.SuspendLayout
    Me.SuspendLayout
    '
    'DescLabel
    '
    Me.DescLabel.AutoSize = true
    Me.DescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.DescLabel.Location = New System.Drawing.Point(0, 23)
    Me.DescLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.DescLabel.Name = "DescLabel"
    Me.DescLabel.Size = New System.Drawing.Size(75, 13)
    Me.DescLabel.TabIndex = 1
    Me.DescLabel.Text = "Description:"
    '
    'Ex401kCheckBox
    '
    Me.Ex401kCheckBox.AutoSize = true
    Me.Ex401kCheckBox.Location = New System.Drawing.Point(2, 85)
    Me.Ex401kCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.Ex401kCheckBox.Name = "Ex401kCheckBox"
    Me.Ex401kCheckBox.Size = New System.Drawing.Size(149, 17)
    Me.Ex401kCheckBox.TabIndex = 4
    Me.Ex401kCheckBox.Text = "Exclude from 401(k) Plans"
    Me.Ex401kCheckBox.UseVisualStyleBackColor = true
    '
    'Ex401CatchupCheckBox
    '
    Me.Ex401CatchupCheckBox.AutoSize = true
    Me.Ex401CatchupCheckBox.Location = New System.Drawing.Point(2, 108)
    Me.Ex401CatchupCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.Ex401CatchupCheckBox.Name = "Ex401CatchupCheckBox"
    Me.Ex401CatchupCheckBox.Size = New System.Drawing.Size(192, 17)
    Me.Ex401CatchupCheckBox.TabIndex = 5
    Me.Ex401CatchupCheckBox.Text = "Exclude from 401(k) Catchup Plans"
    Me.Ex401CatchupCheckBox.UseVisualStyleBackColor = true
    '
    'ExHSACheckBox
    '
    Me.ExHSACheckBox.AutoSize = true
    Me.ExHSACheckBox.Location = New System.Drawing.Point(2, 154)
    Me.ExHSACheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ExHSACheckBox.Name = "ExHSACheckBox"
    Me.ExHSACheckBox.Size = New System.Drawing.Size(141, 17)
    Me.ExHSACheckBox.TabIndex = 6
    Me.ExHSACheckBox.Text = "Exclude from HSA Plans"
    Me.ExHSACheckBox.UseVisualStyleBackColor = true
    '
    'Ex125CheckBox
    '
    Me.Ex125CheckBox.AutoSize = true
    Me.Ex125CheckBox.Location = New System.Drawing.Point(2, 131)
    Me.Ex125CheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.Ex125CheckBox.Name = "Ex125CheckBox"
    Me.Ex125CheckBox.Size = New System.Drawing.Size(137, 17)
    Me.Ex125CheckBox.TabIndex = 7
    Me.Ex125CheckBox.Text = "Exclude from 125 Plans"
    Me.Ex125CheckBox.UseVisualStyleBackColor = true
    '
    'ExCalc2CheckBox
    '
    Me.ExCalc2CheckBox.AutoSize = true
    Me.ExCalc2CheckBox.Location = New System.Drawing.Point(2, 199)
    Me.ExCalc2CheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ExCalc2CheckBox.Name = "ExCalc2CheckBox"
    Me.ExCalc2CheckBox.Size = New System.Drawing.Size(172, 17)
    Me.ExCalc2CheckBox.TabIndex = 8
    Me.ExCalc2CheckBox.Text = "Exclude from Calculated Ded 2"
    Me.ExCalc2CheckBox.UseVisualStyleBackColor = true
    '
    'ExCalc1CheckBox
    '
    Me.ExCalc1CheckBox.AutoSize = true
    Me.ExCalc1CheckBox.Location = New System.Drawing.Point(2, 176)
    Me.ExCalc1CheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ExCalc1CheckBox.Name = "ExCalc1CheckBox"
    Me.ExCalc1CheckBox.Size = New System.Drawing.Size(172, 17)
    Me.ExCalc1CheckBox.TabIndex = 9
    Me.ExCalc1CheckBox.Text = "Exclude from Calculated Ded 1"
    Me.ExCalc1CheckBox.UseVisualStyleBackColor = true
    '
    'SettingsTableLayoutPanel
    '
    Me.SettingsTableLayoutPanel.ColumnCount = 2
    Me.SettingsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
    Me.SettingsTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
    Me.SettingsTableLayoutPanel.Controls.Add(Me.StateGroupBox, 0, 0)
    Me.SettingsTableLayoutPanel.Controls.Add(Me.FedGroupBox, 0, 0)
    Me.SettingsTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Right
    Me.SettingsTableLayoutPanel.Location = New System.Drawing.Point(241, 25)
    Me.SettingsTableLayoutPanel.Margin = New System.Windows.Forms.Padding(2)
    Me.SettingsTableLayoutPanel.Name = "SettingsTableLayoutPanel"
    Me.SettingsTableLayoutPanel.RowCount = 2
    Me.SettingsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
    Me.SettingsTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 6!))
    Me.SettingsTableLayoutPanel.Size = New System.Drawing.Size(406, 210)
    Me.SettingsTableLayoutPanel.TabIndex = 10
    '
    'StateGroupBox
    '
    Me.StateGroupBox.Controls.Add(Me.StateExPanel)
    Me.StateGroupBox.Controls.Add(Me.ExStateCheckBox)
    Me.StateGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.StateGroupBox.Location = New System.Drawing.Point(204, 1)
    Me.StateGroupBox.Margin = New System.Windows.Forms.Padding(1)
    Me.StateGroupBox.Name = "StateGroupBox"
    Me.StateGroupBox.Padding = New System.Windows.Forms.Padding(1)
    Me.StateGroupBox.Size = New System.Drawing.Size(201, 202)
    Me.StateGroupBox.TabIndex = 1
    Me.StateGroupBox.TabStop = false
    Me.StateGroupBox.Text = "State Taxes"
    '
    'StateExPanel
    '
    Me.StateExPanel.Controls.Add(Me.StateCheckedListBox)
    Me.StateExPanel.Controls.Add(Me.Label2)
    Me.StateExPanel.Controls.Add(Me.StateFlatPanel)
    Me.StateExPanel.Controls.Add(Me.StateFlatCheckBox)
    Me.StateExPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.StateExPanel.Location = New System.Drawing.Point(1, 31)
    Me.StateExPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.StateExPanel.Name = "StateExPanel"
    Me.StateExPanel.Size = New System.Drawing.Size(199, 170)
    Me.StateExPanel.TabIndex = 10
    '
    'StateCheckedListBox
    '
    Me.StateCheckedListBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.StateCheckedListBox.FormattingEnabled = true
    Me.StateCheckedListBox.Items.AddRange(New Object() {"Withholding", "State Other Tax1", "State Other Tax2", "State Other Tax3", "State Other Tax4"})
    Me.StateCheckedListBox.Location = New System.Drawing.Point(0, 95)
    Me.StateCheckedListBox.Margin = New System.Windows.Forms.Padding(2)
    Me.StateCheckedListBox.Name = "StateCheckedListBox"
    Me.StateCheckedListBox.Size = New System.Drawing.Size(199, 79)
    Me.StateCheckedListBox.TabIndex = 22
    '
    'Label2
    '
    Me.Label2.AutoSize = true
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
    Me.StateFlatPanel.Controls.Add(Me.StateHiBracketRadioButton)
    Me.StateFlatPanel.Controls.Add(Me.StateOtherRatePbNumTextBox)
    Me.StateFlatPanel.Controls.Add(Me.StateOtherFlatRadioButton)
    Me.StateFlatPanel.Controls.Add(Me.StateBonusRadioButton)
    Me.StateFlatPanel.Controls.Add(Me.StateSupRadioButton)
    Me.StateFlatPanel.Dock = System.Windows.Forms.DockStyle.Top
    Me.StateFlatPanel.Enabled = false
    Me.StateFlatPanel.Location = New System.Drawing.Point(0, 17)
    Me.StateFlatPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.StateFlatPanel.Name = "StateFlatPanel"
    Me.StateFlatPanel.Size = New System.Drawing.Size(199, 65)
    Me.StateFlatPanel.TabIndex = 25
    '
    'StateHiBracketRadioButton
    '
    Me.StateHiBracketRadioButton.AutoSize = true
    Me.StateHiBracketRadioButton.Location = New System.Drawing.Point(2, 22)
    Me.StateHiBracketRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.StateHiBracketRadioButton.Name = "StateHiBracketRadioButton"
    Me.StateHiBracketRadioButton.Size = New System.Drawing.Size(193, 17)
    Me.StateHiBracketRadioButton.TabIndex = 4
    Me.StateHiBracketRadioButton.Text = "Use Rate of Highest Wage Bracket"
    Me.StateHiBracketRadioButton.UseVisualStyleBackColor = true
    '
    'StateOtherRatePbNumTextBox
    '
    Me.StateOtherRatePbNumTextBox.AllowDecimal = true
    Me.StateOtherRatePbNumTextBox.AllowSeparator = false
    Me.StateOtherRatePbNumTextBox.Enabled = false
    Me.StateOtherRatePbNumTextBox.IsRate = true
    Me.StateOtherRatePbNumTextBox.Location = New System.Drawing.Point(82, 43)
    Me.StateOtherRatePbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
    Me.StateOtherRatePbNumTextBox.Name = "StateOtherRatePbNumTextBox"
    Me.StateOtherRatePbNumTextBox.Size = New System.Drawing.Size(61, 20)
    Me.StateOtherRatePbNumTextBox.TabIndex = 3
    Me.StateOtherRatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'StateOtherFlatRadioButton
    '
    Me.StateOtherFlatRadioButton.AutoSize = true
    Me.StateOtherFlatRadioButton.Location = New System.Drawing.Point(2, 43)
    Me.StateOtherFlatRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.StateOtherFlatRadioButton.Name = "StateOtherFlatRadioButton"
    Me.StateOtherFlatRadioButton.Size = New System.Drawing.Size(77, 17)
    Me.StateOtherFlatRadioButton.TabIndex = 2
    Me.StateOtherFlatRadioButton.Text = "Other Rate"
    Me.StateOtherFlatRadioButton.UseVisualStyleBackColor = true
    '
    'StateBonusRadioButton
    '
    Me.StateBonusRadioButton.AutoSize = true
    Me.StateBonusRadioButton.Location = New System.Drawing.Point(95, 2)
    Me.StateBonusRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.StateBonusRadioButton.Name = "StateBonusRadioButton"
    Me.StateBonusRadioButton.Size = New System.Drawing.Size(55, 17)
    Me.StateBonusRadioButton.TabIndex = 1
    Me.StateBonusRadioButton.Text = "Bonus"
    Me.StateBonusRadioButton.UseVisualStyleBackColor = true
    '
    'StateSupRadioButton
    '
    Me.StateSupRadioButton.AutoSize = true
    Me.StateSupRadioButton.Location = New System.Drawing.Point(2, 2)
    Me.StateSupRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.StateSupRadioButton.Name = "StateSupRadioButton"
    Me.StateSupRadioButton.Size = New System.Drawing.Size(89, 17)
    Me.StateSupRadioButton.TabIndex = 0
    Me.StateSupRadioButton.Text = "Supplemental"
    Me.StateSupRadioButton.UseVisualStyleBackColor = true
    '
    'StateFlatCheckBox
    '
    Me.StateFlatCheckBox.AutoSize = true
    Me.StateFlatCheckBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.StateFlatCheckBox.Location = New System.Drawing.Point(0, 0)
    Me.StateFlatCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.StateFlatCheckBox.Name = "StateFlatCheckBox"
    Me.StateFlatCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
    Me.StateFlatCheckBox.Size = New System.Drawing.Size(199, 17)
    Me.StateFlatCheckBox.TabIndex = 24
    Me.StateFlatCheckBox.Text = "Tax State W/H At Flat Rate Using..."
    Me.StateFlatCheckBox.UseVisualStyleBackColor = true
    '
    'ExStateCheckBox
    '
    Me.ExStateCheckBox.AutoSize = true
    Me.ExStateCheckBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.ExStateCheckBox.Location = New System.Drawing.Point(1, 14)
    Me.ExStateCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ExStateCheckBox.Name = "ExStateCheckBox"
    Me.ExStateCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
    Me.ExStateCheckBox.Size = New System.Drawing.Size(199, 17)
    Me.ExStateCheckBox.TabIndex = 9
    Me.ExStateCheckBox.Text = "Exclude from All State Taxes"
    Me.ExStateCheckBox.UseVisualStyleBackColor = true
    '
    'FedGroupBox
    '
    Me.FedGroupBox.Controls.Add(Me.FedExPanel)
    Me.FedGroupBox.Controls.Add(Me.ExFedCheckBox)
    Me.FedGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FedGroupBox.Location = New System.Drawing.Point(1, 1)
    Me.FedGroupBox.Margin = New System.Windows.Forms.Padding(1)
    Me.FedGroupBox.Name = "FedGroupBox"
    Me.FedGroupBox.Padding = New System.Windows.Forms.Padding(1)
    Me.FedGroupBox.Size = New System.Drawing.Size(201, 202)
    Me.FedGroupBox.TabIndex = 0
    Me.FedGroupBox.TabStop = false
    Me.FedGroupBox.Text = "Federal Taxes"
    '
    'FedExPanel
    '
    Me.FedExPanel.Controls.Add(Me.FedCheckedListBox)
    Me.FedExPanel.Controls.Add(Me.Label3)
    Me.FedExPanel.Controls.Add(Me.FedFlatPanel)
    Me.FedExPanel.Controls.Add(Me.FedFlatCheckBox)
    Me.FedExPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FedExPanel.Location = New System.Drawing.Point(1, 31)
    Me.FedExPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.FedExPanel.Name = "FedExPanel"
    Me.FedExPanel.Size = New System.Drawing.Size(199, 170)
    Me.FedExPanel.TabIndex = 10
    '
    'FedCheckedListBox
    '
    Me.FedCheckedListBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.FedCheckedListBox.FormattingEnabled = true
    Me.FedCheckedListBox.Items.AddRange(New Object() {"Withholding Tax", "Social Security Tax", "Medicare Tax"})
    Me.FedCheckedListBox.Location = New System.Drawing.Point(0, 95)
    Me.FedCheckedListBox.Margin = New System.Windows.Forms.Padding(0)
    Me.FedCheckedListBox.Name = "FedCheckedListBox"
    Me.FedCheckedListBox.Size = New System.Drawing.Size(199, 79)
    Me.FedCheckedListBox.TabIndex = 22
    '
    'Label3
    '
    Me.Label3.AutoSize = true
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
    Me.FedFlatPanel.Controls.Add(Me.FedHiBracketRadioButton)
    Me.FedFlatPanel.Controls.Add(Me.FedOtherRatePbNumTextBox)
    Me.FedFlatPanel.Controls.Add(Me.FedOtherFlatRadioButton)
    Me.FedFlatPanel.Controls.Add(Me.FedBonusRadioButton)
    Me.FedFlatPanel.Controls.Add(Me.FedSupRadioButton)
    Me.FedFlatPanel.Dock = System.Windows.Forms.DockStyle.Top
    Me.FedFlatPanel.Enabled = false
    Me.FedFlatPanel.Location = New System.Drawing.Point(0, 17)
    Me.FedFlatPanel.Margin = New System.Windows.Forms.Padding(0)
    Me.FedFlatPanel.Name = "FedFlatPanel"
    Me.FedFlatPanel.Size = New System.Drawing.Size(199, 65)
    Me.FedFlatPanel.TabIndex = 25
    '
    'FedHiBracketRadioButton
    '
    Me.FedHiBracketRadioButton.AutoSize = true
    Me.FedHiBracketRadioButton.Location = New System.Drawing.Point(2, 23)
    Me.FedHiBracketRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.FedHiBracketRadioButton.Name = "FedHiBracketRadioButton"
    Me.FedHiBracketRadioButton.Size = New System.Drawing.Size(193, 17)
    Me.FedHiBracketRadioButton.TabIndex = 4
    Me.FedHiBracketRadioButton.Text = "Use Rate of Highest Wage Bracket"
    Me.FedHiBracketRadioButton.UseVisualStyleBackColor = true
    '
    'FedOtherRatePbNumTextBox
    '
    Me.FedOtherRatePbNumTextBox.AllowDecimal = true
    Me.FedOtherRatePbNumTextBox.AllowSeparator = false
    Me.FedOtherRatePbNumTextBox.Enabled = false
    Me.FedOtherRatePbNumTextBox.IsRate = true
    Me.FedOtherRatePbNumTextBox.Location = New System.Drawing.Point(81, 43)
    Me.FedOtherRatePbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
    Me.FedOtherRatePbNumTextBox.Name = "FedOtherRatePbNumTextBox"
    Me.FedOtherRatePbNumTextBox.Size = New System.Drawing.Size(61, 20)
    Me.FedOtherRatePbNumTextBox.TabIndex = 3
    Me.FedOtherRatePbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'FedOtherFlatRadioButton
    '
    Me.FedOtherFlatRadioButton.AutoSize = true
    Me.FedOtherFlatRadioButton.Location = New System.Drawing.Point(2, 43)
    Me.FedOtherFlatRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.FedOtherFlatRadioButton.Name = "FedOtherFlatRadioButton"
    Me.FedOtherFlatRadioButton.Size = New System.Drawing.Size(77, 17)
    Me.FedOtherFlatRadioButton.TabIndex = 2
    Me.FedOtherFlatRadioButton.Text = "Other Rate"
    Me.FedOtherFlatRadioButton.UseVisualStyleBackColor = true
    '
    'FedBonusRadioButton
    '
    Me.FedBonusRadioButton.AutoSize = true
    Me.FedBonusRadioButton.Location = New System.Drawing.Point(98, 2)
    Me.FedBonusRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.FedBonusRadioButton.Name = "FedBonusRadioButton"
    Me.FedBonusRadioButton.Size = New System.Drawing.Size(55, 17)
    Me.FedBonusRadioButton.TabIndex = 1
    Me.FedBonusRadioButton.Text = "Bonus"
    Me.FedBonusRadioButton.UseVisualStyleBackColor = true
    '
    'FedSupRadioButton
    '
    Me.FedSupRadioButton.AutoSize = true
    Me.FedSupRadioButton.Location = New System.Drawing.Point(2, 2)
    Me.FedSupRadioButton.Margin = New System.Windows.Forms.Padding(2)
    Me.FedSupRadioButton.Name = "FedSupRadioButton"
    Me.FedSupRadioButton.Size = New System.Drawing.Size(89, 17)
    Me.FedSupRadioButton.TabIndex = 0
    Me.FedSupRadioButton.Text = "Supplemental"
    Me.FedSupRadioButton.UseVisualStyleBackColor = true
    '
    'FedFlatCheckBox
    '
    Me.FedFlatCheckBox.AutoSize = true
    Me.FedFlatCheckBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.FedFlatCheckBox.Location = New System.Drawing.Point(0, 0)
    Me.FedFlatCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.FedFlatCheckBox.Name = "FedFlatCheckBox"
    Me.FedFlatCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
    Me.FedFlatCheckBox.Size = New System.Drawing.Size(199, 17)
    Me.FedFlatCheckBox.TabIndex = 24
    Me.FedFlatCheckBox.Text = "Tax W/H At Flat Rate Using..."
    Me.FedFlatCheckBox.UseVisualStyleBackColor = true
    '
    'ExFedCheckBox
    '
    Me.ExFedCheckBox.AutoSize = true
    Me.ExFedCheckBox.Dock = System.Windows.Forms.DockStyle.Top
    Me.ExFedCheckBox.Location = New System.Drawing.Point(1, 14)
    Me.ExFedCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ExFedCheckBox.Name = "ExFedCheckBox"
    Me.ExFedCheckBox.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
    Me.ExFedCheckBox.Size = New System.Drawing.Size(199, 17)
    Me.ExFedCheckBox.TabIndex = 9
    Me.ExFedCheckBox.Text = "Exclude from All Federal Taxes"
    Me.ExFedCheckBox.UseVisualStyleBackColor = true
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.CloseButton)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 235)
    Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(647, 41)
    Me.Panel1.TabIndex = 0
    '
    'CloseButton
    '
    Me.CloseButton.Location = New System.Drawing.Point(238, 9)
    Me.CloseButton.Margin = New System.Windows.Forms.Padding(2)
    Me.CloseButton.Name = "CloseButton"
    Me.CloseButton.Size = New System.Drawing.Size(114, 24)
    Me.CloseButton.TabIndex = 2
    Me.CloseButton.Text = "Close"
    Me.CloseButton.UseVisualStyleBackColor = true
    '
    'ImputedCheckBox
    '
    Me.ImputedCheckBox.AutoSize = true
    Me.ImputedCheckBox.Location = New System.Drawing.Point(2, 63)
    Me.ImputedCheckBox.Margin = New System.Windows.Forms.Padding(2)
    Me.ImputedCheckBox.Name = "ImputedCheckBox"
    Me.ImputedCheckBox.Size = New System.Drawing.Size(108, 17)
    Me.ImputedCheckBox.TabIndex = 11
    Me.ImputedCheckBox.Text = "Imputed Earnings"
    Me.ImputedCheckBox.UseVisualStyleBackColor = true
    '
    'DescTextBox
    '
    Me.DescTextBox.Location = New System.Drawing.Point(2, 39)
    Me.DescTextBox.Margin = New System.Windows.Forms.Padding(2)
    Me.DescTextBox.Name = "DescTextBox"
    Me.DescTextBox.Size = New System.Drawing.Size(235, 20)
    Me.DescTextBox.TabIndex = 13
    '
    'BindingNavigator1
    '
    Me.BindingNavigator1.AddNewItem = Me.BindingNavigatorAddNewItem
    Me.BindingNavigator1.CountItem = Nothing
    Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
    Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.DescToolStripComboBox, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ToolStripButton1})
    Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
    Me.BindingNavigator1.MoveFirstItem = Nothing
    Me.BindingNavigator1.MoveLastItem = Nothing
    Me.BindingNavigator1.MoveNextItem = Nothing
    Me.BindingNavigator1.MovePreviousItem = Nothing
    Me.BindingNavigator1.Name = "BindingNavigator1"
    Me.BindingNavigator1.PositionItem = Nothing
    Me.BindingNavigator1.Size = New System.Drawing.Size(647, 25)
    Me.BindingNavigator1.TabIndex = 14
    Me.BindingNavigator1.Text = "BindingNavigator1"
    '
    'BindingNavigatorAddNewItem
    '
    Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"),System.Drawing.Image)
    Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
    Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = true
    Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
    Me.BindingNavigatorAddNewItem.Text = "Add new"
    '
    'BindingNavigatorDeleteItem
    '
    Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"),System.Drawing.Image)
    Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
    Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = true
    Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
    Me.BindingNavigatorDeleteItem.Text = "Delete"
    '
    'ToolStripLabel1
    '
    Me.ToolStripLabel1.Name = "ToolStripLabel1"
    Me.ToolStripLabel1.Size = New System.Drawing.Size(100, 22)
    Me.ToolStripLabel1.Text = "Enter Description:"
    '
    'DescToolStripComboBox
    '
    Me.DescToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.DescToolStripComboBox.Name = "DescToolStripComboBox"
    Me.DescToolStripComboBox.Size = New System.Drawing.Size(250, 25)
    '
    'BindingNavigatorSeparator2
    '
    Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
    Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'ToolStripButton1
    '
    Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButton1.Image = Global.altevia.PayBreezeII.My.Resources.Resources.FloppyDisk
    Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButton1.Name = "ToolStripButton1"
    Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButton1.Text = "ToolStripButton1"
    '
    'EarnMaint
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(647, 276)
    Me.Controls.Add(Me.DescTextBox)
    Me.Controls.Add(Me.ImputedCheckBox)
    Me.Controls.Add(Me.SettingsTableLayoutPanel)
    Me.Controls.Add(Me.ExCalc1CheckBox)
    Me.Controls.Add(Me.ExCalc2CheckBox)
    Me.Controls.Add(Me.Ex125CheckBox)
    Me.Controls.Add(Me.ExHSACheckBox)
    Me.Controls.Add(Me.Ex401CatchupCheckBox)
    Me.Controls.Add(Me.Ex401kCheckBox)
    Me.Controls.Add(Me.DescLabel)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.BindingNavigator1)
    Me.Name = "EarnMaint"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Earnings Types Maintenance"
    Me.SettingsTableLayoutPanel.ResumeLayout(false)
    Me.StateGroupBox.ResumeLayout(false)
    Me.StateGroupBox.PerformLayout
    Me.StateExPanel.ResumeLayout(false)
    Me.StateExPanel.PerformLayout
    Me.StateFlatPanel.ResumeLayout(false)
    Me.StateFlatPanel.PerformLayout
    Me.FedGroupBox.ResumeLayout(false)
    Me.FedGroupBox.PerformLayout
    Me.FedExPanel.ResumeLayout(false)
    Me.FedExPanel.PerformLayout
    Me.FedFlatPanel.ResumeLayout(false)
    Me.FedFlatPanel.PerformLayout
    Me.Panel1.ResumeLayout(false)
    CType(Me.BindingNavigator1,System.ComponentModel.ISupportInitialize).EndInit
    Me.BindingNavigator1.ResumeLayout(false)
    Me.BindingNavigator1.PerformLayout
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents DescLabel As System.Windows.Forms.Label
    Friend WithEvents Ex401kCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ex401CatchupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExHSACheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Ex125CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExCalc2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExCalc1CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FedGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ExFedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImputedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FedExPanel As System.Windows.Forms.Panel
    Friend WithEvents FedFlatPanel As System.Windows.Forms.Panel
    Friend WithEvents FedOtherRatePbNumTextBox As altevia.PayBreezeII.pbNumTextBox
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
    Friend WithEvents StateOtherRatePbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents StateOtherFlatRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateBonusRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateSupRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateFlatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExStateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents FedHiBracketRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StateHiBracketRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents DescTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DescToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
