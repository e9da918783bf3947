' Sets up the main PayBreeze window. The constructor builds the designer controls, runs Main and
' shows a splash screen. The Load handler attaches the shared tax engine, restores saved settings,
' configures each tab and hooks events before the first calculation runs. The engine's Loading
' flag stays true while tabs are configured and the state is selected, and is cleared just before
' Calculate. RestoreDefaults copies saved company, check and output settings into the global payer
' and payee, and it needs mEngine already assigned because it sets Apply401kLimits on it.
Option Compare Text

Imports System.IO
Imports Altevia.PayBreezeII.UserDataClasses
Imports Altevia.TaxEngine.pbInterfaces
Imports altevia


Partial Public Class PayBreeze
    Inherits BaseWin

#Region " Private Variables "
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this engine; it is assigned from the shared gEngine
    ''' in the Load handler.
    ''' </summary>
    Private WithEvents mEngine As Altevia.TaxEngine.Wrapper.TaxWrapper
    Private mSelectedIndex As Integer = 0

    Private mEngineBindingSource As New BindingSource
    Private mStateResultsInUse As New List(Of pbRWResults)
    Private mFedResultsInUse As New List(Of pbRWResults)
    Private StLocTx1PbRWResults As New pbRWResults
    Private StLocTx2PbRWResults As New pbRWResults
    Private StLocTx3PbRWResults As New pbRWResults
    Private StLocTx4PbRWResults As New pbRWResults

    Private mAccounting As Boolean = False

#End Region

#Region " Pre-Tax Tab View Properties "
    Private mPreTaxLineCount As Integer = 0
#End Region

#Region " After-Tax Tab View Properties "
    Private mGrossUpLine As Integer = -1
    Private mGrossUpLineList As New List(Of Integer)
#End Region

#Region "Export"

    Private mImporting As Boolean = False
    Private mInFileNum As Integer = 0
    Private mOutFileNum As Integer = 0

    Private f As New Font("Courier New", 10, FontStyle.Regular)
    Private fBold As New Font("Courier New", 10, FontStyle.Bold)
    Private line As String = ""

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Main()
        ' The splash is created after Main. If Show fails, the message reports which font path was
        ' in use, and the splash is closed so construction still finishes.
        Dim mySplash As Welcome = New Welcome
        Try
            mySplash.Show()
        Catch ex As Exception
            Dim msg As String = "Splash screen failed using "
            If mySplash.UsingInstalledFont Then
                msg &= "Installed font"
            Else
                msg &= "Private Font collection"
            End If
            msg &= ControlChars.NewLine
            msg &= ex.Message
            MsgBox(msg, MsgBoxStyle.OkOnly, "Splash Screen Exception")
            mySplash.Close()
        End Try
        ' Lets the splash paint before the Load handler starts its longer setup.
        My.Application.DoEvents()

    End Sub

    Private Sub PayBreeze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' An empty saved location is treated as settings not yet established, so the window is
        ' centered and the settings are saved. Any error from Upgrade is ignored, and error
        ' handling is then reset.
        If My.Settings.CurLocation = New Point Then
            StartPosition = FormStartPosition.CenterScreen
            My.Settings.Save()
            On Error Resume Next
            My.Settings.Upgrade()
            On Error GoTo 0
        End If

        Dim path As String = My.Application.Info.DirectoryPath
        ' Prefers the HTML help next to the executable and falls back to the .chm file when
        ' Index.html is absent.
        If System.IO.File.Exists(path & "\PBNetHelp\Index.html") Then
            PBHelpProvider.HelpNamespace = path & "\PBNetHelp\Index.html"
        Else
            PBHelpProvider.HelpNamespace = path & "\PayBreezeII.chm"
        End If

        If Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencySymbol <> "$" Then
            ' The current culture's number format can be read-only, so it is cloned before the
            ' currency symbol is forced to "$". The other culture rules are kept.
            Threading.Thread.CurrentThread.CurrentCulture = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone, Globalization.CultureInfo)
            Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencySymbol = "$"
        End If

        If altevia.PayBreezeII.IsDemo Then
            RevisionHistoryToolStripMenuItem.Enabled = False
            RevisionHistoryToolStripMenuItem.ToolTipText = "Not available in Demo mode."
        End If
        mEngine = gEngine
        mEngineBindingSource.DataSource = mEngine
        ' Stays true through the tab configuration and state selection below, and is cleared just
        ' before the first Calculate.
        mEngine.Loading = True

        gUserData = New UserData

        gEarnTypes = gUserData.EarningsTypes
        gDedTypes = gUserData.Deductions

        ' Order matters: RestoreDefaults uses mEngine, and the lookups below need LoadValidStates
        ' to have filled gValidStates.
        RestoreDefaults()
        LoadValidStates()
        ConfigureResultsPanel()
        ConfigurePreTax(My.Settings.PreTaxLineCount)
        ConfigureEarnings(mAccounting)
        ConfigureAfterTax(mAccounting)
        ConfigurePayPeriods()
        ConfigureFedSetup()


        AddEventHandlers(Me)
        AddArrowKeyHandlers()
        AddHandler mEngine.GrossUpLineAssigned, AddressOf OnGrossUpLineAssigned
        AddHandler mEngine.NetPayUnlocked, AddressOf OnNetPayUnlocked

        ' Federal rounding is read from the "XX" entry of gValidStates.
        mEngine.FedUseWholeDollarRounding = gValidStates("XX").RoundingApplies

        ' FindStringExact returns -1 when StartState is not listed, which leaves the combo box
        ' with no selection.
        StateComboBox.SelectedIndex = StateComboBox.FindStringExact(StartState)
        ' State rounding is only set when a state tax object exists and its id is not
        ' TenthOfPercent.
        If mEngine.StateTaxObj IsNot Nothing AndAlso mEngine.StateTaxObj.TaxObjId <> pbTaxObjId.TenthOfPercent Then
            mEngine.StUseWholeDollarRounding = gValidStates(DirectCast(StateComboBox.SelectedItem, ITaxObjInfo).Abr).RoundingApplies
        End If

        ' Loading is cleared before Calculate so that the first calculation runs with the engine
        ' out of loading mode.
        mEngine.Loading = False
        mEngine.Calculate()
        Me.Text = "PayBreezeII (Build #:" & My.Application.Info.Version.Build.ToString & ")"

        With Me.PrintDialog1
            .AllowPrintToFile = True
            .AllowCurrentPage = False
            .AllowSelection = False
            .AllowSomePages = False
        End With

        With Me.PageSetupDialog1
            .AllowMargins = True
            .AllowOrientation = True
            .AllowPaper = True
            .AllowPrinter = True
        End With

        ' Without gSuperPowers, the tax table menus are hidden and the panel tooltips are blanked.
        If Not gSuperPowers Then
            FederalTaxTablesToolStripMenuItem.Visible = False
            StateTaxTablesToolStripMenuItem.Visible = False

            PayBreezeToolTip.SetToolTip(StateFlowLayoutPanel, "")
            PayBreezeToolTip.SetToolTip(FedFlowLayoutPanel, "")
        End If

        FormPrintDocument.DefaultPageSettings.Landscape = True
        ' PageSettings margins are in hundredths of an inch, so 50 gives half-inch side margins.
        EarnStatementPrintDocument.DefaultPageSettings.Margins.Left = 50
        EarnStatementPrintDocument.DefaultPageSettings.Margins.Right = 50

        SummaryEarnStatementPrintDocument.DefaultPageSettings.Margins.Left = 50
        SummaryEarnStatementPrintDocument.DefaultPageSettings.Margins.Right = 50

        mEngine.Loading = False

        StateComboBox.Focus()

    End Sub

    Private Sub RestoreDefaults()
        ' The saved font is only applied when it differs from 7.8pt Regular. The window is set to
        ' the default size before the font change, and the saved size is applied after it.
        If (My.Settings.CurFont.Size <> 7.8F OrElse My.Settings.CurFont.Style <> FontStyle.Regular) Then
            Size = My.Settings.DeftSize
            pbGlobal.ChangeFont(Me, My.Settings.CurFont)
            Size = My.Settings.CurSize

            gCurrentFont = My.Settings.CurFont
        End If
        With My.Settings
            gPayer.Name = .CompanyName
            gPayer.Addr1 = .CompanyAddr1
            gPayer.Addr2 = .CompanyAddr2
            gPayer.City = .CompanyCity
            gPayer.State = .CompanyState
            gPayer.Zip = .CompanyZip
            gPayer.TiersCount = .CompanyTierCount
            gPayer.GrossUpDesc = .GrossUpLineDesc
            ' Exactly two tiers are copied (indexes 0 and 1), so Plan401Tiers must hold at least
            ' two entries.
            gPayer.Plan401Tiers(0).Match = .CompanyTier1Match
            gPayer.Plan401Tiers(0).MaxMatch = .CompanyTier1Max
            gPayer.Plan401Tiers(0).Type = .CompanyTier1Type
            gPayer.Plan401Tiers(1).Match = .CompanyTier2Match
            gPayer.Plan401Tiers(1).MaxMatch = .CompanyTier2Max
            gPayer.Plan401Tiers(1).Type = .CompanyTier2Type

            ' An OutputMode outside these three cases leaves the menu text unchanged, and the
            ' print menu item then copies whatever text it has.
            Select Case .OutputMode
                Case pbGlobal.OutputOptions.pbPrinterOnly
                    Me.EarningsStatementToolStripMenuItem.Text = "Earnings Statement"
                Case pbGlobal.OutputOptions.pbFileOnly
                    Me.EarningsStatementToolStripMenuItem.Text = "File"
                Case pbGlobal.OutputOptions.pbBoth
                    Me.EarningsStatementToolStripMenuItem.Text = "Earnings Statement/File"
            End Select
            Me.PrintEarningsStatementToolStripMenuItem.Text = Me.EarningsStatementToolStripMenuItem.Text

            mEngine.Apply401kLimits = .Apply401kLimits
        End With

        ' Seeds the payee's memo and check numbering from the saved settings.
        gPayee.Memo = My.Settings.MemoTemplate
        gPayee.CkNum = My.Settings.CheckNum
        gPayee.CkPrefix = My.Settings.CheckPrefix
        gPayee.CkSuffix = My.Settings.CheckSuffix
        CvtArrows = True
        CvtEnter = True
        CatalogButton.Text = "Revision:" & ProperRevision
        ConfigureRounding()

    End Sub

End Class
