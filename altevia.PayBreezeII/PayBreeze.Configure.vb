' Builds and wires the form's setup-time controls. It fills the state combo box, applies rounding
' flags to the shared gValidStates entries from settings, and binds the result controls to
' mEngineBindingSource with their events hooked. It also creates the pre-tax, earnings, deduction
' and calculated-deduction rows, registers each one in the matching pbGlobal list, and maps the
' federal employee taxes onto their result controls. Most routines only add controls and handlers
' without removing earlier ones, so calling them again would duplicate rows and subscriptions.
' ConfigurePreTax is the exception: it tracks mPreTaxLineCount and can grow or shrink. Under
' Option Compare Text, the = and <> string tests here ignore case, but String.Contains stays
' case-sensitive.
Option Compare Text

Imports Altevia.TaxEngine.Wrapper
Imports Altevia.TaxEngine.pbInterfaces

Partial Public Class PayBreeze
    Inherits BaseWin

#Region " Member variables & properties "
#End Region

    ''' <summary>
    ''' Pairs Enter with OnArrowKeysNeeded and Leave with OnArrowKeysNotNeeded, so the arrow-key
    ''' handling follows focus on each combo box; a second call would fire each handler twice.
    ''' </summary>
    Private Sub AddArrowKeyHandlers()
        AddHandler StateComboBox.Enter, AddressOf OnArrowKeysNeeded
        AddHandler StateComboBox.Leave, AddressOf OnArrowKeysNotNeeded
        AddHandler PeriodComboBox.Enter, AddressOf OnArrowKeysNeeded
        AddHandler PeriodComboBox.Leave, AddressOf OnArrowKeysNotNeeded
    End Sub

    ''' <summary>
    ''' Restores the saved splitter position, then loads every state object from gValidStates into
    ''' the combo box. Items appear in the order the collection's Values enumerate.
    ''' </summary>
    Private Sub LoadValidStates()
        Dim Index As Integer

        'this just sets up the splitter container properly
        EarnDedSplitContainer.SplitterDistance = My.Settings.SplitterDistance

        ' These are set before any item is added, so each ITaxObjInfo shows its Name and yields
        ' its Id as the selected value.
        StateComboBox.DisplayMember = "Name"
        StateComboBox.ValueMember = "Id"

        For Each pbstate As ITaxObjInfo In gValidStates.Values
            Index = StateComboBox.Items.Add(pbstate)
        Next
    End Sub

    ''' <summary>
    ''' Sets RoundingApplies on the state objects from the comma-separated RoundedStates setting,
    ''' after first applying a one-time CO reset when the ResetCORounding flag is set.
    ''' </summary>
    Private Sub ConfigureRounding()
        Dim StateInfo As ITaxObjInfo = Nothing

        If My.Settings.ResetCORounding Then
            ' The reset flag is cleared only when a CO entry exists; otherwise it stays set and is
            ' retried on the next call.
            If pbGlobal.gValidStates.TryGetValue("CO", StateInfo) Then
                StateInfo.RoundingApplies = True
                My.Settings.ResetCORounding = False
                ' The append relies on the stored list already ending in a comma: "NY," becomes
                ' "NY,CO,". Contains is case-sensitive here despite Option Compare Text.
                If My.Settings.RoundedStates <> "Not" AndAlso Not My.Settings.RoundedStates.Contains("CO") Then
                    My.Settings.RoundedStates &= "CO,"
                End If
            End If
        End If

        ' "Not" (in any letter case) leaves every RoundingApplies flag as it already was,
        ' including a CO flag just set above.
        If My.Settings.RoundedStates = "Not" Then
        Else

            ' Every flag is cleared first, so only codes named in the list end up rounded. For
            ' example, "CO,NY," leaves exactly CO and NY with RoundingApplies True.
            For Each StateInfo In gValidStates.Values
                StateInfo.RoundingApplies = False
            Next

            Dim States() As String = Split(My.Settings.RoundedStates, ",")
            For Each Statecandidate As String In States
                ' Codes in the list that have no matching state are ignored.
                If pbGlobal.gValidStates.TryGetValue(Statecandidate, StateInfo) Then
                    StateInfo.RoundingApplies = True
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Binds each result control to a property path on mEngineBindingSource and hooks its events.
    ''' Read-write controls take a second property name for their lock flag and get enter, leave and
    ''' display handlers; the local-tax rows are also created in the panel here.
    ''' </summary>
    Private Sub ConfigureResultsPanel()

        ' The dotted path binds to a nested property, TotalEarnings on the Earnings object.
        TotEarnPbROResults.Bindit(mEngineBindingSource, "Earnings.TotalEarnings")
        ImputedPbROResults.Bindit(mEngineBindingSource, "ImputedAmount")
        PreTxMedicalPbROResults.Bindit(mEngineBindingSource, "PreTaxMedicalTotal")
        PreTxRetirePbROResults.Bindit(mEngineBindingSource, "PreTaxRetirementTotal")

        FedWHPbRWResults.Bindit(mEngineBindingSource, "FedWH", "FedWHLocked")
        FedAEICPbRWResults.Bindit(mEngineBindingSource, "FedAeic", "FedAeicLocked")
        SSPbRWResults.Bindit(mEngineBindingSource, "FedSSTax", "FedSSLocked")
        MedicarePbRWResults.Bindit(mEngineBindingSource, "FedMediCareTax", "FedMediCareLocked")
        MedicareSurTaxPbRWResults.Bindit(mEngineBindingSource, "FedMediCareSurTax", "FedMediCareSurLocked")
        TotDedPbROResults.Bindit(mEngineBindingSource, "TotalAfterTaxDeds")
        NetPayPbRWResults.Bindit(mEngineBindingSource, "NetPay", "NetPayLocked")

        AddHandler FedWHPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler FedWHPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler FedWHPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler FedWHPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable

        AddHandler FedAEICPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler FedAEICPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler FedAEICPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler FedAEICPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable

        AddHandler SSPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler SSPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler SSPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler SSPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable

        AddHandler MedicarePbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler MedicarePbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler MedicarePbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler MedicarePbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable

        AddHandler MedicareSurTaxPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler MedicareSurTaxPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler MedicareSurTaxPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler MedicareSurTaxPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable

        ' Net pay gets no DisplayTaxTable handler, unlike the other read-write results.
        AddHandler NetPayPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler NetPayPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler NetPayPbRWResults.DisplayResults, AddressOf OnDisplayResults

        ' State withholding, state AEIC and the four local-tax rows start hidden; other code
        ' decides when they show.
        StWHPbRWResults.Bindit(mEngineBindingSource, "StWH", "StWHLocked")
        AddHandler StWHPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StWHPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StWHPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StWHPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        StWHPbRWResults.Visible = False

        StAEICPbRWResults.Bindit(mEngineBindingSource, "StAeic", "StAeicLocked")
        AddHandler StAEICPbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StAEICPbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StAEICPbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StAEICPbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        StAEICPbRWResults.Visible = False

        StLocTx1PbRWResults.Bindit(mEngineBindingSource, "StLocTax1Tax", "StLocTax1Locked")
        AddHandler StLocTx1PbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StLocTx1PbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StLocTx1PbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StLocTx1PbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        ' With Dock Top, BringToFront makes each row dock after those already present, so local
        ' taxes 1 to 4 stack downward in order below the existing results. The TabIndex chain
        ' keeps tabbing in the same order.
        StLocTx1PbRWResults.Dock = DockStyle.Top
        StLocTx1PbRWResults.TabIndex = StAEICPbRWResults.TabIndex + 1
        ResultsPanel.Controls.Add(StLocTx1PbRWResults)
        StLocTx1PbRWResults.BringToFront()
        StLocTx1PbRWResults.Visible = False

        StLocTx2PbRWResults.Bindit(mEngineBindingSource, "StLocTax2Tax", "StLocTax2Locked")
        AddHandler StLocTx2PbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StLocTx2PbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StLocTx2PbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StLocTx2PbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        StLocTx2PbRWResults.Dock = DockStyle.Top
        StLocTx2PbRWResults.TabIndex = StLocTx1PbRWResults.TabIndex + 1
        ResultsPanel.Controls.Add(StLocTx2PbRWResults)
        StLocTx2PbRWResults.BringToFront()
        StLocTx2PbRWResults.Visible = False

        StLocTx3PbRWResults.Bindit(mEngineBindingSource, "StLocTax3Tax", "StLocTax3Locked")
        AddHandler StLocTx3PbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StLocTx3PbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StLocTx3PbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StLocTx3PbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        StLocTx3PbRWResults.Dock = DockStyle.Top
        StLocTx3PbRWResults.TabIndex = StLocTx2PbRWResults.TabIndex + 1
        ResultsPanel.Controls.Add(StLocTx3PbRWResults)
        StLocTx3PbRWResults.BringToFront()
        StLocTx3PbRWResults.Visible = False

        StLocTx4PbRWResults.Bindit(mEngineBindingSource, "StLocTax4Tax", "StLocTax4Locked")
        AddHandler StLocTx4PbRWResults.LockableControlEntered, AddressOf OnLockableControlEntered
        AddHandler StLocTx4PbRWResults.LockableControlLeft, AddressOf OnLockableControlLeft
        AddHandler StLocTx4PbRWResults.DisplayResults, AddressOf OnDisplayResults
        AddHandler StLocTx4PbRWResults.DisplayTaxTable, AddressOf OnDisplayTaxTable
        StLocTx4PbRWResults.Dock = DockStyle.Top
        StLocTx4PbRWResults.TabIndex = StLocTx3PbRWResults.TabIndex + 1
        ResultsPanel.Controls.Add(StLocTx4PbRWResults)
        StLocTx4PbRWResults.BringToFront()
        StLocTx4PbRWResults.Visible = False

    End Sub

    ''' <summary>
    ''' Grows or shrinks the pre-tax area to RequestedLines split rows, each holding two
    ''' pbPreTaxPlan controls, and keeps mPreTaxLineCount and gPreTaxPlans in step with what is
    ''' displayed.
    ''' </summary>
    Private Sub ConfigurePreTax(ByVal RequestedLines As Integer)
        ' Zero lines hides both pre-tax totals and the group box; any other count shows them.
        If RequestedLines = 0 Then
            PreTxRetirePbROResults.Visible = False
            PreTxMedicalPbROResults.Visible = False
            PreTaxPlansGroupBox.Visible = False
        Else
            PreTxRetirePbROResults.Visible = True
            PreTxMedicalPbROResults.Visible = True
            PreTaxPlansGroupBox.Visible = True
        End If

        'Here we need to (Maybe??) remove lines
        If mPreTaxLineCount > RequestedLines Then
            ' Each pass removes the first pbSplitRow found in the Controls collection. Because
            ' BringToFront puts new rows at index 0, this is the most recently added line, so
            ' lines come off last-in first-out.
            While mPreTaxLineCount > RequestedLines
                For CurrentRow As Integer = 0 To PreTaxPanel.Controls.Count - 1
                    If TypeOf PreTaxPanel.Controls(CurrentRow) Is pbSplitRow Then
                        Dim ThisSplitRow As pbSplitRow = PreTaxPanel.Controls(CurrentRow)

                        For RowItem As Integer = 0 To 1
                            ' Both cells of a row are cast to pbPreTaxPlan, and each is removed
                            ' from the global plan list before the row is disposed.
                            Dim rin As pbPreTaxPlan = ThisSplitRow.SplitRowTableLayoutPanel.Controls(RowItem)
                            rin.Remove()
                            pbGlobal.gPreTaxPlans.Remove(rin)
                        Next
                        PreTaxPanel.Controls.Remove(ThisSplitRow)
                        ThisSplitRow.Dispose()

                        ' Leaving the For here matters because the collection has just changed and
                        ' the loop bound would be stale.
                        Exit For
                    End If
                Next
                ' The count drops once per pass even if no split row was found.
                mPreTaxLineCount -= 1
            End While
        Else
            ' Reaching here means mPreTaxLineCount is at most RequestedLines, so only additions
            ' remain.
            If RequestedLines = 0 Then Return
            If mPreTaxLineCount = RequestedLines Then Return

            'Add a first line
            If PreTaxPanel.Controls.Count = 0 Then
                Dim ThisRow As New pbSplitRowDesc
                ThisRow.TabStop = False
                Dim Row As New pbPreTaxPlanDesc

                Row.Dock = DockStyle.Fill
                Row.TabStop = False
                ThisRow.SplitRowTableLayoutPanel.Controls.Add(Row)

                Row = New pbPreTaxPlanDesc

                Row.Dock = DockStyle.Fill
                Row.TabStop = False
                ThisRow.SplitRowTableLayoutPanel.Controls.Add(Row)
                ThisRow.Dock = DockStyle.Top
                PreTaxPanel.Controls.Add(ThisRow)
            End If

            Dim ThisSplitRow As pbSplitRow
            Dim RowNameBase As String = "PreTax"
            Dim RowNameEnd As String = "Desc"
            Dim RowPctEnd As String = "IsPercent"
            Dim RowTypeEnd As String = "Type"
            Dim ThisRowName, ThisRowPctName, ThisLineTypeName As String
            Dim ThisPlanDescTextInSettings As String
            Dim ThisPctValueInSettings As Boolean
            Dim ThisPtPlan As pbPreTaxPlan
            Dim LineTypeEnumValueInSettings As pbPreTaxType
            Dim NumberAsString As String
            Dim DataVal As Integer
            ' Line N holds plans 2N+1 and 2N+2 in settings. Going from 1 to 3 lines runs
            ' display_line 1 and 2, which read PreTax3 through PreTax6.
            For display_line As Integer = mPreTaxLineCount To RequestedLines - 1
                ThisSplitRow = New pbSplitRow
                'each split row represents 2 lines of preTax.
                'every loop sets up one split row consisting of two lines
                For rowcounter As Integer = 1 To 2
                    DataVal = (display_line * 2) + rowcounter
                    NumberAsString = DataVal.ToString
                    ThisRowName = RowNameBase & NumberAsString & RowNameEnd
                    ThisLineTypeName = RowNameBase & NumberAsString & RowTypeEnd
                    ThisRowPctName = RowNameBase & NumberAsString & RowPctEnd
                    ' CallByName reads the settings by built name, for example PreTax3Desc,
                    ' PreTax3Type and PreTax3IsPercent. Settings must define these for every plan
                    ' number up to 2 × RequestedLines, or the call fails at run time.
                    ThisPlanDescTextInSettings = CallByName(My.Settings, ThisRowName, CallType.Get)
                    LineTypeEnumValueInSettings = CallByName(My.Settings, ThisLineTypeName, CallType.Get)
                    ThisPctValueInSettings = CallByName(My.Settings, ThisRowPctName, CallType.Get)
                    ThisPtPlan = New pbPreTaxPlan(mEngine, ThisPlanDescTextInSettings, ThisPctValueInSettings, LineTypeEnumValueInSettings)
                    ' Suppress the arrow keys for the combo boxes
                    AddHandler ThisPtPlan.HowComboBox.Enter, AddressOf OnArrowKeysNeeded
                    AddHandler ThisPtPlan.HowComboBox.Leave, AddressOf OnArrowKeysNotNeeded
                    AddHandler ThisPtPlan.TypeComboBox.Enter, AddressOf OnArrowKeysNeeded
                    AddHandler ThisPtPlan.TypeComboBox.Leave, AddressOf OnArrowKeysNotNeeded
                    ThisSplitRow.SplitRowTableLayoutPanel.Controls.Add(ThisPtPlan)
                    ThisPtPlan.Dock = DockStyle.Fill
                    ' Plans go into gPreTaxPlans in display order, left cell then right cell, row
                    ' by row.
                    pbGlobal.gPreTaxPlans.Add(ThisPtPlan)
                Next rowcounter
                PreTaxPanel.Controls.Add(ThisSplitRow)
                ThisSplitRow.Dock = DockStyle.Top
                ' BringToFront places the new row below the earlier ones and at index 0, which the
                ' removal loop above depends on.
                ThisSplitRow.BringToFront()
            Next display_line
            mPreTaxLineCount = RequestedLines
        End If    'Addtl lines?
    End Sub
    ''' <summary>
    ''' Creates a fixed twenty earnings lines. Each gets the engine, the accounting flag and the
    ''' gross-up description callback, and its options label opens the options dialog, as does the
    ''' header's. Lines are appended to gEarnLines in top-to-bottom order.
    ''' </summary>
    Private Sub ConfigureEarnings(ByVal Acct As Boolean)
        AlteviaEarnlineDesc1.Accounting = Acct
        AddHandler AlteviaEarnlineDesc1.OptionsDescLabel.Click, AddressOf OnEarnOptDialogRequested
        For rowcounter As Integer = 0 To 19
            Dim ThisEarnLine As New pbEarnLine(mEngine, Acct, New pbEarnLine.GrossUpDescChanging(AddressOf OnGrossUpLineDescChanging))
            AddHandler ThisEarnLine.OptLabel.Click, AddressOf OnEarnOptDialogRequested
            ThisEarnLine.Dock = DockStyle.Top
            EarningsPanel.Controls.Add(ThisEarnLine)
            ThisEarnLine.BringToFront()
            pbGlobal.gEarnLines.Add(ThisEarnLine)
        Next rowcounter
    End Sub

    ''' <summary>
    ''' Builds the calculated deductions first, shows or hides their group from the
    ''' UsingCalcDeductions setting, and then adds ten split rows of two deductions each.
    ''' </summary>
    Private Sub ConfigureAfterTax(ByVal Acct As Boolean)
        Dim ThisSplitRowDesc As New pbSplitRowDesc
        Dim PbCalcDedDescPair As New pbCalcDedDesc(Acct)
        Dim DedSplitRow As pbSplitRow

        'calculated Deds
        DedSplitRow = New pbSplitRow
        ConfigureCalcDeds(Acct)
        If My.Settings.UsingCalcDeductions Then
            CalcDedGroupBox.Visible = True
        Else
            CalcDedGroupBox.Visible = False
        End If

        'Deductions
        AlteviaDedRowDesc1.Accounting = Acct
        ' The ten passes give twenty pbDed controls, added to gDedLines left then right within
        ' each row, in row order. BringToFront keeps each new row below the previous one.
        For rowcounter As Integer = 0 To 9
            DedSplitRow = New pbSplitRow
            Dim ThisDed As New pbDed(Acct, AddressOf OnDedChanging)
            ThisDed.Dock = DockStyle.Fill
            DedSplitRow.SplitRowTableLayoutPanel.Controls.Add(ThisDed)
            pbGlobal.gDedLines.Add(ThisDed)
            ThisDed = New pbDed(Acct, AddressOf OnDedChanging)
            ThisDed.Dock = DockStyle.Fill
            DedSplitRow.SplitRowTableLayoutPanel.Controls.Add(ThisDed)
            DedPanel.Controls.Add(DedSplitRow)
            pbGlobal.gDedLines.Add(ThisDed)
            DedSplitRow.Dock = DockStyle.Top
            DedSplitRow.BringToFront()
        Next

    End Sub
    ''' <summary>
    ''' Adds a header row of two description controls, then one row with two calculated deductions.
    ''' These are bound to CalcDed1Amt and CalcDed2Amt and have separate change handlers.
    ''' </summary>
    Private Sub ConfigureCalcDeds(ByVal Acct As Boolean)
        Dim CalcDedDescPair As New pbCalcDedDesc(Acct)
        Dim CalcDedRowDescPair As New pbSplitRowDesc
        Dim SplitC As New pbSplitRow
        Dim ThisCalcDed As pbCalcDed

        CalcDedDescPair.Dock = DockStyle.Fill
        CalcDedRowDescPair.SplitRowTableLayoutPanel.Controls.Add(CalcDedDescPair)
        CalcDedDescPair = New pbCalcDedDesc(Acct)
        CalcDedDescPair.Dock = DockStyle.Fill
        CalcDedRowDescPair.SplitRowTableLayoutPanel.Controls.Add(CalcDedDescPair)
        CalcDedRowDescPair.Dock = DockStyle.Top
        ' The header is added without BringToFront, so it docks above the data row that follows.
        CalcDedPanel.Controls.Add(CalcDedRowDescPair)
        ThisCalcDed = New pbCalcDed(Acct, AddressOf OnCalcDed1Changing, mEngineBindingSource, "CalcDed1Amt")
        ThisCalcDed.Dock = DockStyle.Fill
        ' Descriptions and rates are prefilled from settings; the rate is shown via ToString, so
        ' it uses the current culture's number format.
        ThisCalcDed.DescTextBox.Text = My.Settings.CalculatedDed1Desc
        ThisCalcDed.AmtPbNumTextBox.Text = My.Settings.CalculatedDed1Rate.ToString
        SplitC.SplitRowTableLayoutPanel.Controls.Add(ThisCalcDed)
        pbGlobal.gCalcDedLines.Add(ThisCalcDed)
        ThisCalcDed = New pbCalcDed(Acct, AddressOf OnCalcDed2Changing, mEngineBindingSource, "CalcDed2Amt")
        ThisCalcDed.Dock = DockStyle.Fill
        ThisCalcDed.DescTextBox.Text = My.Settings.CalculatedDed2Desc
        ThisCalcDed.AmtPbNumTextBox.Text = My.Settings.CalculatedDed2Rate.ToString
        SplitC.SplitRowTableLayoutPanel.Controls.Add(ThisCalcDed)
        pbGlobal.gCalcDedLines.Add(ThisCalcDed)
        CalcDedPanel.Controls.Add(SplitC)
        SplitC.Dock = DockStyle.Top
        SplitC.BringToFront()

    End Sub
    ''' <summary>
    ''' Points each federal result control at its engine tax and rebuilds the federal setup panel
    ''' from the employee tax list. Federal whole-dollar rounding follows the "XX" entry's
    ''' RoundingApplies, so gValidStates must contain "XX".
    ''' </summary>
    Private Sub ConfigureFedSetup()

        Dim TaxArray As ITaxes
        Dim ThisTax As ITax

        Dim FedTaxObj As ITaxObject = mEngine.FedTaxObj
        TaxArray = FedTaxObj.EmployeeTaxes
        mEngine.FedUseWholeDollarRounding = pbGlobal.gValidStates("XX").RoundingApplies
        ' Clearing first keeps repeated calls from stacking duplicate tax rows.
        FedFlowLayoutPanel.Controls.Clear() 'We always clear all of the controls

        ' The surtax row is hidden up front and shown again only when the list has an entry beyond
        ' Medicare.
        MedicareSurTaxPbRWResults.Visible = False

        Dim TempTaxArray As ITaxes = mEngine.FedTaxObj.EmployeeTaxes

        FedWHPbRWResults.LowLevelTax = TempTaxArray(0) 'invariant tax position
        ' Position 0 is always withholding. If position 1 is an Exempt-type tax, the order is WH,
        ' AEIC, SS, Medicare, then an optional surtax; otherwise AEIC is absent and everything
        ' shifts down one. For example, five taxes with Exempt at 1 put the surtax at index 4 and
        ' show it.
        If TempTaxArray(1).TaxDescription.TaxType = pbTaxType.Exempt Then       'the second tax is a w4 tax
            FedAEICPbRWResults.LowLevelTax = TempTaxArray(1)
            SSPbRWResults.LowLevelTax = TempTaxArray(2)
            MedicarePbRWResults.LowLevelTax = TempTaxArray(3)
            If TempTaxArray.Count > 4 Then
                MedicareSurTaxPbRWResults.LowLevelTax = TempTaxArray(4)
                MedicareSurTaxPbRWResults.Visible = True
            End If
        Else
            SSPbRWResults.LowLevelTax = TempTaxArray(1)
            MedicarePbRWResults.LowLevelTax = TempTaxArray(2)
            If TempTaxArray.Count > 3 Then
                MedicareSurTaxPbRWResults.LowLevelTax = TempTaxArray(3)
                MedicareSurTaxPbRWResults.Visible = True
            End If
        End If
        TempTaxArray = Nothing

        ' Each employee tax gets its own setup row through DoSetup, with the demo status and its
        ' position in the list.
        For rowcounter As Integer = 0 To TaxArray.Count - 1
            ThisTax = TaxArray(rowcounter)
            DoSetup(FedFlowLayoutPanel, ThisTax, mEngine.FedTaxObj.DemoStatus, rowcounter)
        Next
    End Sub

End Class
