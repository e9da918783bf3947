' Handles the main payroll window's toolbar, menu, status-strip and field events, mostly by
' opening modal dialogs or by changing mEngine and then calling mEngine.Calculate. The calculator
' box, the Paste command and the "=" key all send text through OnEvalRequest or gEval.Eval. The
' pay-period combo box keeps a saved index between its Enter, SelectedIndexChanged and Leave
' events, so a cancelled custom period can be undone. FormClosing writes the window, pre-tax plan,
' company and check settings to My.Settings and then saves gUserData. Option Compare Text makes
' every "=" and "<>" string test here case-insensitive, including "XX", "<Other>" and the
' printer-name check.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel
Imports altevia.PayBreezeII.pbGlobal

Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper
Imports System.Diagnostics


Imports System.Windows.Forms

Partial Public Class PayBreeze
    Inherits BaseWin

    ''' <summary>
    ''' The 401(k) analysis needs earnings, so zero or negative total earnings give a warning and no
    ''' dialog. The dialog is built on mEngine and disposed by hand, because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub RetirementToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetirementToolStripButton.Click
        If mEngine.Earnings.TotalEarnings <= 0 Then
            GiveWarn(pbWarn.pbNeedEarnings401k)
            Return
        End If
        Dim A501 As New Analyse401(mEngine)
        A501.ShowDialog()
        A501.Dispose()
    End Sub
    ''' <summary>
    ''' Uses the same earnings guard as the retirement button, with its own warning code, before
    ''' opening the W-4 dialog on mEngine.
    ''' </summary>
    Private Sub W4ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W4ToolStripButton.Click
        If mEngine.Earnings.TotalEarnings <= 0 Then
            GiveWarn(pbWarn.pbNeedEarningsW4)
            Return
        End If
        Dim W4dlg As New W4(mEngine)
        W4dlg.ShowDialog()
        W4dlg.Dispose()
    End Sub

    ''' <summary>
    ''' The toolbar button and the Reset Form menu item both run the same DoReset.
    ''' </summary>
    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click, _
        ResetFormToolStripMenuItem.Click

        DoReset()
    End Sub

    Private Sub LockToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockToolStripButton.Click

        ' The button and the Freeze menu item captions are both updated; the lock state itself lives
        ' in mLockableControl.
        Dim tsb As ToolStripButton = DirectCast(sender, ToolStripButton)
        ' Flips the lock and sets captions that match the new state: locked shows "Un-Lock" and
        ' "Un-Freeze", unlocked shows "Lock" and "Freeze".
        If mLockableControl.Locked Then
            mLockableControl.Locked = False
            tsb.Text = "Lock"
            FreezeToolStripMenuItem.Text = "Freeze"
        Else
            mLockableControl.Locked = True
            tsb.Text = "Un-Lock"
            FreezeToolStripMenuItem.Text = "Un-Freeze"
        End If
    End Sub

    ''' <summary>
    ''' Does the same as LockToolStripButton_Click from the menu side, so whichever control is used,
    ''' both captions end up in step with mLockableControl.Locked.
    ''' </summary>
    Private Sub FreezeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreezeToolStripMenuItem.Click
        Dim tsb As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If mLockableControl.Locked Then
            mLockableControl.Locked = False
            tsb.Text = "Freeze"
            LockToolStripButton.Text = "Lock"
        Else
            mLockableControl.Locked = True
            tsb.Text = "Un-Freeze"
            LockToolStripButton.Text = "Un-Lock"
        End If
    End Sub


    ''' <summary>
    ''' The sender is the menu item and not an earn line's OptLabel, so OnEarnOptDialogRequested
    ''' finds no match and opens EarnOpt with no line chosen.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        OnEarnOptDialogRequested(sender, e)
    End Sub

    ''' <summary>
    ''' Clicking the label replaces the typed expression with its result, just as pressing "=" in
    ''' the box does.
    ''' </summary>
    Private Sub CalcToolStripLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcToolStripLabel.Click
        Dim calcExp As String = CalcToolStripTextBox.Text
        CalcToolStripTextBox.Text = OnEvalRequest(calcExp)
    End Sub
    ''' <summary>
    ''' All calculator evaluation goes through this one call, and whatever string gEval.Eval returns
    ''' is written back as the box's text.
    ''' </summary>
    Private Function OnEvalRequest(ByVal expr As String) As String
        Return gEval.Eval(expr)
    End Function

    ''' <summary>
    ''' When gSuperPowers is False the handler returns at once and leaves the item's visibility as
    ''' it was. Otherwise the state tax tables item shows only when a state tax object exists, its
    ''' id is not None and the state has withholding tax.
    ''' </summary>
    Private Sub StateContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles StateContextMenuStrip.Opening
        If gSuperPowers = False Then Return

        If mEngine.StateTaxObj Is Nothing OrElse mEngine.StateTaxObj.TaxObjId = pbTaxObjId.None OrElse Not mEngine.StHasWHTax Then
            StateTaxTablesToolStripMenuItem.Visible = False
            Return
        End If
        StateTaxTablesToolStripMenuItem.Visible = True
    End Sub

    Private Sub StateTaxTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateTaxTablesToolStripMenuItem.Click
        ' Builds a "** name" header line followed by the state's table lines. It depends on the
        ' Opening check above having hidden the item when there is no state tax object.
        Dim TaxTablesList As New List(Of String)
        TaxTablesList.Add("** " + mEngine.StateTaxObj.TaxObjName)
        TaxTablesList.AddRange(mEngine.StateTaxObj.ViewTaxTables)
        OnDisplayTaxTable(TaxTablesList.ToArray)

    End Sub

    Private Sub FederalTaxTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FederalTaxTablesToolStripMenuItem.Click
        ' Uses the same header-then-tables layout as the state view, with a fixed "** Federal"
        ' header.
        Dim TaxTablesList As New List(Of String)
        TaxTablesList.Add("** Federal")
        TaxTablesList.AddRange(mEngine.FedTaxObj.ViewTaxTables)
        OnDisplayTaxTable(TaxTablesList.ToArray)
    End Sub

    Private Sub CalcToolStripTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CalcToolStripTextBox.KeyPress
        ' Setting Handled keeps the "=" out of the box. The expression typed so far, such as
        ' "12*3", is then replaced by the result of its evaluation.
        If e.KeyChar.ToString = "=" Then
            e.Handled = True
            Dim calcExp As String = CalcToolStripTextBox.Text
            CalcToolStripTextBox.Text = OnEvalRequest(calcExp)
        End If
    End Sub

    ''' <summary>
    ''' The Employee Info menu item and the toolbar button open the same modal Employee form.
    ''' </summary>
    Private Sub EmployeeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeInfoToolStripMenuItem.Click, _
    EmployeeToolStripButton.Click
        Dim employeeform As New Employee
        employeeform.ShowDialog()
        employeeform.Dispose()
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click, PasteValueToolStripMenuItem.Click
        ' Pasting needs a target held in gCurrentpbNumControl; if none is set the user gets a
        ' warning.
        If gCurrentpbNumControl Is Nothing Then
            GiveWarn(pbWarn.pbNoPlaceToPaste)
            Return
        End If

        ' The calculator text is evaluated again rather than copied, so an expression that was
        ' never evaluated is pasted as its result.
        Dim calcExp As String = CalcToolStripTextBox.Text
        gCurrentpbNumControl.Text = gEval.Eval(calcExp)
    End Sub

    Private Sub ManageEarningTypesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEarningsTypesToolStripMenuItem.Click, DeleteEarningTypesToolStripMenuItem.Click
        ' Ensure any changes are committed
        For Each pbl1 As pbEarnLine In gEarnLines
            pbl1.Reset(True, True, True)
        Next
        ' Recalculating after the resets makes the engine's totals match the now-empty lines
        ' before the delete dialog changes the saved types.
        mEngine.Calculate()
        Dim datadialog As New EarnTypeDelete
        datadialog.ShowDialog()
        datadialog.Dispose()

    End Sub

    Private Sub DeleteAllEarningsTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllEarningsTypesToolStripMenuItem.Click
        ' Answering No leaves everything as it is. On Yes the lines are reset and recalculated
        ' first, and only then is gEarnTypes emptied.
        If MsgBox("You are about to delete all saved Earnings Types. Continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Delete all Earnings Types") = MsgBoxResult.No Then Return
        ' Ensure any changes are committed
        For Each pbl1 As pbEarnLine In gEarnLines
            pbl1.Reset(True, True, True)
        Next
        mEngine.Calculate()
        gEarnTypes.Clear()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Opens the table of contents of the help file named by the form's HelpProvider.
        Help.ShowHelp(Me, PBHelpProvider.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub

    Private Sub RevisionHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the same help file at the topic whose name is the literal string given here.
        Help.ShowHelp(Me, PBHelpProvider.HelpNamespace, HelpNavigator.Topic, "Revesion History")
    End Sub

    ''' <summary>
    ''' Runs each time the File menu opens, so the delete items follow the current read-only state
    ''' of the user data and not the state at startup.
    ''' </summary>
    Private Sub FileToolStripMenuItem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.DropDownOpened
        DeleteEarningsTypesToolStripMenuItem.Enabled = Not gUserData.EarningsTypes.IsReadOnly
        DeleteDeductionsToolStripMenuItem.Enabled = Not gUserData.Deductions.IsReadOnly
    End Sub

    ''' <summary>
    ''' Does the same read-only check as the File menu, for the Earnings menu's delete item.
    ''' </summary>
    Private Sub EarningsToolStripMenuItem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles EarningsToolStripMenuItem.DropDownOpened
        DeleteEarningTypesToolStripMenuItem.Enabled = Not gUserData.EarningsTypes.IsReadOnly
    End Sub


    Private Sub DeleteDeductionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDeductionsToolStripMenuItem.Click
        ' Ensure any changes are committed
        For Each ded As pbDed In gDedLines
            ded.DescTextBox.Text = ""
            ded.AmtPbNumTextBox.Text = ""
        Next
        Dim ddedit As New DedDelete
        ddedit.ShowDialog()
        ddedit.Dispose()
    End Sub


    Private Sub DeleteAllDeductionTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllDeductionTypesToolStripMenuItem.Click
        ' On Yes, the deduction lines are emptied first and then all saved descriptions in
        ' gDedTypes are cleared.
        If MsgBox("You are about to delete all saved Deduction descriptions. Continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Delete Deduction Descriptions") = MsgBoxResult.No Then Return
        ' Ensure any changes are committed
        For Each ded As pbDed In gDedLines
            ded.DescTextBox.Text = ""
            ded.AmtPbNumTextBox.Text = ""
        Next
        gDedTypes.Clear()
    End Sub

    Private Sub AboutPayBreezeIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutPayBreezeIIToolStripMenuItem.Click
        Dim aboutbx As New PbAbout
        aboutbx.ShowDialog()
        aboutbx.Dispose()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing raises FormClosing, which saves all settings and user data.
        Me.Close()
    End Sub

    Private Sub ImportFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportFileToolStripMenuItem.Click
        ' When LoadData succeeds the form goes into import mode, and the skip button shows the
        ' payee, e.g. "Skip:" followed by gPayee.Name. On failure import mode ends, the skip
        ' controls are hidden and the form is reset.
        If LoadData() Then
            mImporting = True
            SkipToolStripButton.Text = "Skip:" & gPayee.Name
            SkipToolStripButton.Visible = True
            SkipToolStripSeparator.Visible = True
        Else
            mImporting = False
            SkipToolStripButton.Visible = False
            SkipToolStripSeparator.Visible = False
            DoReset()
        End If
    End Sub

    Private Sub SkipToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkipToolStripButton.Click
        ' Skipping runs the import handler again, so whatever LoadData returns next decides
        ' whether the skip button stays visible.
        ImportFileToolStripMenuItem.PerformClick()
    End Sub

    Private Sub RevisionHistoryToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevisionHistoryToolStripMenuItem.Click
        Dim RevHistForm As New RevHist
        ' If the revision history did not load, nothing is shown. Otherwise the form is shown
        ' modeless with Show, so it is not disposed here.
        If RevHistForm.RevHistLoaded = False Then
            Return
        End If
        RevHistForm.Show()
    End Sub

    Private Sub DumpTaxTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DumpTaxTablesToolStripMenuItem.Click
        Dim D As New DumpTaxTables

        ' Cancelling, or confirming with no item checked, disposes the dialog and produces no
        ' output.
        If D.ShowDialog = Windows.Forms.DialogResult.Cancel Then D.Dispose() : Return
        If D.StatesCheckedListBox.CheckedItems.Count = 0 Then D.Dispose() : Return

        ' Make a copy of the current engine so our selections don't impact original engine used for processing
        Dim TaxObj As TaxWrapper = mEngine.Clone

        Dim TaxTables As New List(Of String())
        Dim strSupRate As String = ""

        ' Each checked item gives one block of lines. The abbreviation "XX" (in any case, because
        ' of Option Compare Text) selects the federal object, and any other value selects that
        ' state on the cloned engine.
        For Each org As ITaxObjInfo In D.StatesCheckedListBox.CheckedItems
            ' Set up the state tax engine object for the state selected for the current org, if any
            Dim TaxTableLines As New List(Of String)
            Dim StateAbr As String = org.Abr
            Dim sObj As ITaxObject
            If StateAbr = "XX" Then
                sObj = TaxObj.FedTaxObj
                TaxTableLines.Add("")
                TaxTableLines.Add("")
                TaxTableLines.Add("** Federal")
            Else
                TaxObj.SelectState(StateAbr)
                ' A state with no withholding tax is skipped, so no block, not even a header, is
                ' added for it.
                If TaxObj.StHasWHTax = False Then
                    Continue For
                End If
                sObj = TaxObj.StateTaxObj
                TaxTableLines.Add("")
                TaxTableLines.Add("")
                TaxTableLines.Add("** " + org.Name)
            End If
            ' Supplemental Rates
            If sObj.DeftSupRate = 0 Then strSupRate = "None defined." _
            Else strSupRate = String.Format("{0}%", sObj.DeftSupRate * 100)
            TaxTableLines.Add("Supplemental Rate: " & strSupRate)
            ' A bonus line appears only when BonusRate differs from the default rate, and
            ' BonusRate is printed as stored with no scaling by 100.
            If sObj.DeftSupRate <> sObj.BonusRate Then
                strSupRate = String.Format("{0}%", sObj.BonusRate)
                TaxTableLines.Add("Bonus Rate: " & strSupRate)
            End If
            If sObj.BonusRateTip IsNot Nothing AndAlso sObj.BonusRateTip <> "" Then TaxTableLines.Add("Bonus Rate Tip: " & sObj.BonusRateTip)
            ' State level taxtables
            TaxTableLines.AddRange(sObj.ViewTaxTables)
            ' DEDUCTION MODULE
            For I As Integer = 1 To sObj.EmployeeTaxes.Count - 1
                Dim EETax As ITax = sObj.EmployeeTaxes(I)
                TaxTableLines.Add("")
                TaxTableLines.Add(EETax.TaxDescription.LongName)

                ' Deduction, supplemental and added-earnings-credit taxes list their own tables.
                ' Any other tax type than those and EETax gets only its long name.
                Select Case EETax.TaxDescription.TaxType
                    Case pbTaxType.EEDeduction, pbTaxType.Supplemental, pbTaxType.AddedEarningsCredit
                        TaxTableLines.AddRange(EETax.ViewTaxTables)

                    Case pbTaxType.EETax
                        For Each TaxDef As ITaxDefinition In EETax.TaxDescription.TaxDefinitions
                            ' The "<Other>" and "<None>" placeholder definitions are left out.
                            ' Nested definitions are listed one level deep, each under its own
                            ' name.
                            If TaxDef.Name <> "<Other>" And TaxDef.Name <> "<None>" Then
                                TaxTableLines.Add(TaxDef.Name)

                                TaxTableLines.AddRange(TaxDef.TaxTables.ViewTaxTables)
                                If TaxDef.NestedDefinitions IsNot Nothing AndAlso _
                                TaxDef.NestedDefinitions.Count > 0 Then
                                    For Each NestedTaxDef As ITaxDefinition In TaxDef.NestedDefinitions
                                        TaxTableLines.Add(NestedTaxDef.Name)
                                        TaxTableLines.AddRange(NestedTaxDef.TaxTables.ViewTaxTables)
                                    Next
                                End If
                            End If
                        Next
                End Select
            Next
            ' Each processed state or federal entry adds one string array, which the viewer
            ' receives as a separate table.
            TaxTables.Add(TaxTableLines.ToArray)
        Next
        ' The dialog is disposed only after the loop, because the loop reads its CheckedItems.
        D.Dispose()

        ' The viewer is shown modeless, so the main window stays usable while it is open.
        Dim TTV As New TaxTableViewer(TaxTables)
        TTV.Show()
    End Sub


    Private Sub ConfigurePayPeriods()
        ' The combo box items follow the order of PeriodNames, so a saved pbPeriodWorked value is
        ' used directly as the index.
        PeriodComboBox.Items.AddRange(mEngine.PayPeriodMgr.PeriodNames)
        If My.Settings.LastPayPeriod <> pbPeriodWorked.Other Then
            PeriodComboBox.SelectedIndex = CInt(My.Settings.LastPayPeriod)
        Else
            ' For a saved custom period, the units are restored into the engine first, and then
            ' its description is added as an extra last item and selected.
            mEngine.PayPeriodMgr.SetOtherPeriod(My.Settings.LastOtherUnits, My.Settings.LastOtherUnitType)
            PeriodComboBox.Items.Add(mEngine.PayPeriodMgr.ToString)
            PeriodComboBox.SelectedIndex = PeriodComboBox.Items.Count - 1
        End If
    End Sub
    ' place back up for current period selectin upon entering the pay period combo box
    Private Sub PeriodComboBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodComboBox.Enter
        ' Stores the current index on entry, so SelectedIndexChanged can go back to it when the
        ' custom period dialog is cancelled.
        mSelectedIndex = PeriodComboBox.SelectedIndex
    End Sub

    Private Sub PeriodComboBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodComboBox.Leave
        Dim Combo As ComboBox = DirectCast(sender, ComboBox)
        ' The last item counts as the custom period, and its unit type and count are saved. Any
        ' other index is saved as a pbPeriodWorked value.
        If Combo.SelectedIndex = (Combo.Items.Count - 1) Then
            My.Settings.LastPayPeriod = pbPeriodWorked.Other
            My.Settings.LastOtherUnitType = mEngine.PayPeriodMgr.OtherPeriodSelected
            My.Settings.LastOtherUnits = mEngine.PayPeriodMgr.OtherPeriodUnits
        Else
            My.Settings.LastPayPeriod = CType(Combo.SelectedIndex, pbPeriodWorked)
        End If
    End Sub

    Private Sub PeriodComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodComboBox.SelectedIndexChanged
        Dim Combo As ComboBox = DirectCast(sender, ComboBox)
        ' Choosing the index equal to pbPeriodWorked.Other opens the custom period dialog.
        If Combo.SelectedIndex = pbPeriodWorked.Other Then
            Dim OtherPeriodDlg As New OtherPayPeriodDialog
            ' Cancel, an empty quantity or a quantity of zero or less all restore the index stored
            ' on Enter and end the handler.
            If OtherPeriodDlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel OrElse OtherPeriodDlg.QuantityTextBox.Text = "" OrElse (OtherPeriodDlg.Quantity) <= 0 Then OtherPeriodDlg.Dispose() : PeriodComboBox.SelectedIndex = mSelectedIndex : Return
            ' There are more items than period names only when an earlier custom item was added,
            ' so it is removed and at most one custom item ever exists.
            If Combo.Items.Count > mEngine.PayPeriodMgr.PeriodNames.Length Then
                Combo.Items.RemoveAt(Combo.Items.Count - 1)
            End If
            ' The engine's custom period is set before its ToString text becomes the new last
            ' item, so the caption shows the new quantity and units.
            mEngine.PayPeriodMgr.SetOtherPeriod(OtherPeriodDlg.Quantity, OtherPeriodDlg.Units)
            OtherPeriodDlg.Dispose()
            Combo.Items.Add(mEngine.PayPeriodMgr.ToString)

            Combo.SelectedIndex = Combo.Items.Count - 1
            mEngine.Calculate()
            ' After a custom period is set, focus goes to the YTD box.
            YTDTextBox.Focus()
        Else
            ' Standard periods map straight from index to pbPeriodWorked, and every change is
            ' recalculated at once.
            mEngine.PayPeriodMgr.Period = CType(Combo.SelectedIndex, pbPeriodWorked)
            mEngine.Calculate()

        End If
    End Sub

    Private Sub YTDTextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTDTextBox.Enter
        ' The TextChanged handler is attached on entry here and detached in YTDTextBox_Leave.
        AddHandler YTDTextBox.TextChanged, New System.EventHandler(AddressOf YTDTextBox_TextChanged)
        Dim PromptText As String = "Enter YTD wages if they are approaching "
        Dim Prompt As Double = DirectCast(gEngine.FedTaxObj, IFedTaxObj).FedSSMaxWages
        ' The prompt shows the lower of the Social Security wage maximum and the state maximum.
        ' For example, 50000 and 40000 give "$40,000.00" under a US culture.
        Prompt = Math.Min(Prompt, gEngine.StateMax)
        PromptText &= Format(Prompt, "C")
        SetPrompt(PromptText)
    End Sub

    Private Sub YTDTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTDTextBox.Leave
        RemoveHandler YTDTextBox.TextChanged, New System.EventHandler(AddressOf YTDTextBox_TextChanged)
        ' On leaving, the numeric value is reformatted as currency in the current culture, e.g.
        ' 1234.5 becomes "$1,234.50".
        YTDTextBox.Text = Format(YTDTextBox.DoubleValue, "C")
        ClearPrompt()
    End Sub
    Private Sub YTDTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles YTDTextBox.TextChanged
        ' A lone "-" is ignored, so starting to type a negative number does not send a value.
        ' Every other keystroke updates YrToDateEarnings and recalculates.
        If YTDTextBox.Text = "-" Then Return
        mEngine.YrToDateEarnings = YTDTextBox.DoubleValue
        mEngine.Calculate()
    End Sub


    Private Sub PayBreeze_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' The splitter position is saved only in the Normal window state.
        If WindowState = FormWindowState.Normal Then
            My.Settings.SplitterDistance = EarnDedSplitContainer.SplitterDistance
        End If

        ' The state combo box items are ITaxObjInfo objects, and their Name is saved.
        My.Settings.LastStateUsed = DirectCast(StateComboBox.SelectedItem, ITaxObjInfo).Name

        My.Settings.PreTaxLineCount = Me.mPreTaxLineCount
        Dim TypeInd As String = "PreTax"
        Dim TxtInd As String = "Desc"
        Dim IsPcInd As String = "IsPercent"
        Dim PlanTypeInd As String = "Type"
        Dim ControlInd As String
        ' Setting names are built from the plan's 1-based position, so plan index 0 writes
        ' "PreTax1Desc", "PreTax1Type" and "PreTax1IsPercent". CallByName finds them at run time,
        ' so each name must exist as a settings property.
        For I As Integer = 0 To gPreTaxPlans.Count - 1
            ControlInd = TypeInd + CStr(I + 1)
            Dim cindDesc As String = ControlInd + TxtInd
            Dim cindType As String = ControlInd + PlanTypeInd
            Dim cindIsPercent As String = ControlInd + IsPcInd

            CallByName(My.Settings, cindDesc, CallType.Let, gPreTaxPlans.Item(I).DescTextBox.Text)
            CallByName(My.Settings, cindType, CallType.Let, gPreTaxPlans.Item(I).MyType)

            CallByName(My.Settings, cindIsPercent, CallType.Let, gPreTaxPlans.Item(I).IsPerCent)
        Next


        'Save company info
        Dim mPayer As PayerType = gPayer
        ' Company details are copied field by field from gPayer into flat settings.
        My.Settings.CompanyName = mPayer.Name
        My.Settings.CompanyMax401Rate = mPayer.Max401Rate
        My.Settings.CompanyAddr1 = mPayer.Addr1
        My.Settings.CompanyAddr2 = mPayer.Addr2
        My.Settings.CompanyCity = mPayer.City
        My.Settings.CompanyState = mPayer.State
        My.Settings.CompanyZip = mPayer.Zip
        My.Settings.CompanyTierCount = mPayer.TiersCount
        ' Tier 1
        Dim Tier1 As Plan401TierType = mPayer.Plan401Tiers(0)
        My.Settings.CompanyTier1Match = Tier1.Match
        My.Settings.CompanyTier1Max = Tier1.MaxMatch
        My.Settings.CompanyTier1Type = Tier1.Type
        Tier1 = Nothing
        ' Tier 2
        Dim Tier2 As Plan401TierType = mPayer.Plan401Tiers(1)
        My.Settings.CompanyTier2Match = Tier2.Match
        My.Settings.CompanyTier2Max = Tier2.MaxMatch
        My.Settings.CompanyTier2Type = Tier2.Type
        Tier2 = Nothing
        mPayer = Nothing
        'End Save company info
        ' Save application settings
        Dim activePrintDlgSettings As New System.Drawing.Printing.PageSettings
        ' If the saved printer name equals the default printer's name, the setting is blanked.
        If activePrintDlgSettings.PrinterSettings.PrinterName = My.Settings.PrinterName Then My.Settings.PrinterName = ""

        ' The check number, prefix and suffix are saved, then My.Settings and gUserData are
        ' written.
        My.Settings.CheckNum = gPayee.CkNum
        My.Settings.CheckPrefix = gPayee.CkPrefix
        My.Settings.CheckSuffix = gPayee.CkSuffix
        My.Settings.Save()
        gUserData.Save()
    End Sub
    Private Sub ROPanel_Click(ByVal sender As pbROResults) Handles _
        TotEarnPbROResults.Clicked, PreTxMedicalPbROResults.Clicked, PreTxRetirePbROResults.Clicked
        ' A results panel with no JumpToControl does nothing. Otherwise SelectNextControl moves
        ' forward from that control to the next tab stop, searching nested controls and wrapping.
        If sender.JumpToControl Is Nothing Then Return
        Me.SelectNextControl(sender.JumpToControl, True, True, True, True)
    End Sub
    Private Sub TotDed_Click(ByVal sender As pbROResults) Handles TotDedPbROResults.Clicked
        ' The focus target depends on which deduction mode is on: the calculated deductions group
        ' or the plain deduction panel.
        If My.Settings.UsingCalcDeductions Then
            Me.SelectNextControl(CalcDedGroupBox, True, True, True, True)
        Else
            Me.SelectNextControl(DedPanel, True, True, True, True)
        End If
    End Sub

    Private Sub OnEarnOptDialogRequested(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As pbEarnLine = Nothing
        ' Finds the earn line whose OptLabel raised the event, marks it selected and passes it to
        ' EarnOpt. With no match, EarnOpt is built without a line.
        For Each el As pbEarnLine In gEarnLines
            If sender Is el.OptLabel Then
                el.IsSelected = True
                ctrl = el
                Exit For
            End If
        Next
        Dim dlg As EarnOpt
        If ctrl Is Nothing Then
            dlg = New EarnOpt()
        Else
            dlg = New EarnOpt(ctrl)
        End If
        ' The dialog opens at the main form's location and is disposed after its modal run.
        dlg.Location = Me.Location
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    Private Sub StateFlowLayoutPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateFlowLayoutPanel.Click
        ' A state panel with a single child control sends focus to the first federal control.
        ' Otherwise focus goes to the first state control.
        If StateFlowLayoutPanel.Controls.Count = 1 Then
            FedFlowLayoutPanel.Controls(0).Focus()
        Else
            StateFlowLayoutPanel.Controls(0).Focus()
        End If
    End Sub

    Private Sub FedFlowLayoutPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedFlowLayoutPanel.Click
        ' Sends focus to the first control in the federal panel.
        FedFlowLayoutPanel.Controls(0).Focus()
    End Sub

    Private Sub NoStateWHLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoStateWHLabel.Click
        ' Clicking the no-state-withholding label also sends focus to the first federal control.
        FedFlowLayoutPanel.Controls(0).Focus()
    End Sub


    Private Sub SetPrompt(ByVal P As String, Optional ByVal L As String = "", Optional ByVal Priority As Integer = 0)
        PromptToolStripStatusLabel.Text = P
        PromptToolStripStatusLabel.Visible = True
        ' L is expected as "text:target". Only a split into exactly two parts sets the link label,
        ' so "Guide:page" gives the text "Guide" and the Tag "page". An empty L, or one with any
        ' other number of colons, leaves the link label unchanged.
        Dim LinkElments() As String = Split(L, ":")
        ' A priority of 5 or more starts StatusTimer with a one-second interval. Refresh repaints
        ' the strip at once, so the prompt shows even during a long step.
        If Priority >= 5 Then
            StatusTimer.Interval = 1000
            StatusTimer.Start()
        End If
        If LinkElments.GetLength(0) = 2 Then
            LinkToolStripStatusLabel.Text = LinkElments(0)
            LinkToolStripStatusLabel.Tag = LinkElments(1)
            LinkToolStripStatusLabel.Visible = Not String.IsNullOrEmpty(L)
        End If
        pbStatusStrip.Refresh()

    End Sub
    Private Sub ClearPrompt()
        ' Hides both prompt labels, stops the timer that SetPrompt may have started and sets the
        ' prompt colour back to black.
        PromptToolStripStatusLabel.Visible = False
        LinkToolStripStatusLabel.Visible = False
        StatusTimer.Stop()
        PromptToolStripStatusLabel.ForeColor = Drawing.Color.Black
    End Sub

    Private Sub LinkToolStripStatusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkToolStripStatusLabel.Click
        ' Each clickable status label passes its Tag as the browser argument, so the Tag must have
        ' been set beforehand.
        OnLinkClicked(LinkToolStripStatusLabel.Tag.ToString)
    End Sub
    Private Sub TxGuideToolStripStatusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxGuideToolStripStatusLabel.Click
        OnLinkClicked(TxGuideToolStripStatusLabel.Tag.ToString)
    End Sub
    Private Sub W4ToolStripStatusLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W4ToolStripStatusLabel.Click
        ' The W-4 label's Tag is set by the federal or state panel's Enter handler.
        OnLinkClicked(W4ToolStripStatusLabel.Tag.ToString)
    End Sub

    Private Sub OnLinkClicked(ByVal L As String)
        ' Just in case
        If gDeftBrowser Is Nothing Then gDeftBrowser = GetDeftBrowser()
        If gDeftBrowser = "" Then
            MsgBox("Unable to load your default browser; cannot continue.")
            Return
        End If
        ' The browser is started with the label's Tag as its only argument.
        Dim browserProcess As New Process
        browserProcess.StartInfo.FileName = gDeftBrowser
        browserProcess.StartInfo.Arguments = L
        browserProcess.Start()
    End Sub

    Private Sub FedFlowLayoutPanel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedFlowLayoutPanel.Enter
        ' Entering the federal panel sets the federal tax guide and W-4 captions and links on the
        ' status labels, for the click handlers above to use.
        TxGuideToolStripStatusLabel.Text = mEngine.FedTaxGuide
        TxGuideToolStripStatusLabel.Tag = mEngine.FedTaxGuideLink
        W4ToolStripStatusLabel.Text = mEngine.FedW4Name
        W4ToolStripStatusLabel.Tag = gEngine.FedW4Link

        TxGuideToolStripStatusLabel.Visible = True
        W4ToolStripStatusLabel.Visible = True
    End Sub

    Private Sub StateFlowLayoutPanel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateFlowLayoutPanel.Enter
        ' Entering the state panel sets the state guide and W-4 captions and links on the same two
        ' status labels.
        TxGuideToolStripStatusLabel.Text = mEngine.StateTaxGuide
        TxGuideToolStripStatusLabel.Tag = mEngine.StateTaxGuideLink
        W4ToolStripStatusLabel.Text = mEngine.StateW4Name
        W4ToolStripStatusLabel.Tag = gEngine.StateW4Link

        TxGuideToolStripStatusLabel.Visible = True
        W4ToolStripStatusLabel.Visible = True
    End Sub

    Private Sub FedFlowLayoutPanel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedFlowLayoutPanel.Leave
        ' Leaving the federal panel hides the guide and W-4 labels again.
        TxGuideToolStripStatusLabel.Visible = False
        W4ToolStripStatusLabel.Visible = False

    End Sub

    ''' <summary>
    ''' Setting Font inside FontChanged raises the event once more, but by then Underline is set, so
    ''' the second call changes nothing and the loop ends.
    ''' </summary>
    Private Sub CatalogButton_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CatalogButton.FontChanged
        ' An underlined copy of a new font that lacks the underline is applied, so the button
        ' stays underlined.
        If Not DirectCast(sender, Button).Font.Underline Then DirectCast(sender, Button).Font = New Drawing.Font(DirectCast(sender, Button).Font, FontStyle.Underline)
    End Sub

    Private Sub NoStateWHLabel_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoStateWHLabel.FontChanged
        With Me.Font
            ' The label's font is derived from the form's font at 1.8 times its size, with the
            ' same family and style, so 10pt becomes 18pt. The Equals check stops the assignment,
            ' which raises FontChanged again, from repeating without end.
            Dim largerFont As Drawing.Font = New Drawing.Font(.FontFamily.Name, CSng(.Size * 1.8), .Style)
            If Not largerFont.Equals(NoStateWHLabel.Font) Then NoStateWHLabel.Font = largerFont
        End With
    End Sub


End Class
