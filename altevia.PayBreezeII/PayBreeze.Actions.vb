' Handles the payroll form's actions: clearing the entry fields, rebuilding the state tax panels
' when the state changes, switching the tax catalog revision, printing or copying a picture of the
' form, printing earnings statements and building a running summary. The reset, state-change and
' catalog paths set mEngine.Loading to True while they change many controls, then set it back and
' call Calculate once. mStateResultsInUse lists the state result panels bound for the current
' state, and ConfigureStateResults rebuilds it on each state change. CaptureScreen fills
' memoryImage, which must happen before FormPrintDocument prints it.
Option Compare Text
Imports Altevia.TaxEngine.Wrapper
Imports Altevia.TaxEngine.pbInterfaces

Partial Public Class PayBreeze
    Inherits BaseWin

#Region "Menus"
    'Generic rest of data entry form
    Private Sub DoReset()
        ' Focus moves to the state box and DoEvents runs queued messages, so the field being
        ' edited is left before values are cleared.
        StateComboBox.Focus()
        My.Application.DoEvents()
        gPayee.Reset()
        ' A value of -1 means no earnings line is the gross-up line; clearing it also unlocks the
        ' net pay result.
        If Not mGrossUpLine = -1 Then
            gEarnLines(mGrossUpLine).GrossUpLine = False
            mGrossUpLine = -1
            NetPayPbRWResults.Locked = False
        End If
        ' Descriptions of listed gross-up lines are cleared whatever the description settings say.
        For Each n As Integer In mGrossUpLineList
            gEarnLines(n).DescTextBox.Text = ""
        Next
        mEngine.Loading = True
        ' The three flags are reused: first for earnings description, hours and rate, then for
        ' deduction description and amount.
        Dim em, dm, rm As Boolean
        dm = My.Settings.EarnDescClear
        em = My.Settings.EarnHrsClear
        rm = My.Settings.EarnRateClear
        For Each el As pbEarnLine In gEarnLines
            el.Reset(dm, em, rm)
        Next
        'Deductions to 0
        dm = My.Settings.DedDescClear
        em = My.Settings.DedAmtClear
        For Each dl As pbDed In gDedLines
            If dm Then dl.DescTextBox.Text = ""
            If em Then dl.ResetAmt()
        Next
        ' At this point em holds DedAmtClear, so other after-tax deductions are zeroed only when
        ' deduction amounts are cleared.
        If em Then
            mEngine.OtherAfterTaxDeds = 0
        End If
        '401(k) plans do not get cleared 11/28/08
        For n As Integer = 0 To gPreTaxPlans.Count - 1
            gPreTaxPlans(n).Reset()
        Next
        ' Only visible result controls are reset; the typed loop variable means every control in
        ' ResultsPanel must be a pbResults or the cast throws.
        For Each rs As pbResults In ResultsPanel.Controls
            If rs.Visible Then rs.Reset()
        Next rs
        If My.Settings.UsingCalcDeductions Then
            mEngine.CalcDed1Rate = 0
            mEngine.CalcDed2Rate = 0
            For Each dl As pbCalcDed In gCalcDedLines
                dl.ResetAmt()
            Next dl
        End If
        If My.Settings.FedRestore Then
            For Each puiuc As pbUIUserControl In FedFlowLayoutPanel.Controls
                puiuc.Reset()
            Next puiuc
        End If
        If My.Settings.StateRestore Then
            Dim st As ITaxObject = mEngine.StateTaxObj
            ' This is the same test ConfigureStateResults uses, so state inputs are reset only in
            ' the case where NoStateWHLabel was not added to that panel.
            If st.EmployeeTaxes.Count() > 0 AndAlso st.EmployeeTaxes(0).TaxDescription.TaxType = pbTaxType.WH Then
                For Each puiuc As pbUIUserControl In StateFlowLayoutPanel.Controls
                    puiuc.Reset()
                Next puiuc
            End If
        End If
        YTDTextBox.Text = "0.00" '' only change every tax year
        gPayee.Memo = My.Settings.MemoTemplate
        ' Loading is turned off before the single recalculation over the cleared values.
        mEngine.Loading = False
        mEngine.Calculate()
    End Sub

    ''' <summary>
    ''' Each tick swaps the prompt label between black and red, so it flashes while the timer runs.
    ''' </summary>
    Private Sub StatusTimer_Tick(sender As Object, e As EventArgs) Handles StatusTimer.Tick
        If PromptToolStripStatusLabel.ForeColor = Color.Black Then
            PromptToolStripStatusLabel.ForeColor = Color.Red
        Else
            PromptToolStripStatusLabel.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LowIncomeTimer_Tick(sender As Object, e As EventArgs) Handles LowIncomeTimer.Tick
        If LowIncomeToolStripStatusLabel.ForeColor = Color.Black Then
            LowIncomeToolStripStatusLabel.ForeColor = Color.Red
        Else
            LowIncomeToolStripStatusLabel.ForeColor = Color.Black
        End If
    End Sub
#End Region
#Region "Datacontrols"
    'Data entry
    Private Sub StateComboBox_Enter(sender As Object, e As EventArgs) Handles StateComboBox.Enter
        ' A Static local in an instance method is kept per form, so this setup runs only on the
        ' first entry: splitter position from settings, and with fewer than two valid states the
        ' box is disabled and focus passes on.
        Static First As Boolean = True
        If First Then
            EarnDedSplitContainer.SplitterDistance = My.Settings.SplitterDistance
            First = False
            If pbGlobal.gValidStates.Count < 2 Then
                StateComboBox.Enabled = False
                StateComboBox.TabStop = False
                StateComboBox.BackColor = Color.White
                ' Focus moves forward, wrapping, because the box just disabled cannot keep it.
                SelectNextControl(StateComboBox, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub StateComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StateComboBox.SelectedIndexChanged
        Dim Sender2 As ComboBox = CType(sender, ComboBox)
        Dim Sti As ITaxObjInfo = CType(Sender2.SelectedItem, ITaxObjInfo)
        ' The earlier Loading value is restored rather than set to False, so a caller that already
        ' suppressed calculation keeps that setting.
        Dim ol As Boolean = mEngine.Loading
        mEngine.Loading = True
        ConfigureStateResults(Sti)
        mEngine.Loading = ol
        mEngine.Calculate()
    End Sub

    Private Sub ConfigureStateResults(ByVal StInfo As ITaxObjInfo)
        'Hide Local results
        For Each oldrs As pbRWResults In mStateResultsInUse
            oldrs.Locked = False
            oldrs.Visible = False
        Next
        mStateResultsInUse.Clear()
        StateFlowLayoutPanel.Controls.Clear()
        mStateAEICControl = Nothing
        mEngine.SelectState(StInfo.Abr)
        Dim STCounter As Integer = 0
        If Not mEngine.StateTaxObj Is Nothing Then
            mEngine.StUseWholeDollarRounding = pbGlobal.gValidStates(StInfo.Abr).RoundingApplies
        End If
        Dim st As ITaxObject = mEngine.StateTaxObj
        ' A nonzero Id puts the state name in the caption; otherwise a generic caption is used.
        If StInfo.Id Then
            StateGroupBox.Text = StInfo.Name & " Information"
        Else
            StateGroupBox.Text = "State Information"
        End If
        'With Loading = true all the tax option events should cause no calculation

        'Show State stuff, hide local
        If st.EmployeeTaxes.Count() > 0 AndAlso st.EmployeeTaxes(0).TaxDescription.TaxType = pbTaxType.WH Then
            NoStateWHLabel.Visible = False
        Else
            StateFlowLayoutPanel.Controls.Add(NoStateWHLabel)
            NoStateWHLabel.Width = StateFlowLayoutPanel.Width
            NoStateWHLabel.Visible = True
        End If
        Dim et As ITax
        ' Each employee tax gets its input controls from DoSetup and is then bound to a fixed
        ' result panel by type. Local taxes fill four slots in order; for example, a state with
        ' withholding and two local taxes shows StWH, StLocTx1 and StLocTx2, and a fifth local tax
        ' throws ArgumentException.
        For LCounter As Integer = 0 To st.EmployeeTaxes.Count() - 1
            et = st.EmployeeTaxes(LCounter)
            DoSetup(StateFlowLayoutPanel, et, mEngine.StateTaxObj.DemoStatus, LCounter)
            Select Case et.TaxDescription.TaxType
                Case pbTaxType.WH
                    StWHPbRWResults.ResultName = StInfo.Abr & " Withholding"
                    mStateResultsInUse.Add(StWHPbRWResults)
                    StWHPbRWResults.LowLevelTax = et
                ' The AEIC panel is bound but not added to mStateResultsInUse, so this method
                ' neither shows it nor hides it on the next change.
                Case pbTaxType.AEIC
                    StAEICPbRWResults.ResultName = StInfo.Abr & " AEIC"
                    StAEICPbRWResults.LowLevelTax = et
                Case pbTaxType.LocalWH, pbTaxType.LocalOther
                    STCounter += 1
                    Select Case STCounter
                        Case 1
                            StLocTx1PbRWResults.ResultName = et.TaxDescription.ShortName
                            mStateResultsInUse.Add(StLocTx1PbRWResults)
                            StLocTx1PbRWResults.LowLevelTax = et
                        Case 2
                            StLocTx2PbRWResults.ResultName = et.TaxDescription.ShortName
                            mStateResultsInUse.Add(StLocTx2PbRWResults)
                            StLocTx2PbRWResults.LowLevelTax = et
                        Case 3
                            StLocTx3PbRWResults.ResultName = et.TaxDescription.ShortName
                            mStateResultsInUse.Add(StLocTx3PbRWResults)
                            StLocTx3PbRWResults.LowLevelTax = et
                        Case 4
                            StLocTx4PbRWResults.ResultName = et.TaxDescription.ShortName
                            mStateResultsInUse.Add(StLocTx4PbRWResults)
                            StLocTx4PbRWResults.LowLevelTax = et
                        Case Else
                            Throw New ArgumentException("No Provision for local tax 5")
                    End Select
            End Select
        Next LCounter
        ' Panels are made visible only after all have been bound.
        For Each rs As pbRWResults In mStateResultsInUse
            rs.Visible = True
        Next
    End Sub


#End Region
#Region "Catalog Selection"
    Private Sub CatalogButton_Click(sender As Object, e As EventArgs) Handles CatalogButton.Click
        Dim RevisionsForm As New Revisions
        ' Cancel leaves everything unchanged; the form is still disposed below.
        If RevisionsForm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
        Else
            ' The tax objects are kept so they can be compared by reference afterwards; a panel is
            ' rebuilt only if the engine replaced its object.
            Dim FedBefore As ITaxObject = mEngine.FedTaxObj
            Dim StBefore As ITaxObject = mEngine.StateTaxObj
            With RevisionsForm
                ' A revision in another tax year goes through ChangeYear; one in the same year
                ' only reselects the catalog.
                If Not (.selectednode.impdate.Year = pbGlobal.SelectedYear) Then
                    pbGlobal.ChangeYear(.selectednode.impdate, True)
                Else
                    mEngine.SelectCatalog(.selectednode.impdate, pbGlobal.TheRegion, pbGlobal.IsDemo, True)
                End If
                mEngine.Loading = True
                If Not FedBefore Is mEngine.FedTaxObj Then ConfigureFedSetup()
                If Not StBefore Is mEngine.StateTaxObj Then
                    Dim sti As ITaxObjInfo = CType(StateComboBox.SelectedItem, ITaxObjInfo)
                    ConfigureStateResults(sti)
                End If
                pbGlobal.TaxCatalogRevision = RevisionsForm.selectednode.Rev
                CatalogButton.Text = "Revision:" & pbGlobal.TaxCatalogRevision
                ' Only the proper revision stops the flashing and restores blue; any other
                ' revision starts FlashTimer, which FlashButton uses to swap the colour.
                If pbGlobal.TaxCatalogRevision = pbGlobal.ProperRevision Then
                    FlashTimer.Stop()
                    CatalogButton.ForeColor = Color.Blue
                    PayBreezeToolTip.SetToolTip(CatalogButton, "Use this button to see/select a different revision.")
                Else
                    PayBreezeToolTip.SetToolTip(CatalogButton, "You are using dates to select items that may produce incorrect results for today's date.")
                    FlashTimer.Start()
                End If
                ' Year-to-date earnings are pushed to the engine before recalculating with the new
                ' catalog.
                mEngine.YrToDateEarnings = YTDTextBox.DoubleValue
                mEngine.Loading = False
                mEngine.Calculate()
            End With
        End If
        RevisionsForm.Dispose()
    End Sub

    ''' <summary>
    ''' Swaps the catalog button between blue and red on each tick while an older revision is
    ''' chosen.
    ''' </summary>
    Private Sub FlashButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlashTimer.Tick
        If CatalogButton.ForeColor = Color.Blue Then
            CatalogButton.ForeColor = Color.Red
        Else
            CatalogButton.ForeColor = Color.Blue
        End If
    End Sub
#End Region

    Private Sub FormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintFormToolStripMenuItem.Click
        ' The drop-down is closed first so it is not in the screen picture taken next.
        PrintToolStripSplitButton.HideDropDown()
        OnPrintform(New Object, New EventArgs)
    End Sub

    Private Sub FormFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintFormFileToolStripMenuItem.Click
        FileToolStripMenuItem.HideDropDown()
        OnPrintform(New Object, New EventArgs)
    End Sub

    Friend Sub CaptureFormToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CaptureFormToolStripMenuItem.Click
        FileToolStripMenuItem.HideDropDown()
        OnCaptureForm(New Object, New EventArgs)
    End Sub


    ''' <summary>
    ''' The picture is taken before Print, because the PrintPage handler draws memoryImage; the
    ''' configured printer is used only if its name is not empty.
    ''' </summary>
    Private Sub OnPrintform(ByVal s As Object, ByVal e As EventArgs)
        CaptureScreen()
        If My.Settings.PrinterName <> "" Then FormPrintDocument.PrinterSettings.PrinterName = My.Settings.PrinterName
        FormPrintDocument.Print()
    End Sub

    Private Sub OnCaptureForm(ByVal s As Object, ByVal e As EventArgs)
        ' The clipboard is cleared, the form captured, and the new bitmap placed on it as an
        ' image.
        My.Computer.Clipboard.Clear()
        CaptureScreen()
        My.Computer.Clipboard.SetImage(memoryImage)
    End Sub

    ''' <summary>
    ''' Screen pixels at the form's position are copied, so whatever covers the form on screen is
    ''' captured; DoEvents lets pending repaints finish first.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        My.Application.DoEvents()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        myGraphics.Dispose()
        memoryGraphics.Dispose()
    End Sub

    Private Sub FormPageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormPageToolStripMenuItem.Click
        PageSetupDialog1.Document = FormPrintDocument
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub FormPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles FormPrintDocument.PrintPage
        ' The picture is stretched to the margin box in width and height separately, so its
        ' proportions follow the page margins; the bitmap is disposed after this page.
        e.Graphics.DrawImage(memoryImage, e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        memoryImage.Dispose()
    End Sub

    Private Sub EarningStatementPageSetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EarningStatementPageSetupToolStripMenuItem.Click
        PageSetupDialog1.Document = EarnStatementPrintDocument
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub EarningsStatementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintEarningsStatementToolStripMenuItem.Click,
        PrintToolStripSplitButton.ButtonClick, PrintToolStripMenuItem.Click,
        EarningsStatementToolStripMenuItem.Click
        ' Output goes to file unless the mode is printer-only, and to the printer unless it is
        ' file-only, so any other mode does both.
        If My.Settings.OutputMode <> pbGlobal.OutputOptions.pbPrinterOnly Then FilePut()
        If My.Settings.OutputMode <> pbGlobal.OutputOptions.pbFileOnly Then
            If My.Settings.PrinterName <> "" Then EarnStatementPrintDocument.PrinterSettings.PrinterName = My.Settings.PrinterName
            EarnStatementPrintDocument.PrinterSettings.Copies = CShort(My.Settings.CopyCount)
            EarnStatementPrintDocument.Print()
            ' The reset after printing runs only on the printer path.
            If My.Settings.ResetOnPrint Then DoReset()
        End If
        ' A nonzero check number is advanced after every output, including file-only.
        If gPayee.CkNum Then gPayee.CkNum += 1 '11/28/08
        ' When importing, the import item is clicked again to go on to the next record.
        If mImporting Then ImportFileToolStripMenuItem.PerformClick()
    End Sub

    Private Sub MemAddToolStripButton_Click(sender As Object, e As EventArgs) Handles MemAddToolStripButton.Click,
        MemAddToolStripMenuItem.Click
        ' The first add creates the summary; each later add calls Accumulate on it.
        If gSummary Is Nothing Then
            gSummary = New Summary
        Else
            gSummary.Accumulate()
        End If
    End Sub

    Private Sub MemDisplayToolStripButton_Click(sender As Object, e As EventArgs) Handles MemDisplayToolStripButton.Click,
        MemDisplayToolStripMenuItem.Click
        ' With no summary yet, a warning is shown instead of the form.
        If gSummary Is Nothing Then
            pbGlobal.GiveWarn(pbGlobal.pbWarn.pbNothingToDisplay)
        Else
            ' The configured printer is set on the summary document before the form that prints it
            ' is opened.
            If My.Settings.PrinterName <> "" Then SummaryEarnStatementPrintDocument.PrinterSettings.PrinterName = My.Settings.PrinterName
            Dim sf As New SummaryForm
            sf.ShowDialog()
            sf.Dispose()
        End If
    End Sub

End Class
