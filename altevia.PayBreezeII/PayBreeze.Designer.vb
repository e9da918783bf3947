Partial Class PayBreeze
    Inherits altevia.PayBreezeII.BaseWin

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PayBreeze))
        Me.pbMainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintEarningsStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintFormFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptureFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.EarningStatementPageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteEarningsTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAllEarningsTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteDeductionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteAllDeductionTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.DumpTaxTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FreezeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EarningsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteEarningTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RevisionHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutPayBreezeIIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.CalcToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.CalcToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripSplitButton = New System.Windows.Forms.ToolStripSplitButton
        Me.EarningsStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ResetToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.EmployeeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MemAddToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MemDisplayToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.LockToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.RetirementToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.W4ToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.SkipToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SkipToolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.ResultsPanel = New System.Windows.Forms.Panel
        Me.StAEICPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.StWHPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.ImputedPbROResults = New altevia.PayBreezeII.pbROResults
        Me.MedicareSurTaxPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.MedicarePbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.SSPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.FedAEICPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.FedWHPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.PreTxMedicalPbROResults = New altevia.PayBreezeII.pbROResults
        Me.PreTxRetirePbROResults = New altevia.PayBreezeII.pbROResults
        Me.TotEarnPbROResults = New altevia.PayBreezeII.pbROResults
        Me.TotDedPbROResults = New altevia.PayBreezeII.pbROResults
        Me.NetPayPbRWResults = New altevia.PayBreezeII.pbRWResults
        Me.InputAreaPanel = New System.Windows.Forms.Panel
        Me.EarnDedSplitContainer = New System.Windows.Forms.SplitContainer
        Me.EarningsGroupBox = New System.Windows.Forms.GroupBox
        Me.EarningsPanel = New System.Windows.Forms.Panel
        Me.AlteviaEarnlineDesc1 = New altevia.PayBreezeII.pbEarnlineDesc
        Me.DedGroupBox = New System.Windows.Forms.GroupBox
        Me.FlatDedGroupBox = New System.Windows.Forms.GroupBox
        Me.DedPanel = New System.Windows.Forms.Panel
        Me.DedDescPanel = New System.Windows.Forms.Panel
        Me.AlteviaDedRowDesc1 = New altevia.PayBreezeII.pbDedRowDesc
        Me.CalcDedGroupBox = New System.Windows.Forms.GroupBox
        Me.CalcDedPanel = New System.Windows.Forms.Panel
        Me.PreTaxPlansGroupBox = New System.Windows.Forms.GroupBox
        Me.PreTaxPanel = New System.Windows.Forms.Panel
        Me.FedStSetupPanel = New System.Windows.Forms.Panel
        Me.StatusTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.FedGroupBox = New System.Windows.Forms.GroupBox
        Me.FedContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FederalTaxTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FedFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.StateGroupBox = New System.Windows.Forms.GroupBox
        Me.StateContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StateTaxTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StateFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.NoStateWHLabel = New System.Windows.Forms.Label
        Me.pbStatusStrip = New System.Windows.Forms.StatusStrip
        Me.TxGuideToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.W4ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.PromptToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.LinkToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.LowIncomeToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.SetupTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.StPanel = New System.Windows.Forms.Panel
        Me.StateComboBox = New System.Windows.Forms.ComboBox
        Me.StateLabel = New System.Windows.Forms.Label
        Me.YTDPanel = New System.Windows.Forms.Panel
        Me.YTDLabel = New System.Windows.Forms.Label
        Me.YTDTextBox = New altevia.PayBreezeII.pbNumTextBox
        Me.PeriodPanel = New System.Windows.Forms.Panel
        Me.PeriodComboBox = New System.Windows.Forms.ComboBox
        Me.PeriodLabel = New System.Windows.Forms.Label
        Me.CatalogButton = New System.Windows.Forms.Button
        Me.PayBreezeToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlashTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.FormPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.EarnStatementPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.StatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PBHelpProvider = New System.Windows.Forms.HelpProvider
        Me.FileOutSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.InFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.LowIncomeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SummaryEarnStatementPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.pbMainMenuStrip.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.ResultsPanel.SuspendLayout()
        Me.InputAreaPanel.SuspendLayout()
        CType(Me.EarnDedSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EarnDedSplitContainer.Panel1.SuspendLayout()
        Me.EarnDedSplitContainer.Panel2.SuspendLayout()
        Me.EarnDedSplitContainer.SuspendLayout()
        Me.EarningsGroupBox.SuspendLayout()
        Me.DedGroupBox.SuspendLayout()
        Me.FlatDedGroupBox.SuspendLayout()
        Me.DedDescPanel.SuspendLayout()
        Me.CalcDedGroupBox.SuspendLayout()
        Me.PreTaxPlansGroupBox.SuspendLayout()
        Me.FedStSetupPanel.SuspendLayout()
        Me.StatusTableLayoutPanel.SuspendLayout()
        Me.FedGroupBox.SuspendLayout()
        Me.FedContextMenuStrip.SuspendLayout()
        Me.StateGroupBox.SuspendLayout()
        Me.StateContextMenuStrip.SuspendLayout()
        Me.StateFlowLayoutPanel.SuspendLayout()
        Me.pbStatusStrip.SuspendLayout()
        Me.SetupTableLayoutPanel.SuspendLayout()
        Me.StPanel.SuspendLayout()
        Me.YTDPanel.SuspendLayout()
        Me.PeriodPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbMainMenuStrip
        '
        Me.pbMainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ActionsToolStripMenuItem, Me.EarningsToolStripMenuItem, Me.HelpToolStripMenuItem1})
        Me.pbMainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.pbMainMenuStrip.Name = "pbMainMenuStrip"
        Me.pbMainMenuStrip.Size = New System.Drawing.Size(784, 24)
        Me.pbMainMenuStrip.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintEarningsStatementToolStripMenuItem, Me.PrintFormFileToolStripMenuItem, Me.CaptureFormToolStripMenuItem, Me.ToolStripSeparator12, Me.EarningStatementPageSetupToolStripMenuItem, Me.FormPageToolStripMenuItem, Me.ToolStripSeparator2, Me.ImportFileToolStripMenuItem, Me.ToolStripSeparator8, Me.DeleteEarningsTypesToolStripMenuItem, Me.DeleteAllEarningsTypesToolStripMenuItem, Me.ToolStripSeparator15, Me.DeleteDeductionsToolStripMenuItem, Me.DeleteAllDeductionTypesToolStripMenuItem, Me.ToolStripSeparator16, Me.DumpTaxTablesToolStripMenuItem, Me.ToolStripSeparator17, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'PrintEarningsStatementToolStripMenuItem
        '
        Me.PrintEarningsStatementToolStripMenuItem.Name = "PrintEarningsStatementToolStripMenuItem"
        Me.PrintEarningsStatementToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PrintEarningsStatementToolStripMenuItem.Text = "Print Earnings Statement"
        '
        'PrintFormFileToolStripMenuItem
        '
        Me.PrintFormFileToolStripMenuItem.Name = "PrintFormFileToolStripMenuItem"
        Me.PrintFormFileToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PrintFormFileToolStripMenuItem.Text = "Print Form"
        Me.PrintFormFileToolStripMenuItem.ToolTipText = "Print Form:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sends an image of the current PayBreeze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "screen to the printer.  The imageis 'scaled'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the dimensions and orientation as set in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the 'Form Page Setup' below."
        '
        'CaptureFormToolStripMenuItem
        '
        Me.CaptureFormToolStripMenuItem.Name = "CaptureFormToolStripMenuItem"
        Me.CaptureFormToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.CaptureFormToolStripMenuItem.Text = "Capture Form"
        Me.CaptureFormToolStripMenuItem.ToolTipText = "Capture Form:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Places an image of the current" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PayBreeze screen onto the 'Clip" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Board', so that it can be pasted" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "into another application."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(242, 6)
        '
        'EarningStatementPageSetupToolStripMenuItem
        '
        Me.EarningStatementPageSetupToolStripMenuItem.Name = "EarningStatementPageSetupToolStripMenuItem"
        Me.EarningStatementPageSetupToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.EarningStatementPageSetupToolStripMenuItem.Text = "Earning Statement Page Setup ..."
        '
        'FormPageToolStripMenuItem
        '
        Me.FormPageToolStripMenuItem.Name = "FormPageToolStripMenuItem"
        Me.FormPageToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.FormPageToolStripMenuItem.Text = "Form Page Setup..."
        Me.FormPageToolStripMenuItem.ToolTipText = "Form Page Setup:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used to adjust the size and orientation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the screen image being printed by" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the 'Print Form' command."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(242, 6)
        '
        'ImportFileToolStripMenuItem
        '
        Me.ImportFileToolStripMenuItem.Name = "ImportFileToolStripMenuItem"
        Me.ImportFileToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ImportFileToolStripMenuItem.Text = "Import File ..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(242, 6)
        '
        'DeleteEarningsTypesToolStripMenuItem
        '
        Me.DeleteEarningsTypesToolStripMenuItem.Name = "DeleteEarningsTypesToolStripMenuItem"
        Me.DeleteEarningsTypesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DeleteEarningsTypesToolStripMenuItem.Text = "Delete Earnings Types ..."
        '
        'DeleteAllEarningsTypesToolStripMenuItem
        '
        Me.DeleteAllEarningsTypesToolStripMenuItem.Name = "DeleteAllEarningsTypesToolStripMenuItem"
        Me.DeleteAllEarningsTypesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DeleteAllEarningsTypesToolStripMenuItem.Text = "Delete All Earnings Types ..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(242, 6)
        '
        'DeleteDeductionsToolStripMenuItem
        '
        Me.DeleteDeductionsToolStripMenuItem.Name = "DeleteDeductionsToolStripMenuItem"
        Me.DeleteDeductionsToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DeleteDeductionsToolStripMenuItem.Text = "Delete Deduction Types ... "
        '
        'DeleteAllDeductionTypesToolStripMenuItem
        '
        Me.DeleteAllDeductionTypesToolStripMenuItem.Name = "DeleteAllDeductionTypesToolStripMenuItem"
        Me.DeleteAllDeductionTypesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DeleteAllDeductionTypesToolStripMenuItem.Text = "Delete All Deduction Types ..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(242, 6)
        '
        'DumpTaxTablesToolStripMenuItem
        '
        Me.DumpTaxTablesToolStripMenuItem.Name = "DumpTaxTablesToolStripMenuItem"
        Me.DumpTaxTablesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DumpTaxTablesToolStripMenuItem.Text = "Dump Tax Tables ..."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(242, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        Me.SettingsToolStripMenuItem.ToolTipText = "Settings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click to access PayBreeze" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "configuration settings."
        '
        'ActionsToolStripMenuItem
        '
        Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemAddToolStripMenuItem, Me.MemDisplayToolStripMenuItem, Me.EmployeeInfoToolStripMenuItem, Me.PrintToolStripMenuItem, Me.FreezeToolStripMenuItem, Me.PasteValueToolStripMenuItem, Me.ResetFormToolStripMenuItem})
        Me.ActionsToolStripMenuItem.Name = "ActionsToolStripMenuItem"
        Me.ActionsToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.ActionsToolStripMenuItem.Text = "&Action"
        Me.ActionsToolStripMenuItem.ToolTipText = "Action:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Menu version of Toolstrip" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tools with shortcut keys."
        '
        'MemAddToolStripMenuItem
        '
        Me.MemAddToolStripMenuItem.Name = "MemAddToolStripMenuItem"
        Me.MemAddToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.MemAddToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.MemAddToolStripMenuItem.Text = "Mem Add"
        '
        'MemDisplayToolStripMenuItem
        '
        Me.MemDisplayToolStripMenuItem.Name = "MemDisplayToolStripMenuItem"
        Me.MemDisplayToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.MemDisplayToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.MemDisplayToolStripMenuItem.Text = "Mem Display..."
        '
        'EmployeeInfoToolStripMenuItem
        '
        Me.EmployeeInfoToolStripMenuItem.Name = "EmployeeInfoToolStripMenuItem"
        Me.EmployeeInfoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.EmployeeInfoToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.EmployeeInfoToolStripMenuItem.Text = "Employee Info..."
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'FreezeToolStripMenuItem
        '
        Me.FreezeToolStripMenuItem.Enabled = False
        Me.FreezeToolStripMenuItem.Name = "FreezeToolStripMenuItem"
        Me.FreezeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.FreezeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.FreezeToolStripMenuItem.Text = "Freeze"
        '
        'PasteValueToolStripMenuItem
        '
        Me.PasteValueToolStripMenuItem.Name = "PasteValueToolStripMenuItem"
        Me.PasteValueToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.PasteValueToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.PasteValueToolStripMenuItem.Text = "Paste Calc Value"
        '
        'ResetFormToolStripMenuItem
        '
        Me.ResetFormToolStripMenuItem.Name = "ResetFormToolStripMenuItem"
        Me.ResetFormToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.ResetFormToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ResetFormToolStripMenuItem.Text = "Reset Form"
        '
        'EarningsToolStripMenuItem
        '
        Me.EarningsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.ToolStripSeparator9, Me.DeleteEarningTypesToolStripMenuItem})
        Me.EarningsToolStripMenuItem.Name = "EarningsToolStripMenuItem"
        Me.EarningsToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.EarningsToolStripMenuItem.Text = "Earnin&gs"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.OptionsToolStripMenuItem.Text = "Options ..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(196, 6)
        '
        'DeleteEarningTypesToolStripMenuItem
        '
        Me.DeleteEarningTypesToolStripMenuItem.Name = "DeleteEarningTypesToolStripMenuItem"
        Me.DeleteEarningTypesToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DeleteEarningTypesToolStripMenuItem.Text = "Delete Earnings Types ..."
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.RevisionHistoryToolStripMenuItem, Me.AboutPayBreezeIIToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents..."
        '
        'RevisionHistoryToolStripMenuItem
        '
        Me.RevisionHistoryToolStripMenuItem.Name = "RevisionHistoryToolStripMenuItem"
        Me.RevisionHistoryToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RevisionHistoryToolStripMenuItem.Text = "Revision History ..."
        '
        'AboutPayBreezeIIToolStripMenuItem
        '
        Me.AboutPayBreezeIIToolStripMenuItem.Name = "AboutPayBreezeIIToolStripMenuItem"
        Me.AboutPayBreezeIIToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AboutPayBreezeIIToolStripMenuItem.Text = "About PayBreezeII"
        '
        'MainToolStrip
        '
        Me.MainToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcToolStripTextBox, Me.CalcToolStripLabel, Me.ToolStripSeparator1, Me.PrintToolStripSplitButton, Me.ToolStripSeparator3, Me.ResetToolStripButton, Me.ToolStripSeparator4, Me.PasteToolStripButton, Me.toolStripSeparator5, Me.EmployeeToolStripButton, Me.ToolStripSeparator6, Me.MemAddToolStripButton, Me.ToolStripSeparator10, Me.MemDisplayToolStripButton, Me.ToolStripSeparator7, Me.LockToolStripButton, Me.ToolStripSeparator11, Me.RetirementToolStripButton, Me.ToolStripSeparator13, Me.W4ToolStripButton, Me.ToolStripSeparator14, Me.SkipToolStripButton, Me.SkipToolStripSeparator})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(784, 27)
        Me.MainToolStrip.TabIndex = 1
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'CalcToolStripTextBox
        '
        Me.CalcToolStripTextBox.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CalcToolStripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalcToolStripTextBox.Name = "CalcToolStripTextBox"
        Me.CalcToolStripTextBox.Size = New System.Drawing.Size(200, 27)
        Me.CalcToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(200, 0)
        Me.CalcToolStripTextBox.ToolTipText = "Calc Text Box:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Simple calculator used for 'on screen'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "calculations. e.g 3*4= results in 12." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See help for more advanced uses."
        '
        'CalcToolStripLabel
        '
        Me.CalcToolStripLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CalcToolStripLabel.Name = "CalcToolStripLabel"
        Me.CalcToolStripLabel.Size = New System.Drawing.Size(33, 24)
        Me.CalcToolStripLabel.Text = "Calc:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'PrintToolStripSplitButton
        '
        Me.PrintToolStripSplitButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EarningsStatementToolStripMenuItem, Me.PrintFormToolStripMenuItem})
        Me.PrintToolStripSplitButton.Image = CType(resources.GetObject("PrintToolStripSplitButton.Image"), System.Drawing.Image)
        Me.PrintToolStripSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripSplitButton.Name = "PrintToolStripSplitButton"
        Me.PrintToolStripSplitButton.Size = New System.Drawing.Size(36, 24)
        Me.PrintToolStripSplitButton.Text = "ToolStripSplitButton1"
        Me.PrintToolStripSplitButton.ToolTipText = "Click to print an Earnings Statment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or use arrow to drop down for other" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "print options"
        '
        'EarningsStatementToolStripMenuItem
        '
        Me.EarningsStatementToolStripMenuItem.Name = "EarningsStatementToolStripMenuItem"
        Me.EarningsStatementToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.EarningsStatementToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.EarningsStatementToolStripMenuItem.Text = "Earnings Statement"
        '
        'PrintFormToolStripMenuItem
        '
        Me.PrintFormToolStripMenuItem.Name = "PrintFormToolStripMenuItem"
        Me.PrintFormToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.PrintFormToolStripMenuItem.Text = "Form"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'ResetToolStripButton
        '
        Me.ResetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResetToolStripButton.Image = CType(resources.GetObject("ResetToolStripButton.Image"), System.Drawing.Image)
        Me.ResetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetToolStripButton.Name = "ResetToolStripButton"
        Me.ResetToolStripButton.Size = New System.Drawing.Size(24, 24)
        Me.ResetToolStripButton.Text = "&Reset"
        Me.ResetToolStripButton.ToolTipText = "Reset Form:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used to start a new calculation.  Form is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'cleared' in accordance with the rules set " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in 'Settings|Reset Behavior'."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(24, 24)
        Me.PasteToolStripButton.Text = "&Paste"
        Me.PasteToolStripButton.ToolTipText = "Paste Tool:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used to evaluate the expression in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Calc' text box and paste the result into" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the current text box."
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'EmployeeToolStripButton
        '
        Me.EmployeeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EmployeeToolStripButton.Image = CType(resources.GetObject("EmployeeToolStripButton.Image"), System.Drawing.Image)
        Me.EmployeeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EmployeeToolStripButton.Name = "EmployeeToolStripButton"
        Me.EmployeeToolStripButton.Size = New System.Drawing.Size(24, 24)
        Me.EmployeeToolStripButton.ToolTipText = "Employee Information:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use to add information about the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "employee to a earnings statement."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'MemAddToolStripButton
        '
        Me.MemAddToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MemAddToolStripButton.Image = CType(resources.GetObject("MemAddToolStripButton.Image"), System.Drawing.Image)
        Me.MemAddToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MemAddToolStripButton.Name = "MemAddToolStripButton"
        Me.MemAddToolStripButton.Size = New System.Drawing.Size(64, 24)
        Me.MemAddToolStripButton.Text = "Mem Add"
        Me.MemAddToolStripButton.ToolTipText = "Memory Add:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use for Correction Checks, Aggregate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Marginal Rate Calculations and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retroactive Pay Changes.  See appropiate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'How to...' topic in Help." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 27)
        '
        'MemDisplayToolStripButton
        '
        Me.MemDisplayToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MemDisplayToolStripButton.Image = CType(resources.GetObject("MemDisplayToolStripButton.Image"), System.Drawing.Image)
        Me.MemDisplayToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MemDisplayToolStripButton.Name = "MemDisplayToolStripButton"
        Me.MemDisplayToolStripButton.Size = New System.Drawing.Size(62, 24)
        Me.MemDisplayToolStripButton.Text = "Mem Dsp"
        Me.MemDisplayToolStripButton.ToolTipText = "Memory Display:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used to view the accumulated (Mem Add) results."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'LockToolStripButton
        '
        Me.LockToolStripButton.Enabled = False
        Me.LockToolStripButton.Image = CType(resources.GetObject("LockToolStripButton.Image"), System.Drawing.Image)
        Me.LockToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LockToolStripButton.Name = "LockToolStripButton"
        Me.LockToolStripButton.Size = New System.Drawing.Size(24, 24)
        Me.LockToolStripButton.ToolTipText = "Lock/Unlock Tool:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used to 'Lock' (Freeze) or 'Unlock'(UnFreeze)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a result.  You can also 'right click' the result to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "accomplish the same thing. "
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 27)
        '
        'RetirementToolStripButton
        '
        Me.RetirementToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RetirementToolStripButton.Image = CType(resources.GetObject("RetirementToolStripButton.Image"), System.Drawing.Image)
        Me.RetirementToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RetirementToolStripButton.Name = "RetirementToolStripButton"
        Me.RetirementToolStripButton.Size = New System.Drawing.Size(43, 24)
        Me.RetirementToolStripButton.Text = "&401(k)"
        Me.RetirementToolStripButton.ToolTipText = "401(k):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Start the 401(k) analysis tool."
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 27)
        '
        'W4ToolStripButton
        '
        Me.W4ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.W4ToolStripButton.Image = CType(resources.GetObject("W4ToolStripButton.Image"), System.Drawing.Image)
        Me.W4ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.W4ToolStripButton.Name = "W4ToolStripButton"
        Me.W4ToolStripButton.Size = New System.Drawing.Size(33, 24)
        Me.W4ToolStripButton.Text = "&W-4"
        Me.W4ToolStripButton.ToolTipText = "W-4:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Start the W-4 Tool."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 27)
        '
        'SkipToolStripButton
        '
        Me.SkipToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SkipToolStripButton.Image = CType(resources.GetObject("SkipToolStripButton.Image"), System.Drawing.Image)
        Me.SkipToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SkipToolStripButton.Name = "SkipToolStripButton"
        Me.SkipToolStripButton.Size = New System.Drawing.Size(33, 24)
        Me.SkipToolStripButton.Text = "Skip"
        Me.SkipToolStripButton.Visible = False
        '
        'SkipToolStripSeparator
        '
        Me.SkipToolStripSeparator.Name = "SkipToolStripSeparator"
        Me.SkipToolStripSeparator.Size = New System.Drawing.Size(6, 27)
        Me.SkipToolStripSeparator.Visible = False
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.AutoSize = True
        Me.MainTableLayoutPanel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.MainTableLayoutPanel.ColumnCount = 2
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.MainTableLayoutPanel.Controls.Add(Me.ResultsPanel, 1, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.InputAreaPanel, 0, 0)
        Me.MainTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTableLayoutPanel.Location = New System.Drawing.Point(0, 51)
        Me.MainTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        Me.MainTableLayoutPanel.RowCount = 1
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.Size = New System.Drawing.Size(784, 510)
        Me.MainTableLayoutPanel.TabIndex = 0
        '
        'ResultsPanel
        '
        Me.ResultsPanel.AutoSize = True
        Me.ResultsPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ResultsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResultsPanel.Controls.Add(Me.StAEICPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.StWHPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.ImputedPbROResults)
        Me.ResultsPanel.Controls.Add(Me.MedicareSurTaxPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.MedicarePbRWResults)
        Me.ResultsPanel.Controls.Add(Me.SSPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.FedAEICPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.FedWHPbRWResults)
        Me.ResultsPanel.Controls.Add(Me.PreTxMedicalPbROResults)
        Me.ResultsPanel.Controls.Add(Me.PreTxRetirePbROResults)
        Me.ResultsPanel.Controls.Add(Me.TotEarnPbROResults)
        Me.ResultsPanel.Controls.Add(Me.TotDedPbROResults)
        Me.ResultsPanel.Controls.Add(Me.NetPayPbRWResults)
        Me.ResultsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsPanel.Location = New System.Drawing.Point(662, 3)
        Me.ResultsPanel.Name = "ResultsPanel"
        Me.ResultsPanel.Size = New System.Drawing.Size(119, 504)
        Me.ResultsPanel.TabIndex = 1
        '
        'StAEICPbRWResults
        '
        Me.StAEICPbRWResults.AutoSize = True
        Me.StAEICPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.StAEICPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.StAEICPbRWResults.Location = New System.Drawing.Point(0, 288)
        Me.StAEICPbRWResults.LowLevelTax = Nothing
        Me.StAEICPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.StAEICPbRWResults.Name = "StAEICPbRWResults"
        Me.StAEICPbRWResults.ResultName = "State AEIC"
        Me.StAEICPbRWResults.ResultValue = 0
        Me.StAEICPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.StAEICPbRWResults.TabIndex = 9
        Me.StAEICPbRWResults.Visible = False
        '
        'StWHPbRWResults
        '
        Me.StWHPbRWResults.AutoSize = True
        Me.StWHPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.StWHPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.StWHPbRWResults.Location = New System.Drawing.Point(0, 256)
        Me.StWHPbRWResults.LowLevelTax = Nothing
        Me.StWHPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.StWHPbRWResults.Name = "StWHPbRWResults"
        Me.StWHPbRWResults.ResultName = "State Withholding"
        Me.StWHPbRWResults.ResultValue = 0
        Me.StWHPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.StWHPbRWResults.TabIndex = 8
        Me.PayBreezeToolTip.SetToolTip(Me.StWHPbRWResults, "st wh")
        '
        'ImputedPbROResults
        '
        Me.ImputedPbROResults.AutoSize = True
        Me.ImputedPbROResults.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ImputedPbROResults.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ImputedPbROResults.JumpToControl = Nothing
        Me.ImputedPbROResults.Location = New System.Drawing.Point(0, 406)
        Me.ImputedPbROResults.Margin = New System.Windows.Forms.Padding(1)
        Me.ImputedPbROResults.Name = "ImputedPbROResults"
        Me.ImputedPbROResults.ResultName = "Imputed Earnings"
        Me.ImputedPbROResults.ResultValue = 0
        Me.ImputedPbROResults.Size = New System.Drawing.Size(117, 32)
        Me.ImputedPbROResults.TabIndex = 13
        Me.ImputedPbROResults.TabStop = False
        '
        'MedicareSurTaxPbRWResults
        '
        Me.MedicareSurTaxPbRWResults.AutoSize = True
        Me.MedicareSurTaxPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.MedicareSurTaxPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.MedicareSurTaxPbRWResults.Location = New System.Drawing.Point(0, 224)
        Me.MedicareSurTaxPbRWResults.LowLevelTax = Nothing
        Me.MedicareSurTaxPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.MedicareSurTaxPbRWResults.Name = "MedicareSurTaxPbRWResults"
        Me.MedicareSurTaxPbRWResults.ResultName = "Medicare SurTax"
        Me.MedicareSurTaxPbRWResults.ResultValue = 0
        Me.MedicareSurTaxPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.MedicareSurTaxPbRWResults.TabIndex = 7
        Me.MedicareSurTaxPbRWResults.Visible = False
        '
        'MedicarePbRWResults
        '
        Me.MedicarePbRWResults.AutoSize = True
        Me.MedicarePbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.MedicarePbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.MedicarePbRWResults.Location = New System.Drawing.Point(0, 192)
        Me.MedicarePbRWResults.LowLevelTax = Nothing
        Me.MedicarePbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.MedicarePbRWResults.Name = "MedicarePbRWResults"
        Me.MedicarePbRWResults.ResultName = "Medicare"
        Me.MedicarePbRWResults.ResultValue = 0
        Me.MedicarePbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.MedicarePbRWResults.TabIndex = 6
        '
        'SSPbRWResults
        '
        Me.SSPbRWResults.AutoSize = True
        Me.SSPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.SSPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSPbRWResults.Location = New System.Drawing.Point(0, 160)
        Me.SSPbRWResults.LowLevelTax = Nothing
        Me.SSPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.SSPbRWResults.Name = "SSPbRWResults"
        Me.SSPbRWResults.ResultName = "Social Security"
        Me.SSPbRWResults.ResultValue = 0
        Me.SSPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.SSPbRWResults.TabIndex = 5
        '
        'FedAEICPbRWResults
        '
        Me.FedAEICPbRWResults.AutoSize = True
        Me.FedAEICPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.FedAEICPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedAEICPbRWResults.Location = New System.Drawing.Point(0, 128)
        Me.FedAEICPbRWResults.LowLevelTax = Nothing
        Me.FedAEICPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.FedAEICPbRWResults.Name = "FedAEICPbRWResults"
        Me.FedAEICPbRWResults.ResultName = "Federal AEIC"
        Me.FedAEICPbRWResults.ResultValue = 0
        Me.FedAEICPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.FedAEICPbRWResults.TabIndex = 4
        Me.FedAEICPbRWResults.Visible = False
        '
        'FedWHPbRWResults
        '
        Me.FedWHPbRWResults.AutoSize = True
        Me.FedWHPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.FedWHPbRWResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedWHPbRWResults.Location = New System.Drawing.Point(0, 96)
        Me.FedWHPbRWResults.LowLevelTax = Nothing
        Me.FedWHPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.FedWHPbRWResults.Name = "FedWHPbRWResults"
        Me.FedWHPbRWResults.ResultName = "Federal W/H"
        Me.FedWHPbRWResults.ResultValue = 0
        Me.FedWHPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.FedWHPbRWResults.TabIndex = 3
        '
        'PreTxMedicalPbROResults
        '
        Me.PreTxMedicalPbROResults.AutoSize = True
        Me.PreTxMedicalPbROResults.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.PreTxMedicalPbROResults.BackColor = System.Drawing.SystemColors.Control
        Me.PreTxMedicalPbROResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreTxMedicalPbROResults.JumpToControl = Nothing
        Me.PreTxMedicalPbROResults.Location = New System.Drawing.Point(0, 64)
        Me.PreTxMedicalPbROResults.Margin = New System.Windows.Forms.Padding(1)
        Me.PreTxMedicalPbROResults.Name = "PreTxMedicalPbROResults"
        Me.PreTxMedicalPbROResults.ResultName = "PreTaxMedical"
        Me.PreTxMedicalPbROResults.ResultValue = 0
        Me.PreTxMedicalPbROResults.Size = New System.Drawing.Size(117, 32)
        Me.PreTxMedicalPbROResults.TabIndex = 2
        Me.PreTxMedicalPbROResults.TabStop = False
        '
        'PreTxRetirePbROResults
        '
        Me.PreTxRetirePbROResults.AutoSize = True
        Me.PreTxRetirePbROResults.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.PreTxRetirePbROResults.BackColor = System.Drawing.SystemColors.Control
        Me.PreTxRetirePbROResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreTxRetirePbROResults.JumpToControl = Nothing
        Me.PreTxRetirePbROResults.Location = New System.Drawing.Point(0, 32)
        Me.PreTxRetirePbROResults.Margin = New System.Windows.Forms.Padding(1)
        Me.PreTxRetirePbROResults.Name = "PreTxRetirePbROResults"
        Me.PreTxRetirePbROResults.ResultName = "PreTaxRetirement"
        Me.PreTxRetirePbROResults.ResultValue = 0
        Me.PreTxRetirePbROResults.Size = New System.Drawing.Size(117, 32)
        Me.PreTxRetirePbROResults.TabIndex = 1
        Me.PreTxRetirePbROResults.TabStop = False
        '
        'TotEarnPbROResults
        '
        Me.TotEarnPbROResults.AutoSize = True
        Me.TotEarnPbROResults.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.TotEarnPbROResults.BackColor = System.Drawing.SystemColors.Control
        Me.TotEarnPbROResults.Dock = System.Windows.Forms.DockStyle.Top
        Me.TotEarnPbROResults.JumpToControl = Nothing
        Me.TotEarnPbROResults.Location = New System.Drawing.Point(0, 0)
        Me.TotEarnPbROResults.Margin = New System.Windows.Forms.Padding(1)
        Me.TotEarnPbROResults.Name = "TotEarnPbROResults"
        Me.TotEarnPbROResults.ResultName = "Total Earnings"
        Me.TotEarnPbROResults.ResultValue = 0
        Me.TotEarnPbROResults.Size = New System.Drawing.Size(117, 32)
        Me.TotEarnPbROResults.TabIndex = 0
        Me.TotEarnPbROResults.TabStop = False
        '
        'TotDedPbROResults
        '
        Me.TotDedPbROResults.AutoSize = True
        Me.TotDedPbROResults.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.TotDedPbROResults.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TotDedPbROResults.JumpToControl = Nothing
        Me.TotDedPbROResults.Location = New System.Drawing.Point(0, 438)
        Me.TotDedPbROResults.Margin = New System.Windows.Forms.Padding(1)
        Me.TotDedPbROResults.Name = "TotDedPbROResults"
        Me.TotDedPbROResults.ResultName = "Other Deductions"
        Me.TotDedPbROResults.ResultValue = 0
        Me.TotDedPbROResults.Size = New System.Drawing.Size(117, 32)
        Me.TotDedPbROResults.TabIndex = 14
        Me.TotDedPbROResults.TabStop = False
        '
        'NetPayPbRWResults
        '
        Me.NetPayPbRWResults.AutoSize = True
        Me.NetPayPbRWResults.BackColor = System.Drawing.SystemColors.Control
        Me.NetPayPbRWResults.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NetPayPbRWResults.Location = New System.Drawing.Point(0, 470)
        Me.NetPayPbRWResults.LowLevelTax = Nothing
        Me.NetPayPbRWResults.Margin = New System.Windows.Forms.Padding(1)
        Me.NetPayPbRWResults.Name = "NetPayPbRWResults"
        Me.NetPayPbRWResults.ResultName = "&NetPay"
        Me.NetPayPbRWResults.ResultValue = 0
        Me.NetPayPbRWResults.Size = New System.Drawing.Size(117, 32)
        Me.NetPayPbRWResults.TabIndex = 15
        '
        'InputAreaPanel
        '
        Me.InputAreaPanel.BackColor = System.Drawing.SystemColors.Control
        Me.InputAreaPanel.Controls.Add(Me.EarnDedSplitContainer)
        Me.InputAreaPanel.Controls.Add(Me.PreTaxPlansGroupBox)
        Me.InputAreaPanel.Controls.Add(Me.FedStSetupPanel)
        Me.InputAreaPanel.Controls.Add(Me.pbStatusStrip)
        Me.InputAreaPanel.Controls.Add(Me.SetupTableLayoutPanel)
        Me.InputAreaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputAreaPanel.Location = New System.Drawing.Point(0, 0)
        Me.InputAreaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.InputAreaPanel.Name = "InputAreaPanel"
        Me.InputAreaPanel.Size = New System.Drawing.Size(659, 510)
        Me.InputAreaPanel.TabIndex = 0
        '
        'EarnDedSplitContainer
        '
        Me.EarnDedSplitContainer.BackColor = System.Drawing.SystemColors.Control
        Me.EarnDedSplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EarnDedSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarnDedSplitContainer.Location = New System.Drawing.Point(0, 162)
        Me.EarnDedSplitContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.EarnDedSplitContainer.Name = "EarnDedSplitContainer"
        Me.EarnDedSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EarnDedSplitContainer.Panel1
        '
        Me.EarnDedSplitContainer.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.EarnDedSplitContainer.Panel1.Controls.Add(Me.EarningsGroupBox)
        '
        'EarnDedSplitContainer.Panel2
        '
        Me.EarnDedSplitContainer.Panel2.Controls.Add(Me.DedGroupBox)
        Me.EarnDedSplitContainer.Size = New System.Drawing.Size(659, 326)
        Me.EarnDedSplitContainer.SplitterDistance = 103
        Me.EarnDedSplitContainer.SplitterWidth = 8
        Me.EarnDedSplitContainer.TabIndex = 3
        '
        'EarningsGroupBox
        '
        Me.EarningsGroupBox.AutoSize = True
        Me.EarningsGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.EarningsGroupBox.Controls.Add(Me.EarningsPanel)
        Me.EarningsGroupBox.Controls.Add(Me.AlteviaEarnlineDesc1)
        Me.EarningsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarningsGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EarningsGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.EarningsGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.EarningsGroupBox.Name = "EarningsGroupBox"
        Me.EarningsGroupBox.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.EarningsGroupBox.Size = New System.Drawing.Size(657, 101)
        Me.EarningsGroupBox.TabIndex = 0
        Me.EarningsGroupBox.TabStop = False
        Me.EarningsGroupBox.Text = "&Earnings"
        '
        'EarningsPanel
        '
        Me.EarningsPanel.AutoScroll = True
        Me.EarningsPanel.AutoSize = True
        Me.EarningsPanel.BackColor = System.Drawing.SystemColors.Control
        Me.EarningsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EarningsPanel.Location = New System.Drawing.Point(1, 30)
        Me.EarningsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.EarningsPanel.Name = "EarningsPanel"
        Me.EarningsPanel.Size = New System.Drawing.Size(655, 70)
        Me.EarningsPanel.TabIndex = 1
        '
        'AlteviaEarnlineDesc1
        '
        Me.AlteviaEarnlineDesc1.Accounting = True
        Me.AlteviaEarnlineDesc1.AutoSize = True
        Me.AlteviaEarnlineDesc1.BackColor = System.Drawing.SystemColors.Control
        Me.AlteviaEarnlineDesc1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AlteviaEarnlineDesc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlteviaEarnlineDesc1.Location = New System.Drawing.Point(1, 17)
        Me.AlteviaEarnlineDesc1.Margin = New System.Windows.Forms.Padding(0)
        Me.AlteviaEarnlineDesc1.Name = "AlteviaEarnlineDesc1"
        Me.AlteviaEarnlineDesc1.Size = New System.Drawing.Size(655, 13)
        Me.AlteviaEarnlineDesc1.TabIndex = 0
        Me.AlteviaEarnlineDesc1.TabStop = False
        Me.PayBreezeToolTip.SetToolTip(Me.AlteviaEarnlineDesc1, "Earnings Line Options:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use to set certain flags for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "how a given earnings line" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is to be treated." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'DedGroupBox
        '
        Me.DedGroupBox.AutoSize = True
        Me.DedGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.DedGroupBox.Controls.Add(Me.FlatDedGroupBox)
        Me.DedGroupBox.Controls.Add(Me.CalcDedGroupBox)
        Me.DedGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DedGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DedGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.DedGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.DedGroupBox.Name = "DedGroupBox"
        Me.DedGroupBox.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.DedGroupBox.Size = New System.Drawing.Size(657, 213)
        Me.DedGroupBox.TabIndex = 1
        Me.DedGroupBox.TabStop = False
        Me.DedGroupBox.Text = "Other &After Tax Deductions"
        '
        'FlatDedGroupBox
        '
        Me.FlatDedGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.FlatDedGroupBox.Controls.Add(Me.DedPanel)
        Me.FlatDedGroupBox.Controls.Add(Me.DedDescPanel)
        Me.FlatDedGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatDedGroupBox.Location = New System.Drawing.Point(0, 29)
        Me.FlatDedGroupBox.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.FlatDedGroupBox.Name = "FlatDedGroupBox"
        Me.FlatDedGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.FlatDedGroupBox.Size = New System.Drawing.Size(657, 184)
        Me.FlatDedGroupBox.TabIndex = 0
        Me.FlatDedGroupBox.TabStop = False
        Me.FlatDedGroupBox.Text = "Regular"
        '
        'DedPanel
        '
        Me.DedPanel.AutoScroll = True
        Me.DedPanel.AutoSize = True
        Me.DedPanel.BackColor = System.Drawing.SystemColors.Control
        Me.DedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DedPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DedPanel.Location = New System.Drawing.Point(0, 30)
        Me.DedPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DedPanel.Name = "DedPanel"
        Me.DedPanel.Size = New System.Drawing.Size(657, 154)
        Me.DedPanel.TabIndex = 1
        '
        'DedDescPanel
        '
        Me.DedDescPanel.AutoSize = True
        Me.DedDescPanel.Controls.Add(Me.AlteviaDedRowDesc1)
        Me.DedDescPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DedDescPanel.Location = New System.Drawing.Point(0, 14)
        Me.DedDescPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DedDescPanel.Name = "DedDescPanel"
        Me.DedDescPanel.Size = New System.Drawing.Size(657, 16)
        Me.DedDescPanel.TabIndex = 2
        '
        'AlteviaDedRowDesc1
        '
        Me.AlteviaDedRowDesc1.Accounting = True
        Me.AlteviaDedRowDesc1.BackColor = System.Drawing.SystemColors.Control
        Me.AlteviaDedRowDesc1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AlteviaDedRowDesc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlteviaDedRowDesc1.Location = New System.Drawing.Point(0, 0)
        Me.AlteviaDedRowDesc1.Margin = New System.Windows.Forms.Padding(0)
        Me.AlteviaDedRowDesc1.Name = "AlteviaDedRowDesc1"
        Me.AlteviaDedRowDesc1.Size = New System.Drawing.Size(657, 16)
        Me.AlteviaDedRowDesc1.TabIndex = 3
        Me.AlteviaDedRowDesc1.TabStop = False
        '
        'CalcDedGroupBox
        '
        Me.CalcDedGroupBox.AutoSize = True
        Me.CalcDedGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.CalcDedGroupBox.Controls.Add(Me.CalcDedPanel)
        Me.CalcDedGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.CalcDedGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcDedGroupBox.Location = New System.Drawing.Point(0, 15)
        Me.CalcDedGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CalcDedGroupBox.Name = "CalcDedGroupBox"
        Me.CalcDedGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.CalcDedGroupBox.Size = New System.Drawing.Size(657, 14)
        Me.CalcDedGroupBox.TabIndex = 1
        Me.CalcDedGroupBox.TabStop = False
        Me.CalcDedGroupBox.Text = "&Calculated"
        Me.CalcDedGroupBox.Visible = False
        '
        'CalcDedPanel
        '
        Me.CalcDedPanel.AutoScroll = True
        Me.CalcDedPanel.AutoSize = True
        Me.CalcDedPanel.BackColor = System.Drawing.SystemColors.Control
        Me.CalcDedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalcDedPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcDedPanel.Location = New System.Drawing.Point(0, 14)
        Me.CalcDedPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.CalcDedPanel.Name = "CalcDedPanel"
        Me.CalcDedPanel.Size = New System.Drawing.Size(657, 0)
        Me.CalcDedPanel.TabIndex = 2
        '
        'PreTaxPlansGroupBox
        '
        Me.PreTaxPlansGroupBox.AutoSize = True
        Me.PreTaxPlansGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.PreTaxPlansGroupBox.Controls.Add(Me.PreTaxPanel)
        Me.PreTaxPlansGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreTaxPlansGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreTaxPlansGroupBox.Location = New System.Drawing.Point(0, 148)
        Me.PreTaxPlansGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.PreTaxPlansGroupBox.Name = "PreTaxPlansGroupBox"
        Me.PreTaxPlansGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.PreTaxPlansGroupBox.Size = New System.Drawing.Size(659, 14)
        Me.PreTaxPlansGroupBox.TabIndex = 2
        Me.PreTaxPlansGroupBox.TabStop = False
        Me.PreTaxPlansGroupBox.Text = "&Pre-Tax Plans"
        '
        'PreTaxPanel
        '
        Me.PreTaxPanel.AutoSize = True
        Me.PreTaxPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreTaxPanel.Location = New System.Drawing.Point(0, 14)
        Me.PreTaxPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.PreTaxPanel.Name = "PreTaxPanel"
        Me.PreTaxPanel.Size = New System.Drawing.Size(659, 0)
        Me.PreTaxPanel.TabIndex = 0
        '
        'FedStSetupPanel
        '
        Me.FedStSetupPanel.AutoSize = True
        Me.FedStSetupPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FedStSetupPanel.Controls.Add(Me.StatusTableLayoutPanel)
        Me.FedStSetupPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FedStSetupPanel.Location = New System.Drawing.Point(0, 26)
        Me.FedStSetupPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.FedStSetupPanel.Name = "FedStSetupPanel"
        Me.FedStSetupPanel.Size = New System.Drawing.Size(659, 122)
        Me.FedStSetupPanel.TabIndex = 1
        '
        'StatusTableLayoutPanel
        '
        Me.StatusTableLayoutPanel.BackColor = System.Drawing.SystemColors.Control
        Me.StatusTableLayoutPanel.ColumnCount = 2
        Me.StatusTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.StatusTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.StatusTableLayoutPanel.Controls.Add(Me.FedGroupBox, 0, 0)
        Me.StatusTableLayoutPanel.Controls.Add(Me.StateGroupBox, 1, 0)
        Me.StatusTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.StatusTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusTableLayoutPanel.Name = "StatusTableLayoutPanel"
        Me.StatusTableLayoutPanel.RowCount = 1
        Me.StatusTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.StatusTableLayoutPanel.Size = New System.Drawing.Size(659, 122)
        Me.StatusTableLayoutPanel.TabIndex = 1
        '
        'FedGroupBox
        '
        Me.FedGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.FedGroupBox.ContextMenuStrip = Me.FedContextMenuStrip
        Me.FedGroupBox.Controls.Add(Me.FedFlowLayoutPanel)
        Me.FedGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FedGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FedGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.FedGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.FedGroupBox.Name = "FedGroupBox"
        Me.FedGroupBox.Padding = New System.Windows.Forms.Padding(1)
        Me.FedGroupBox.Size = New System.Drawing.Size(263, 122)
        Me.FedGroupBox.TabIndex = 2
        Me.FedGroupBox.TabStop = False
        Me.FedGroupBox.Text = "Federal Information"
        '
        'FedContextMenuStrip
        '
        Me.FedContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FederalTaxTablesToolStripMenuItem})
        Me.FedContextMenuStrip.Name = "TaxTableContextMenuStrip"
        Me.FedContextMenuStrip.Size = New System.Drawing.Size(209, 26)
        '
        'FederalTaxTablesToolStripMenuItem
        '
        Me.FederalTaxTablesToolStripMenuItem.Name = "FederalTaxTablesToolStripMenuItem"
        Me.FederalTaxTablesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.FederalTaxTablesToolStripMenuItem.Text = "Display Federal Tax Tables"
        '
        'FedFlowLayoutPanel
        '
        Me.FedFlowLayoutPanel.AutoSize = True
        Me.FedFlowLayoutPanel.BackColor = System.Drawing.SystemColors.Control
        Me.FedFlowLayoutPanel.ContextMenuStrip = Me.FedContextMenuStrip
        Me.FedFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FedFlowLayoutPanel.Location = New System.Drawing.Point(1, 15)
        Me.FedFlowLayoutPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.FedFlowLayoutPanel.Name = "FedFlowLayoutPanel"
        Me.FedFlowLayoutPanel.Size = New System.Drawing.Size(261, 106)
        Me.FedFlowLayoutPanel.TabIndex = 0
        Me.PayBreezeToolTip.SetToolTip(Me.FedFlowLayoutPanel, "Right Click for more options.")
        '
        'StateGroupBox
        '
        Me.StateGroupBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StateGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.StateGroupBox.ContextMenuStrip = Me.StateContextMenuStrip
        Me.StateGroupBox.Controls.Add(Me.StateFlowLayoutPanel)
        Me.StateGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StateGroupBox.Location = New System.Drawing.Point(263, 0)
        Me.StateGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.StateGroupBox.Name = "StateGroupBox"
        Me.StateGroupBox.Padding = New System.Windows.Forms.Padding(1)
        Me.StateGroupBox.Size = New System.Drawing.Size(396, 122)
        Me.StateGroupBox.TabIndex = 1
        Me.StateGroupBox.TabStop = False
        Me.StateGroupBox.Text = "State Information"
        '
        'StateContextMenuStrip
        '
        Me.StateContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StateTaxTablesToolStripMenuItem})
        Me.StateContextMenuStrip.Name = "StateContextMenuStrip"
        Me.StateContextMenuStrip.Size = New System.Drawing.Size(197, 26)
        '
        'StateTaxTablesToolStripMenuItem
        '
        Me.StateTaxTablesToolStripMenuItem.Name = "StateTaxTablesToolStripMenuItem"
        Me.StateTaxTablesToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.StateTaxTablesToolStripMenuItem.Text = "Display State Tax Tables"
        '
        'StateFlowLayoutPanel
        '
        Me.StateFlowLayoutPanel.AutoSize = True
        Me.StateFlowLayoutPanel.BackColor = System.Drawing.SystemColors.Control
        Me.StateFlowLayoutPanel.ContextMenuStrip = Me.StateContextMenuStrip
        Me.StateFlowLayoutPanel.Controls.Add(Me.NoStateWHLabel)
        Me.StateFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateFlowLayoutPanel.Location = New System.Drawing.Point(1, 15)
        Me.StateFlowLayoutPanel.Margin = New System.Windows.Forms.Padding(2)
        Me.StateFlowLayoutPanel.Name = "StateFlowLayoutPanel"
        Me.StateFlowLayoutPanel.Size = New System.Drawing.Size(394, 106)
        Me.StateFlowLayoutPanel.TabIndex = 0
        Me.PayBreezeToolTip.SetToolTip(Me.StateFlowLayoutPanel, "Right Click for more options.")
        '
        'NoStateWHLabel
        '
        Me.NoStateWHLabel.AutoSize = True
        Me.NoStateWHLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateFlowLayoutPanel.SetFlowBreak(Me.NoStateWHLabel, True)
        Me.NoStateWHLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoStateWHLabel.Location = New System.Drawing.Point(3, 30)
        Me.NoStateWHLabel.Margin = New System.Windows.Forms.Padding(3, 30, 3, 0)
        Me.NoStateWHLabel.Name = "NoStateWHLabel"
        Me.NoStateWHLabel.Size = New System.Drawing.Size(216, 20)
        Me.NoStateWHLabel.TabIndex = 21
        Me.NoStateWHLabel.Text = "       No State Withholding Tax"
        Me.NoStateWHLabel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'pbStatusStrip
        '
        Me.pbStatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.pbStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TxGuideToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.W4ToolStripStatusLabel, Me.PromptToolStripStatusLabel, Me.LinkToolStripStatusLabel, Me.ToolStripStatusLabel2, Me.LowIncomeToolStripStatusLabel})
        Me.pbStatusStrip.Location = New System.Drawing.Point(0, 488)
        Me.pbStatusStrip.Name = "pbStatusStrip"
        Me.pbStatusStrip.Size = New System.Drawing.Size(659, 22)
        Me.pbStatusStrip.TabIndex = 4
        Me.pbStatusStrip.Text = "StatusStrip1"
        '
        'TxGuideToolStripStatusLabel
        '
        Me.TxGuideToolStripStatusLabel.IsLink = True
        Me.TxGuideToolStripStatusLabel.Name = "TxGuideToolStripStatusLabel"
        Me.TxGuideToolStripStatusLabel.Size = New System.Drawing.Size(49, 17)
        Me.TxGuideToolStripStatusLabel.Text = "TxGuide"
        Me.TxGuideToolStripStatusLabel.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = ":"
        '
        'W4ToolStripStatusLabel
        '
        Me.W4ToolStripStatusLabel.IsLink = True
        Me.W4ToolStripStatusLabel.Name = "W4ToolStripStatusLabel"
        Me.W4ToolStripStatusLabel.Size = New System.Drawing.Size(29, 17)
        Me.W4ToolStripStatusLabel.Text = "W-4"
        Me.W4ToolStripStatusLabel.Visible = False
        '
        'PromptToolStripStatusLabel
        '
        Me.PromptToolStripStatusLabel.Name = "PromptToolStripStatusLabel"
        Me.PromptToolStripStatusLabel.Size = New System.Drawing.Size(50, 17)
        Me.PromptToolStripStatusLabel.Text = "Prompt:"
        Me.PromptToolStripStatusLabel.Visible = False
        '
        'LinkToolStripStatusLabel
        '
        Me.LinkToolStripStatusLabel.IsLink = True
        Me.LinkToolStripStatusLabel.Name = "LinkToolStripStatusLabel"
        Me.LinkToolStripStatusLabel.Size = New System.Drawing.Size(29, 17)
        Me.LinkToolStripStatusLabel.Text = "Link"
        Me.LinkToolStripStatusLabel.Visible = False
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = ":"
        '
        'LowIncomeToolStripStatusLabel
        '
        Me.LowIncomeToolStripStatusLabel.Name = "LowIncomeToolStripStatusLabel"
        Me.LowIncomeToolStripStatusLabel.Size = New System.Drawing.Size(69, 17)
        Me.LowIncomeToolStripStatusLabel.Text = "LowIncome"
        Me.LowIncomeToolStripStatusLabel.Visible = False
        '
        'SetupTableLayoutPanel
        '
        Me.SetupTableLayoutPanel.ColumnCount = 4
        Me.SetupTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.0!))
        Me.SetupTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.0!))
        Me.SetupTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.0!))
        Me.SetupTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.SetupTableLayoutPanel.Controls.Add(Me.StPanel, 1, 0)
        Me.SetupTableLayoutPanel.Controls.Add(Me.YTDPanel, 3, 0)
        Me.SetupTableLayoutPanel.Controls.Add(Me.PeriodPanel, 2, 0)
        Me.SetupTableLayoutPanel.Controls.Add(Me.CatalogButton, 0, 0)
        Me.SetupTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SetupTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.SetupTableLayoutPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.SetupTableLayoutPanel.Name = "SetupTableLayoutPanel"
        Me.SetupTableLayoutPanel.RowCount = 1
        Me.SetupTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SetupTableLayoutPanel.Size = New System.Drawing.Size(659, 26)
        Me.SetupTableLayoutPanel.TabIndex = 0
        '
        'StPanel
        '
        Me.StPanel.AutoSize = True
        Me.StPanel.BackColor = System.Drawing.SystemColors.Control
        Me.StPanel.Controls.Add(Me.StateComboBox)
        Me.StPanel.Controls.Add(Me.StateLabel)
        Me.StPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StPanel.Location = New System.Drawing.Point(106, 1)
        Me.StPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.StPanel.Name = "StPanel"
        Me.StPanel.Size = New System.Drawing.Size(133, 24)
        Me.StPanel.TabIndex = 1
        Me.StPanel.TabStop = True
        '
        'StateComboBox
        '
        Me.StateComboBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StateComboBox.FormattingEnabled = True
        Me.StateComboBox.Location = New System.Drawing.Point(35, 0)
        Me.StateComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.StateComboBox.MaxDropDownItems = 30
        Me.StateComboBox.Name = "StateComboBox"
        Me.StateComboBox.Size = New System.Drawing.Size(98, 21)
        Me.StateComboBox.TabIndex = 1
        '
        'StateLabel
        '
        Me.StateLabel.AutoSize = True
        Me.StateLabel.BackColor = System.Drawing.SystemColors.Control
        Me.StateLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.StateLabel.Location = New System.Drawing.Point(0, 0)
        Me.StateLabel.Name = "StateLabel"
        Me.StateLabel.Size = New System.Drawing.Size(35, 13)
        Me.StateLabel.TabIndex = 0
        Me.StateLabel.Text = "State:"
        '
        'YTDPanel
        '
        Me.YTDPanel.AutoSize = True
        Me.YTDPanel.BackColor = System.Drawing.SystemColors.Control
        Me.YTDPanel.Controls.Add(Me.YTDLabel)
        Me.YTDPanel.Controls.Add(Me.YTDTextBox)
        Me.YTDPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.YTDPanel.Location = New System.Drawing.Point(376, 1)
        Me.YTDPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.YTDPanel.Name = "YTDPanel"
        Me.YTDPanel.Size = New System.Drawing.Size(282, 24)
        Me.YTDPanel.TabIndex = 3
        '
        'YTDLabel
        '
        Me.YTDLabel.AutoSize = True
        Me.YTDLabel.BackColor = System.Drawing.SystemColors.Control
        Me.YTDLabel.Dock = System.Windows.Forms.DockStyle.Right
        Me.YTDLabel.Location = New System.Drawing.Point(86, 0)
        Me.YTDLabel.Name = "YTDLabel"
        Me.YTDLabel.Size = New System.Drawing.Size(76, 13)
        Me.YTDLabel.TabIndex = 0
        Me.YTDLabel.Text = "YTD Earnings:"
        '
        'YTDTextBox
        '
        Me.YTDTextBox.AllowDecimal = True
        Me.YTDTextBox.AllowSeparator = True
        Me.YTDTextBox.Dock = System.Windows.Forms.DockStyle.Right
        Me.YTDTextBox.IsRate = False
        Me.YTDTextBox.Location = New System.Drawing.Point(162, 0)
        Me.YTDTextBox.Name = "YTDTextBox"
        Me.YTDTextBox.Size = New System.Drawing.Size(120, 19)
        Me.YTDTextBox.TabIndex = 1
        Me.YTDTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PayBreezeToolTip.SetToolTip(Me.YTDTextBox, "Year-To-Date Earnings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Used by PayBreeze to cap any taxes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that have annual limits such as Social" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Security.  With cursor in this text box," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "see prompt at bottom of screen for limits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that apply.")
        '
        'PeriodPanel
        '
        Me.PeriodPanel.AutoSize = True
        Me.PeriodPanel.BackColor = System.Drawing.SystemColors.Control
        Me.PeriodPanel.Controls.Add(Me.PeriodComboBox)
        Me.PeriodPanel.Controls.Add(Me.PeriodLabel)
        Me.PeriodPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PeriodPanel.Location = New System.Drawing.Point(241, 1)
        Me.PeriodPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.PeriodPanel.Name = "PeriodPanel"
        Me.PeriodPanel.Size = New System.Drawing.Size(133, 24)
        Me.PeriodPanel.TabIndex = 2
        '
        'PeriodComboBox
        '
        Me.PeriodComboBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PeriodComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodComboBox.FormattingEnabled = True
        Me.PeriodComboBox.Location = New System.Drawing.Point(40, 0)
        Me.PeriodComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.PeriodComboBox.MaxDropDownItems = 12
        Me.PeriodComboBox.Name = "PeriodComboBox"
        Me.PeriodComboBox.Size = New System.Drawing.Size(93, 21)
        Me.PeriodComboBox.TabIndex = 1
        Me.PayBreezeToolTip.SetToolTip(Me.PeriodComboBox, "Period DropDown:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use to select your pay period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "frequency or select 'other' to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "define one not already there.")
        '
        'PeriodLabel
        '
        Me.PeriodLabel.AutoSize = True
        Me.PeriodLabel.BackColor = System.Drawing.SystemColors.Control
        Me.PeriodLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.PeriodLabel.Location = New System.Drawing.Point(0, 0)
        Me.PeriodLabel.Name = "PeriodLabel"
        Me.PeriodLabel.Size = New System.Drawing.Size(40, 13)
        Me.PeriodLabel.TabIndex = 0
        Me.PeriodLabel.Text = "Period:"
        Me.PeriodLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CatalogButton
        '
        Me.CatalogButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CatalogButton.FlatAppearance.BorderSize = 3
        Me.CatalogButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CatalogButton.ForeColor = System.Drawing.Color.Blue
        Me.CatalogButton.Location = New System.Drawing.Point(0, 0)
        Me.CatalogButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CatalogButton.Name = "CatalogButton"
        Me.CatalogButton.Size = New System.Drawing.Size(105, 26)
        Me.CatalogButton.TabIndex = 0
        Me.CatalogButton.TabStop = False
        Me.CatalogButton.Text = "Revision:?"
        Me.CatalogButton.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PayBreezeToolTip.SetToolTip(Me.CatalogButton, "Revision Button:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this to select a different " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tax catalog revision in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "past or future (when available).")
        Me.CatalogButton.UseVisualStyleBackColor = True
        '
        'PayBreezeToolTip
        '
        Me.PayBreezeToolTip.AutoPopDelay = 2500
        Me.PayBreezeToolTip.InitialDelay = 500
        Me.PayBreezeToolTip.ReshowDelay = 100
        Me.PayBreezeToolTip.ToolTipTitle = "PayBreezeII"
        '
        'FlashTimer
        '
        Me.FlashTimer.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'StatusTimer
        '
        Me.StatusTimer.Interval = 1000
        '
        'PBHelpProvider
        '
        Me.PBHelpProvider.HelpNamespace = "D:\PayBreezeII\PayBreezeII Help\HTMLHelp\PayBreezeII.chm"
        '
        'LowIncomeTimer
        '
        Me.LowIncomeTimer.Interval = 1000
        '
        'PayBreeze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.MainTableLayoutPanel)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.pbMainMenuStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.PBHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "PayBreeze"
        Me.PBHelpProvider.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PayBreezeII"
        Me.pbMainMenuStrip.ResumeLayout(False)
        Me.pbMainMenuStrip.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.MainTableLayoutPanel.PerformLayout()
        Me.ResultsPanel.ResumeLayout(False)
        Me.ResultsPanel.PerformLayout()
        Me.InputAreaPanel.ResumeLayout(False)
        Me.InputAreaPanel.PerformLayout()
        Me.EarnDedSplitContainer.Panel1.ResumeLayout(False)
        Me.EarnDedSplitContainer.Panel1.PerformLayout()
        Me.EarnDedSplitContainer.Panel2.ResumeLayout(False)
        Me.EarnDedSplitContainer.Panel2.PerformLayout()
        CType(Me.EarnDedSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EarnDedSplitContainer.ResumeLayout(False)
        Me.EarningsGroupBox.ResumeLayout(False)
        Me.EarningsGroupBox.PerformLayout()
        Me.DedGroupBox.ResumeLayout(False)
        Me.DedGroupBox.PerformLayout()
        Me.FlatDedGroupBox.ResumeLayout(False)
        Me.FlatDedGroupBox.PerformLayout()
        Me.DedDescPanel.ResumeLayout(False)
        Me.CalcDedGroupBox.ResumeLayout(False)
        Me.CalcDedGroupBox.PerformLayout()
        Me.PreTaxPlansGroupBox.ResumeLayout(False)
        Me.PreTaxPlansGroupBox.PerformLayout()
        Me.FedStSetupPanel.ResumeLayout(False)
        Me.StatusTableLayoutPanel.ResumeLayout(False)
        Me.FedGroupBox.ResumeLayout(False)
        Me.FedGroupBox.PerformLayout()
        Me.FedContextMenuStrip.ResumeLayout(False)
        Me.StateGroupBox.ResumeLayout(False)
        Me.StateGroupBox.PerformLayout()
        Me.StateContextMenuStrip.ResumeLayout(False)
        Me.StateFlowLayoutPanel.ResumeLayout(False)
        Me.StateFlowLayoutPanel.PerformLayout()
        Me.pbStatusStrip.ResumeLayout(False)
        Me.pbStatusStrip.PerformLayout()
        Me.SetupTableLayoutPanel.ResumeLayout(False)
        Me.SetupTableLayoutPanel.PerformLayout()
        Me.StPanel.ResumeLayout(False)
        Me.StPanel.PerformLayout()
        Me.YTDPanel.ResumeLayout(False)
        Me.YTDPanel.PerformLayout()
        Me.PeriodPanel.ResumeLayout(False)
        Me.PeriodPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
