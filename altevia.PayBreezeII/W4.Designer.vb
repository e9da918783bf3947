<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class W4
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.SetupPanel = New System.Windows.Forms.Panel
        Me.PreTaxGroupBox = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PreCatchUpPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.Pre401kPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.CatchUpLabel = New System.Windows.Forms.Label
        Me.Reg401Label = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CityYTDPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.StateYTDPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.FedYTDPbNumTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.StateYTDLabel = New System.Windows.Forms.Label
        Me.FedYTDLabel = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RemainingChecksLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NextChkDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.QuitButton = New System.Windows.Forms.Button
        Me.CalculateButton = New System.Windows.Forms.Button
        Me.ReportSetupPanel = New System.Windows.Forms.Panel
        Me.AdditionalStateInfoGroupBox = New System.Windows.Forms.GroupBox
        Me.OtherLabel1 = New System.Windows.Forms.Label
        Me.OtherLabel0 = New System.Windows.Forms.Label
        Me.StateReportGroupBox = New System.Windows.Forms.GroupBox
        Me.StateCheckBox5 = New System.Windows.Forms.CheckBox
        Me.StateCheckBox4 = New System.Windows.Forms.CheckBox
        Me.StateCheckBox3 = New System.Windows.Forms.CheckBox
        Me.StateCheckBox2 = New System.Windows.Forms.CheckBox
        Me.StateCheckBox1 = New System.Windows.Forms.CheckBox
        Me.StateCheckBox0 = New System.Windows.Forms.CheckBox
        Me.FedReportGroupBox = New System.Windows.Forms.GroupBox
        Me.FedMarriedCheckBox = New System.Windows.Forms.CheckBox
        Me.FedSingleCheckBox = New System.Windows.Forms.CheckBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.PrinterToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PageToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.W4PrintDialog = New System.Windows.Forms.PrintDialog
        Me.SetupPanel.SuspendLayout()
        Me.PreTaxGroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ReportSetupPanel.SuspendLayout()
        Me.AdditionalStateInfoGroupBox.SuspendLayout()
        Me.StateReportGroupBox.SuspendLayout()
        Me.FedReportGroupBox.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 314)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(570, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SetupPanel
        '
        Me.SetupPanel.Controls.Add(Me.PreTaxGroupBox)
        Me.SetupPanel.Controls.Add(Me.GroupBox1)
        Me.SetupPanel.Controls.Add(Me.Panel2)
        Me.SetupPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SetupPanel.Location = New System.Drawing.Point(0, 31)
        Me.SetupPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.SetupPanel.Name = "SetupPanel"
        Me.SetupPanel.Size = New System.Drawing.Size(180, 246)
        Me.SetupPanel.TabIndex = 6
        '
        'PreTaxGroupBox
        '
        Me.PreTaxGroupBox.Controls.Add(Me.Label6)
        Me.PreTaxGroupBox.Controls.Add(Me.NameTextBox)
        Me.PreTaxGroupBox.Controls.Add(Me.Label5)
        Me.PreTaxGroupBox.Controls.Add(Me.PreCatchUpPbNumTextBox)
        Me.PreTaxGroupBox.Controls.Add(Me.Pre401kPbNumTextBox)
        Me.PreTaxGroupBox.Controls.Add(Me.CatchUpLabel)
        Me.PreTaxGroupBox.Controls.Add(Me.Reg401Label)
        Me.PreTaxGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreTaxGroupBox.Location = New System.Drawing.Point(0, 139)
        Me.PreTaxGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.PreTaxGroupBox.Name = "PreTaxGroupBox"
        Me.PreTaxGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.PreTaxGroupBox.Size = New System.Drawing.Size(180, 110)
        Me.PreTaxGroupBox.TabIndex = 6
        Me.PreTaxGroupBox.TabStop = False
        Me.PreTaxGroupBox.Text = "Employee..."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(4, 40)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "YTD Contribution Amounts ..."
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(38, 15)
        Me.NameTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(141, 20)
        Me.NameTextBox.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 18)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Name:"
        '
        'PreCatchUpPbNumTextBox
        '
        Me.PreCatchUpPbNumTextBox.AllowDecimal = True
        Me.PreCatchUpPbNumTextBox.AllowSeparator = False
        Me.PreCatchUpPbNumTextBox.IsRate = False
        Me.PreCatchUpPbNumTextBox.Location = New System.Drawing.Point(98, 83)
        Me.PreCatchUpPbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.PreCatchUpPbNumTextBox.Name = "PreCatchUpPbNumTextBox"
        Me.PreCatchUpPbNumTextBox.Size = New System.Drawing.Size(80, 20)
        Me.PreCatchUpPbNumTextBox.TabIndex = 5
        Me.PreCatchUpPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pre401kPbNumTextBox
        '
        Me.Pre401kPbNumTextBox.AllowDecimal = True
        Me.Pre401kPbNumTextBox.AllowSeparator = False
        Me.Pre401kPbNumTextBox.IsRate = False
        Me.Pre401kPbNumTextBox.Location = New System.Drawing.Point(98, 58)
        Me.Pre401kPbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.Pre401kPbNumTextBox.Name = "Pre401kPbNumTextBox"
        Me.Pre401kPbNumTextBox.Size = New System.Drawing.Size(80, 20)
        Me.Pre401kPbNumTextBox.TabIndex = 4
        Me.Pre401kPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CatchUpLabel
        '
        Me.CatchUpLabel.AutoSize = True
        Me.CatchUpLabel.Location = New System.Drawing.Point(9, 85)
        Me.CatchUpLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CatchUpLabel.Name = "CatchUpLabel"
        Me.CatchUpLabel.Size = New System.Drawing.Size(88, 13)
        Me.CatchUpLabel.TabIndex = 3
        Me.CatchUpLabel.Text = "Catch-Up 401(k):"
        '
        'Reg401Label
        '
        Me.Reg401Label.AutoSize = True
        Me.Reg401Label.Location = New System.Drawing.Point(56, 58)
        Me.Reg401Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Reg401Label.Name = "Reg401Label"
        Me.Reg401Label.Size = New System.Drawing.Size(40, 13)
        Me.Reg401Label.TabIndex = 0
        Me.Reg401Label.Text = "401(k):"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CityYTDPbNumTextBox)
        Me.GroupBox1.Controls.Add(Me.StateYTDPbNumTextBox)
        Me.GroupBox1.Controls.Add(Me.FedYTDPbNumTextBox)
        Me.GroupBox1.Controls.Add(Me.StateYTDLabel)
        Me.GroupBox1.Controls.Add(Me.FedYTDLabel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 52)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(180, 87)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Y-T-D Withholding Tax"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 67)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "City:"
        '
        'CityYTDPbNumTextBox
        '
        Me.CityYTDPbNumTextBox.AllowDecimal = True
        Me.CityYTDPbNumTextBox.AllowSeparator = False
        Me.CityYTDPbNumTextBox.IsRate = False
        Me.CityYTDPbNumTextBox.Location = New System.Drawing.Point(55, 64)
        Me.CityYTDPbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.CityYTDPbNumTextBox.Name = "CityYTDPbNumTextBox"
        Me.CityYTDPbNumTextBox.Size = New System.Drawing.Size(86, 20)
        Me.CityYTDPbNumTextBox.TabIndex = 6
        Me.CityYTDPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StateYTDPbNumTextBox
        '
        Me.StateYTDPbNumTextBox.AllowDecimal = True
        Me.StateYTDPbNumTextBox.AllowSeparator = False
        Me.StateYTDPbNumTextBox.IsRate = False
        Me.StateYTDPbNumTextBox.Location = New System.Drawing.Point(55, 40)
        Me.StateYTDPbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateYTDPbNumTextBox.Name = "StateYTDPbNumTextBox"
        Me.StateYTDPbNumTextBox.Size = New System.Drawing.Size(86, 20)
        Me.StateYTDPbNumTextBox.TabIndex = 5
        Me.StateYTDPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FedYTDPbNumTextBox
        '
        Me.FedYTDPbNumTextBox.AllowDecimal = True
        Me.FedYTDPbNumTextBox.AllowSeparator = False
        Me.FedYTDPbNumTextBox.IsRate = False
        Me.FedYTDPbNumTextBox.Location = New System.Drawing.Point(55, 16)
        Me.FedYTDPbNumTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedYTDPbNumTextBox.Name = "FedYTDPbNumTextBox"
        Me.FedYTDPbNumTextBox.Size = New System.Drawing.Size(86, 20)
        Me.FedYTDPbNumTextBox.TabIndex = 4
        Me.FedYTDPbNumTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StateYTDLabel
        '
        Me.StateYTDLabel.AutoSize = True
        Me.StateYTDLabel.Location = New System.Drawing.Point(19, 44)
        Me.StateYTDLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StateYTDLabel.Name = "StateYTDLabel"
        Me.StateYTDLabel.Size = New System.Drawing.Size(35, 13)
        Me.StateYTDLabel.TabIndex = 1
        Me.StateYTDLabel.Text = "State:"
        '
        'FedYTDLabel
        '
        Me.FedYTDLabel.AutoSize = True
        Me.FedYTDLabel.Location = New System.Drawing.Point(8, 19)
        Me.FedYTDLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FedYTDLabel.Name = "FedYTDLabel"
        Me.FedYTDLabel.Size = New System.Drawing.Size(45, 13)
        Me.FedYTDLabel.TabIndex = 0
        Me.FedYTDLabel.Text = "Federal:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RemainingChecksLabel)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.NextChkDateTimePicker)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(180, 52)
        Me.Panel2.TabIndex = 5
        '
        'RemainingChecksLabel
        '
        Me.RemainingChecksLabel.AutoSize = True
        Me.RemainingChecksLabel.Location = New System.Drawing.Point(148, 37)
        Me.RemainingChecksLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.RemainingChecksLabel.Name = "RemainingChecksLabel"
        Me.RemainingChecksLabel.Size = New System.Drawing.Size(19, 13)
        Me.RemainingChecksLabel.TabIndex = 7
        Me.RemainingChecksLabel.Text = "52"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Number of remaining checks:"
        '
        'NextChkDateTimePicker
        '
        Me.NextChkDateTimePicker.Dock = System.Windows.Forms.DockStyle.Top
        Me.NextChkDateTimePicker.Location = New System.Drawing.Point(0, 14)
        Me.NextChkDateTimePicker.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.NextChkDateTimePicker.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.NextChkDateTimePicker.Name = "NextChkDateTimePicker"
        Me.NextChkDateTimePicker.Size = New System.Drawing.Size(180, 20)
        Me.NextChkDateTimePicker.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Next Check Date:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.QuitButton)
        Me.Panel1.Controls.Add(Me.CalculateButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 37)
        Me.Panel1.TabIndex = 5
        '
        'QuitButton
        '
        Me.QuitButton.Location = New System.Drawing.Point(382, 11)
        Me.QuitButton.Margin = New System.Windows.Forms.Padding(2)
        Me.QuitButton.Name = "QuitButton"
        Me.QuitButton.Size = New System.Drawing.Size(81, 21)
        Me.QuitButton.TabIndex = 2
        Me.QuitButton.Text = "Quit"
        Me.QuitButton.UseVisualStyleBackColor = True
        '
        'CalculateButton
        '
        Me.CalculateButton.Location = New System.Drawing.Point(86, 11)
        Me.CalculateButton.Margin = New System.Windows.Forms.Padding(2)
        Me.CalculateButton.Name = "CalculateButton"
        Me.CalculateButton.Size = New System.Drawing.Size(81, 21)
        Me.CalculateButton.TabIndex = 0
        Me.CalculateButton.Text = "Calculate"
        Me.CalculateButton.UseVisualStyleBackColor = True
        '
        'ReportSetupPanel
        '
        Me.ReportSetupPanel.Controls.Add(Me.AdditionalStateInfoGroupBox)
        Me.ReportSetupPanel.Controls.Add(Me.StateReportGroupBox)
        Me.ReportSetupPanel.Controls.Add(Me.FedReportGroupBox)
        Me.ReportSetupPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportSetupPanel.Location = New System.Drawing.Point(180, 31)
        Me.ReportSetupPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.ReportSetupPanel.Name = "ReportSetupPanel"
        Me.ReportSetupPanel.Size = New System.Drawing.Size(390, 246)
        Me.ReportSetupPanel.TabIndex = 11
        '
        'AdditionalStateInfoGroupBox
        '
        Me.AdditionalStateInfoGroupBox.Controls.Add(Me.OtherLabel1)
        Me.AdditionalStateInfoGroupBox.Controls.Add(Me.OtherLabel0)
        Me.AdditionalStateInfoGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdditionalStateInfoGroupBox.Location = New System.Drawing.Point(0, 139)
        Me.AdditionalStateInfoGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.AdditionalStateInfoGroupBox.Name = "AdditionalStateInfoGroupBox"
        Me.AdditionalStateInfoGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.AdditionalStateInfoGroupBox.Size = New System.Drawing.Size(390, 110)
        Me.AdditionalStateInfoGroupBox.TabIndex = 12
        Me.AdditionalStateInfoGroupBox.TabStop = False
        Me.AdditionalStateInfoGroupBox.Text = "Additional State Information"
        '
        'OtherLabel1
        '
        Me.OtherLabel1.Location = New System.Drawing.Point(8, 68)
        Me.OtherLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.OtherLabel1.Name = "OtherLabel1"
        Me.OtherLabel1.Size = New System.Drawing.Size(373, 38)
        Me.OtherLabel1.TabIndex = 4
        Me.OtherLabel1.Text = "Other Message 1"
        '
        'OtherLabel0
        '
        Me.OtherLabel0.Location = New System.Drawing.Point(8, 15)
        Me.OtherLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.OtherLabel0.Name = "OtherLabel0"
        Me.OtherLabel0.Size = New System.Drawing.Size(373, 53)
        Me.OtherLabel0.TabIndex = 3
        Me.OtherLabel0.Text = "Other Message 0"
        '
        'StateReportGroupBox
        '
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox5)
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox4)
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox3)
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox2)
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox1)
        Me.StateReportGroupBox.Controls.Add(Me.StateCheckBox0)
        Me.StateReportGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.StateReportGroupBox.Location = New System.Drawing.Point(0, 37)
        Me.StateReportGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.StateReportGroupBox.Name = "StateReportGroupBox"
        Me.StateReportGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.StateReportGroupBox.Size = New System.Drawing.Size(390, 102)
        Me.StateReportGroupBox.TabIndex = 11
        Me.StateReportGroupBox.TabStop = False
        Me.StateReportGroupBox.Text = "State Reports"
        '
        'StateCheckBox5
        '
        Me.StateCheckBox5.AutoSize = True
        Me.StateCheckBox5.Location = New System.Drawing.Point(191, 65)
        Me.StateCheckBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox5.Name = "StateCheckBox5"
        Me.StateCheckBox5.Size = New System.Drawing.Size(120, 17)
        Me.StateCheckBox5.TabIndex = 5
        Me.StateCheckBox5.Text = "Head Of Household"
        Me.StateCheckBox5.UseVisualStyleBackColor = True
        '
        'StateCheckBox4
        '
        Me.StateCheckBox4.AutoSize = True
        Me.StateCheckBox4.Location = New System.Drawing.Point(191, 41)
        Me.StateCheckBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox4.Name = "StateCheckBox4"
        Me.StateCheckBox4.Size = New System.Drawing.Size(115, 17)
        Me.StateCheckBox4.TabIndex = 4
        Me.StateCheckBox4.Text = "Some Other Status"
        Me.StateCheckBox4.UseVisualStyleBackColor = True
        '
        'StateCheckBox3
        '
        Me.StateCheckBox3.AutoSize = True
        Me.StateCheckBox3.Location = New System.Drawing.Point(191, 17)
        Me.StateCheckBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox3.Name = "StateCheckBox3"
        Me.StateCheckBox3.Size = New System.Drawing.Size(176, 17)
        Me.StateCheckBox3.TabIndex = 3
        Me.StateCheckBox3.Text = "Married, Joint return / 1 working"
        Me.StateCheckBox3.UseVisualStyleBackColor = True
        '
        'StateCheckBox2
        '
        Me.StateCheckBox2.AutoSize = True
        Me.StateCheckBox2.Location = New System.Drawing.Point(8, 65)
        Me.StateCheckBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox2.Name = "StateCheckBox2"
        Me.StateCheckBox2.Size = New System.Drawing.Size(120, 17)
        Me.StateCheckBox2.TabIndex = 2
        Me.StateCheckBox2.Text = "Head Of Household"
        Me.StateCheckBox2.UseVisualStyleBackColor = True
        '
        'StateCheckBox1
        '
        Me.StateCheckBox1.AutoSize = True
        Me.StateCheckBox1.Location = New System.Drawing.Point(8, 41)
        Me.StateCheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox1.Name = "StateCheckBox1"
        Me.StateCheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.StateCheckBox1.TabIndex = 1
        Me.StateCheckBox1.Text = "Married"
        Me.StateCheckBox1.UseVisualStyleBackColor = True
        '
        'StateCheckBox0
        '
        Me.StateCheckBox0.AutoSize = True
        Me.StateCheckBox0.Location = New System.Drawing.Point(8, 17)
        Me.StateCheckBox0.Margin = New System.Windows.Forms.Padding(2)
        Me.StateCheckBox0.Name = "StateCheckBox0"
        Me.StateCheckBox0.Size = New System.Drawing.Size(55, 17)
        Me.StateCheckBox0.TabIndex = 0
        Me.StateCheckBox0.Text = "Single"
        Me.StateCheckBox0.UseVisualStyleBackColor = True
        '
        'FedReportGroupBox
        '
        Me.FedReportGroupBox.Controls.Add(Me.FedMarriedCheckBox)
        Me.FedReportGroupBox.Controls.Add(Me.FedSingleCheckBox)
        Me.FedReportGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedReportGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.FedReportGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedReportGroupBox.Name = "FedReportGroupBox"
        Me.FedReportGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.FedReportGroupBox.Size = New System.Drawing.Size(390, 37)
        Me.FedReportGroupBox.TabIndex = 10
        Me.FedReportGroupBox.TabStop = False
        Me.FedReportGroupBox.Text = "Federal Reports"
        '
        'FedMarriedCheckBox
        '
        Me.FedMarriedCheckBox.AutoSize = True
        Me.FedMarriedCheckBox.Checked = True
        Me.FedMarriedCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FedMarriedCheckBox.Location = New System.Drawing.Point(191, 15)
        Me.FedMarriedCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedMarriedCheckBox.Name = "FedMarriedCheckBox"
        Me.FedMarriedCheckBox.Size = New System.Drawing.Size(61, 17)
        Me.FedMarriedCheckBox.TabIndex = 1
        Me.FedMarriedCheckBox.Text = "Married"
        Me.FedMarriedCheckBox.UseVisualStyleBackColor = True
        '
        'FedSingleCheckBox
        '
        Me.FedSingleCheckBox.AutoSize = True
        Me.FedSingleCheckBox.Checked = True
        Me.FedSingleCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FedSingleCheckBox.Location = New System.Drawing.Point(8, 15)
        Me.FedSingleCheckBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FedSingleCheckBox.Name = "FedSingleCheckBox"
        Me.FedSingleCheckBox.Size = New System.Drawing.Size(55, 17)
        Me.FedSingleCheckBox.TabIndex = 0
        Me.FedSingleCheckBox.Text = "Single"
        Me.FedSingleCheckBox.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrinterToolStripButton, Me.ToolStripSeparator1, Me.PageToolStripButton, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(570, 31)
        Me.ToolStrip1.TabIndex = 15
        '
        'PrinterToolStripButton
        '
        Me.PrinterToolStripButton.Image = My.Resources.Resources.Printer
        Me.PrinterToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrinterToolStripButton.Name = "PrinterToolStripButton"
        Me.PrinterToolStripButton.Size = New System.Drawing.Size(70, 28)
        Me.PrinterToolStripButton.Text = "Printer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'PageToolStripButton
        '
        Me.PageToolStripButton.Image = My.Resources.Resources.settings_32
        Me.PageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PageToolStripButton.Name = "PageToolStripButton"
        Me.PageToolStripButton.Size = New System.Drawing.Size(106, 28)
        Me.PageToolStripButton.Text = "Page Settings"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'W4PrintDialog
        '
        Me.W4PrintDialog.UseEXDialog = True
        '
        'W4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(570, 336)
        Me.Controls.Add(Me.ReportSetupPanel)
        Me.Controls.Add(Me.SetupPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(3)
        Me.Name = "W4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "W4"
        Me.SetupPanel.ResumeLayout(False)
        Me.PreTaxGroupBox.ResumeLayout(False)
        Me.PreTaxGroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ReportSetupPanel.ResumeLayout(False)
        Me.AdditionalStateInfoGroupBox.ResumeLayout(False)
        Me.StateReportGroupBox.ResumeLayout(False)
        Me.StateReportGroupBox.PerformLayout()
        Me.FedReportGroupBox.ResumeLayout(False)
        Me.FedReportGroupBox.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SetupPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StateYTDLabel As System.Windows.Forms.Label
    Friend WithEvents FedYTDLabel As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RemainingChecksLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NextChkDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents QuitButton As System.Windows.Forms.Button
    Friend WithEvents CalculateButton As System.Windows.Forms.Button
    Friend WithEvents PreTaxGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CatchUpLabel As System.Windows.Forms.Label
    Friend WithEvents Reg401Label As System.Windows.Forms.Label
    Friend WithEvents ReportSetupPanel As System.Windows.Forms.Panel
    Friend WithEvents AdditionalStateInfoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents OtherLabel1 As System.Windows.Forms.Label
    Friend WithEvents OtherLabel0 As System.Windows.Forms.Label
    Friend WithEvents StateReportGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents StateCheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents StateCheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents StateCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents StateCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents StateCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents StateCheckBox0 As System.Windows.Forms.CheckBox
    Friend WithEvents FedReportGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FedMarriedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FedSingleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PreCatchUpPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents Pre401kPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents StateYTDPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents FedYTDPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PrinterToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CityYTDPbNumTextBox As altevia.PayBreezeII.pbNumTextBox
    Friend WithEvents W4PrintDialog As System.Windows.Forms.PrintDialog

End Class
