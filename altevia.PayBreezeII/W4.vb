' Builds printable W-4 withholding tables. For each federal or state filing status the user ticks,
' it steps through allowance counts on the engine copy, records the per-check tax until it reaches
' zero, and prints the rows in side-by-side column sets with a projected year-end total. Load sets
' the form up from the engine and the global payee, and CalculateButton_Click then runs
' DetermineReports, DoCalcs and the print preview in that order, with W4Report carrying the groups
' between them. The print handlers share W4ReportIndex, ResultsPrinted and PageNum across pages
' and reset them at EndPrint, while the Col templates and cached column layouts persist between
' runs. With Option Compare Text, the = and <> string comparisons here, such as the "M1" and
' "NYC(R)" checks, ignore case.
Option Compare Text
Imports Altevia.TaxEngine.Wrapper
Imports Altevia.TaxEngine.pbInterfaces

Public Class W4
    Inherits BaseWin

    Private Engine As TaxWrapper
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the BeginPrint, PrintPage and EndPrint
    ''' handlers to this document.
    ''' </summary>
    Private WithEvents W4PrintDocument As New System.Drawing.Printing.PrintDocument
    Private W4PrintPreview As New System.Windows.Forms.PrintPreviewDialog
    Private HasStateWH As Boolean = False
    ''' <summary>
    ''' Filing statuses offered as state report choices, in the same order as StateCheckBox0 to
    ''' StateCheckBox5; DetermineReports relies on that index pairing.
    ''' </summary>
    Private StateStatuses As List(Of ICodeDescPair) = New List(Of ICodeDescPair)
    ''' <summary>
    ''' Groups to calculate and print. DetermineReports fills it and DoNYwithNYCCalcs can extend it.
    ''' CalculateButton_Click prunes its empty groups before the preview and empties it afterwards.
    ''' </summary>
    Private W4Report As List(Of W4Group) = New List(Of W4Group)
    Private GivesFedWHCredit As Boolean = False
    Private FedWHAmount As Double
    ''' <summary>
    ''' Number of checks left in the year, set by the date picker handler and used to project each
    ''' year-end figure.
    ''' </summary>
    Private RemainigChecks As Integer
    Private AeicData As String
    Private FicaData As String
    Private GrossData As String
    Private ReportTitle As String
    Private PageNum As Integer = 0
    Private FedYTD As String
    Private StateYTD As String
    Private NextCk As String
    Private Checks As String
    Private PayPeriod As String
    Private MsgLess1 As String
    Private MsgLess2 As String
    Private PageTitle As String
    Private ColsPerPage As Integer = 0
    ''' <summary>
    ''' Column templates per report type, built once in BeginPrint from a first tax amount; the
    ''' matching lists hold the laid-out copies and are rebuilt only after they are set to Nothing.
    ''' </summary>
    Private FedRptCol As Col
    Private FedRptCols As List(Of Col)
    Private StateRptCol As Col
    Private StateRptCols As List(Of Col)
    Private CityRptCol As Col
    Private CityRptCols As List(Of Col)
    ''' <summary>
    ''' Layout chosen by DoW4Header for the group being printed; PrintPage sets ColLen on these
    ''' objects in place.
    ''' </summary>
    Private CurrentCols As List(Of Col)
    Private DeftFont As Font = New Font("Courier New", 8, FontStyle.Regular)
    ''' <summary>
    ''' Body text font; the header fonts are bold variants built from its family and size.
    ''' </summary>
    Private MyFont As Font = DeftFont.Clone
    ''' <summary>
    ''' These two carry over between PrintPage calls so a group can continue on the next page: which
    ''' group is printing and how many of its rows are done. EndPrint sets them back to zero.
    ''' </summary>
    Private W4ReportIndex As Integer = 0
    Private ResultsPrinted As Integer = 0
    Private MaxLines As Integer

    ''' <summary>
    ''' The form keeps the object returned by TheEngine.Clone, and every prompt value the
    ''' calculators write goes to that object. StandardPrintController prints without the progress
    ''' dialog that the default controller shows.
    ''' </summary>
    Friend Sub New(ByVal TheEngine As TaxWrapper)
        InitializeComponent()
        Engine = TheEngine.Clone
        W4PrintDocument.PrintController = New Drawing.Printing.StandardPrintController
        W4PrintPreview.Document = W4PrintDocument
        AddEventHandlers(Me)
        ChangeFont(Me, My.Settings.CurFont)
    End Sub
    ''' <summary>
    ''' Detaches what AddEventHandlers attached in the constructor.
    ''' </summary>
    Private Sub W4_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        RemoveEventHandlers(Me)
    End Sub
    ''' <summary>
    ''' Sets up the date range, the 401k fields and the state choices from the engine. It then
    ''' points both print dialogs at the one W4PrintDocument, so their settings apply to the preview
    ''' as well.
    ''' </summary>
    Private Sub W4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ConfigureDateTimePicker()
        ConfigurePreTax()
        NameTextBox.Text = gPayee.Name
        ConfigureState()

        With W4PrintDialog
            .AllowPrintToFile = True
            .AllowCurrentPage = False
            .AllowSelection = False
            .AllowSomePages = False
            .Document = W4PrintDocument
        End With

        With Me.PageSetupDialog1
            .AllowMargins = True
            .AllowOrientation = True
            .AllowPaper = True
            .AllowPrinter = True
            .Document = Me.W4PrintDocument
        End With
    End Sub
    ''' <summary>
    ''' Enables the 401k and catch-up fields only for plans with a nonzero amount and fills them
    ''' with the payee's year-to-date contributions; otherwise the fields stay cleared and disabled.
    ''' </summary>
    Private Sub ConfigurePreTax()
        Reg401Label.Enabled = False
        Pre401kPbNumTextBox.Text = ""
        Pre401kPbNumTextBox.Enabled = False
        CatchUpLabel.Enabled = False
        PreCatchUpPbNumTextBox.Enabled = False
        PreCatchUpPbNumTextBox.Text = ""
        For Each PreTax As IPreTaxPlan In Engine.PreTaxPlans
            If PreTax.Amount = 0 Then Continue For

            Select Case PreTax.Type
                Case pbPreTaxType.Plan401k
                    Reg401Label.Enabled = True
                    Pre401kPbNumTextBox.Enabled = True
                    Pre401kPbNumTextBox.Text = gPayee.Contribution401kYTDAmt.ToString
                Case pbPreTaxType.Plan401kCatchUp
                    CatchUpLabel.Enabled = True
                    PreCatchUpPbNumTextBox.Enabled = True
                    PreCatchUpPbNumTextBox.Text = pbGlobal.gPayee.ContributionCatchup401kYTDAmt.ToString
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Decides which state statuses can be reported and shows one checkbox per status, or explains
    ''' in OtherLabel0 why there is no state choice.
    ''' </summary>
    Private Sub ConfigureState()
        StateCheckBox0.Visible = False
        StateCheckBox1.Visible = False
        StateCheckBox2.Visible = False
        StateCheckBox3.Visible = False
        StateCheckBox4.Visible = False
        StateCheckBox5.Visible = False

        OtherLabel0.Text = ""
        OtherLabel1.Text = ""

        With Engine.StateTaxObj
            ' Only a first employee tax of withholding type counts; with no taxes or another type,
            ' StateStatuses stays empty and DetermineReports adds no state groups.
            If .EmployeeTaxes.Count = 0 OrElse
                .EmployeeTaxes(0).TaxDescription.TaxType <> pbTaxType.Withholding Then
                ' no state W/H
                Me.StateReportGroupBox.Text = "No State Withholding"
                Exit Sub
            End If

            ' AZ returns before any status is collected, so it too gets no state groups.
            If .TaxObjId = pbTaxObjId.AZ Then
                OtherLabel0.Text = "This state uses fixed %'s of gross for withholding calculations."
                Exit Sub
            End If

            ' Statuses whose description contains "Exempt" or "%" get no checkbox and no report
            ' group.
            For Each CD As ICodeDescPair In .MaritalStatuses
                If (CD.Desc.Contains("Exempt")) Then
                    Continue For
                End If

                If (CD.Desc.Contains("%")) Then
                    Continue For
                End If

                If StateStatuses Is Nothing Then StateStatuses = New List(Of ICodeDescPair)

                StateStatuses.Add(CD)
            Next

            If StateStatuses.Count = 0 Then
                OtherLabel0.Text = "This state has no taxable statuses."
                Exit Sub
            End If

            Dim chkb As CheckBox

            ' A single status is written into the engine at once. A flat-rate tax with no first
            ' allowance name has nothing to step, so only a note is shown and StateCheckBox0 stays
            ' hidden.
            If StateStatuses.Count = 1 Then
                Engine.StMaritalStatus = StateStatuses.Item(0).Code
                If Engine.StateTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxRateType = pbTaxRateType.Flat AndAlso
                    Engine.StAllow1Name = "" Then
                    OtherLabel0.Text = "This state uses a flat percentage of gross."
                    Exit Sub
                End If
                StateCheckBox0.Checked = True
                StateCheckBox0.Text = "Report State Taxes"
                StateCheckBox0.Visible = True
                OtherLabel0.Text = "This state has only one taxable status."
                OtherLabel0.Visible = True
            Else
                ' Statuses at index 5 and beyond all use StateCheckBox5, so it shows the last such
                ' description and its checked state applies to each of them in DetermineReports.
                Dim n As Integer
                For n = 0 To StateStatuses.Count - 1
                    Select Case n
                        Case 0
                            chkb = StateCheckBox0
                        Case 1
                            chkb = StateCheckBox1
                        Case 2
                            chkb = StateCheckBox2
                        Case 3
                            chkb = StateCheckBox3
                        Case 4
                            chkb = StateCheckBox4
                        Case Else
                            chkb = StateCheckBox5
                    End Select

                    chkb.Checked = True
                    chkb.Text = StateStatuses.Item(n).Desc
                    chkb.Visible = True
                Next

                ' The federal credit note goes in OtherLabel0 if that is free, else in
                ' OtherLabel1; the current federal withholding is kept in FedWHAmount.
                If Engine.StateTaxObj.FedTaxAmtsNeeded AndAlso
                    Engine.StateTaxObj.TaxObjId <> pbTaxObjId.MA Then
                    Dim theMsg As String = "This state gives a credit for Federal W/H.  The W-4 calculator will use the amount from the current PayBreeze calculation.  "
                    theMsg = theMsg & "Be sure that PayBreeze has the correct Federal information."
                    If OtherLabel0.Text = "" Then
                        OtherLabel0.Text = theMsg
                    Else
                        OtherLabel1.Text = theMsg
                    End If
                    FedWHAmount = Engine.FedWH
                    GivesFedWHCredit = True
                End If
                If OtherLabel0.Text <> "" Then OtherLabel0.Visible = True
                If OtherLabel1.Text <> "" Then OtherLabel1.Visible = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs the whole cycle: build groups, calculate, drop groups with no rows, preview, then clear
    ''' the list so the next click starts from an empty W4Report.
    ''' </summary>
    Private Sub CalculateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateButton.Click
        DetermineReports()
        If W4Report.Count = 0 Then
            pbGlobal.GiveWarn(pbGlobal.pbWarn.pbNoW4ReportsSelected)
            Exit Sub
        End If

        DoCalcs()
        Dim n As Integer
        ' Removes from the end so RemoveAt does not shift entries the loop has not reached yet. A
        ' group is empty when its tax was already zero at zero allowances; the print code reads
        ' Amounts(0), so no empty group may reach the preview.
        For n = W4Report.Count - 1 To 0 Step -1
            Dim FullGroup As W4Group = W4Report.Item(n)
            If FullGroup.Amounts.Count = 0 Then
                ' onto next report
                W4Report.Item(n) = Nothing
                W4Report.RemoveAt(n)
            End If
        Next
        If W4Report.Count = 0 Then
            ' all reports have no amounts; no calc amounts
            Exit Sub
        End If
        ' Showing the preview raises BeginPrint, PrintPage once per page, and EndPrint on
        ' W4PrintDocument.
        W4PrintPreview.ShowDialog()

        For n = W4Report.Count - 1 To 0 Step -1
            W4Report.Item(n) = Nothing
            W4Report.RemoveAt(n)
        Next
    End Sub
    ''' <summary>
    ''' Appends one group per ticked federal status and per ticked state status. It adds to W4Report
    ''' without clearing it, which is why CalculateButton_Click empties the list after each preview.
    ''' </summary>
    Private Sub DetermineReports()
        Dim TheGroup As W4Group
        If FedSingleCheckBox.Checked Then
            ' Assigning Nothing resets the structure so no field carries over from the previous
            ' group.
            TheGroup = Nothing
            TheGroup.Name = "Federal"
            TheGroup.StatusCode = "S"
            TheGroup.StatusDesc = "Single"
            TheGroup.Has2Allow = False
            TheGroup.GroupType = CalcType.Fed
            W4Report.Add(TheGroup)
        End If
        If FedMarriedCheckBox.Checked Then
            TheGroup = Nothing
            TheGroup.Name = "Federal"
            TheGroup.StatusCode = "M"
            TheGroup.StatusDesc = "Married"
            TheGroup.Has2Allow = False
            TheGroup.GroupType = CalcType.Fed
            W4Report.Add(TheGroup)
        End If
        If StateStatuses.Count = 0 Then
            Exit Sub
        End If
        ' Every state group gets the same Has2Allow, true whenever the engine names a second
        ' allowance field.
        Dim Has2AllowNames As Boolean = Not Engine.StAllow2Name = ""
        Dim Name As String = Engine.StateTaxObj.TaxObjName
        Dim chkb As CheckBox

        Dim n As Integer
        For n = 0 To StateStatuses.Count - 1
            Select Case n
                Case 0
                    chkb = StateCheckBox0
                Case 1
                    chkb = StateCheckBox1
                Case 2
                    chkb = StateCheckBox2
                Case 3
                    chkb = StateCheckBox3
                Case 4
                    chkb = StateCheckBox4
                Case Else
                    chkb = StateCheckBox5
            End Select
            If chkb.Checked Then
                TheGroup = Nothing
                TheGroup.Name = Name
                TheGroup.StatusCode = StateStatuses.Item(n).Code
                TheGroup.StatusDesc = StateStatuses.Item(n).Desc
                TheGroup.Has2Allow = Has2AllowNames
                TheGroup.GroupType = CalcType.State
                W4Report.Add(TheGroup)
            End If
        Next
    End Sub
    ''' <summary>
    ''' W4Report(n) is a list property passed ByRef, so Visual Basic copies the updated structure,
    ''' with its new Amounts list, back into the list after each call. The upper bound is read once,
    ''' so a New York City group added during the loop is not calculated again.
    ''' </summary>
    Private Sub DoCalcs()
        Dim n As Integer
        For n = 0 To W4Report.Count - 1
            Dim CalcGroup As W4Group = W4Report.Item(n)
            Select Case CalcGroup.GroupType
                Case CalcType.Fed
                    DoFedCalc(W4Report(n))
                Case CalcType.State
                    DoStateCalc(W4Report(n))
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Sets prompt 0 to the status code and prompt 1 to the allowance count, recalculates, and
    ''' keeps rows until the first zero tax, which is not stored.
    ''' </summary>
    Private Sub DoFedCalc(ByRef TheGroup As W4Group)
        TheGroup.Amounts = New List(Of WhLine)
        With Engine.FedTaxObj
            .EmployeeTaxes(0).PromptValues(0) = TheGroup.StatusCode
            Dim Allow1 As Integer = 0
            Dim thewhline As WhLine
            ' Assigning MapIndex's result to the loop variable makes the For step on from the
            ' mapped value. Counts run 0 to 20 by 1, 22 to 50 by 2, 55 to 100 by 5, 110 to 200 by
            ' 10, and 250 to 950 by 50. At index 951 the mapped 1000 is capped to 999, and the
            ' next step ends the loop.
            For Allow1 = 0 To 999
                Allow1 = MapIndex(Allow1)
                .EmployeeTaxes(0).PromptValues(1) = Allow1
                .Calculate()
                thewhline = Nothing
                thewhline.Allow1 = Allow1
                thewhline.Tax = .EmployeeTaxes(0).Tax
                If thewhline.Tax = 0 Then Exit For
                TheGroup.Amounts.Add(thewhline)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Sends a state group to the New York City path, the two-allowance grid, or the one-allowance
    ''' loop below.
    ''' </summary>
    Private Sub DoStateCalc(ByRef TheGroup As W4Group)
        Dim Allow1 As Integer
        Dim thewhline As WhLine
        With Engine.StateTaxObj
            ' For NY_316, a first prompt of "NYC(R)" on the third employee tax selects the
            ' combined state and city calculation.
            If Engine.StateTaxObj.TaxObjId = pbTaxObjId.NY_316 AndAlso
                .EmployeeTaxes(2).PromptValues(0).ToString = "NYC(R)" Then
                DoNYwithNYCCalcs(TheGroup)
                Exit Sub
            End If

            If TheGroup.Has2Allow Then
                Do2AllowCalcs(TheGroup)
            Else
                TheGroup.Amounts = New List(Of WhLine)
                .EmployeeTaxes(0).PromptValues(0) = TheGroup.StatusCode

                ' Without a first allowance name there is nothing to step, so one row with Allow1
                ' 0 and the calculated tax is stored, even when that tax is zero.
                If Engine.StAllow1Name = "" Then
                    .Calculate()
                    thewhline = Nothing
                    thewhline.Tax = .EmployeeTaxes(0).Tax
                    TheGroup.Amounts.Add(thewhline)

                Else

                    ' Same stepping and stop rule as DoFedCalc, writing prompt 1 of the state's
                    ' first employee tax.
                    For Allow1 = 0 To 999
                        Allow1 = MapIndex(Allow1)
                        .EmployeeTaxes(0).PromptValues(1) = Allow1
                        .Calculate()
                        thewhline = Nothing
                        thewhline.Allow1 = Allow1
                        thewhline.Tax = .EmployeeTaxes(0).Tax
                        If thewhline.Tax = 0 Then Exit For
                        TheGroup.Amounts.Add(thewhline)
                    Next
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Adds a New York City group to W4Report at once and fills both groups in one pass. Prompts 0
    ''' and 1 of the first tax and prompts 1 and 2 of the third tax get the status and the allowance
    ''' count. Each tax is stored only while positive, and the loop ends only when both are zero, so
    ''' one table can run longer than the other.
    ''' </summary>
    Private Sub DoNYwithNYCCalcs(ByRef TheGroup As W4Group)
        TheGroup.Amounts = New List(Of WhLine)
        Dim NYTax As Double
        Dim NYCTax As Double
        Dim NYCGroup As W4Group = Nothing
        NYCGroup.Name = "New York City"
        NYCGroup.GroupType = CalcType.City
        NYCGroup.StatusCode = TheGroup.StatusCode
        NYCGroup.StatusDesc = TheGroup.StatusDesc
        NYCGroup.Has2Allow = False
        NYCGroup.Amounts = New List(Of WhLine)
        ' W4Group is a structure, so Add stores a copy, but that copy shares the same Amounts
        ' list; this is how rows added to NYCGroup below reach the report. If the list stays
        ' empty, CalculateButton_Click removes the group.
        W4Report.Add(NYCGroup)

        With Engine.StateTaxObj
            .EmployeeTaxes(0).PromptValues(0) = TheGroup.StatusCode
            .EmployeeTaxes(2).PromptValues(1) = TheGroup.StatusCode
            Dim Allow1 As Integer = 0
            Dim thewhline As WhLine
            For Allow1 = 0 To 999
                Allow1 = MapIndex(Allow1)
                .EmployeeTaxes(0).PromptValues(1) = Allow1
                .EmployeeTaxes(2).PromptValues(2) = Allow1
                .Calculate()
                NYTax = .EmployeeTaxes(0).Tax
                If NYTax > 0 Then
                    thewhline = Nothing
                    thewhline.Allow1 = Allow1
                    thewhline.Tax = NYTax
                    TheGroup.Amounts.Add(thewhline)
                End If
                NYCTax = .EmployeeTaxes(2).Tax
                If NYCTax > 0 Then
                    thewhline = Nothing
                    thewhline.Allow1 = Allow1
                    thewhline.Tax = NYCTax
                    NYCGroup.Amounts.Add(thewhline)
                End If
                If NYCTax = 0 AndAlso NYTax = 0 Then Exit Sub
            Next
        End With
    End Sub
    ''' <summary>
    ''' Builds a grid: an outer loop over personal allowances and, for each, an inner loop over
    ''' additional allowances that stops at the first zero tax. A zero tax with no additional
    ''' allowances ends the whole group, so larger personal counts are then not tried.
    ''' </summary>
    Private Sub Do2AllowCalcs(ByRef TheGroup As W4Group)
        ' With MapIndex, an upper bound of 99 still runs a pass at 100: index 96 maps to 100, and
        ' the next step exceeds 99.
        Dim Allow1Hi As Integer = 99
        TheGroup.Amounts = New List(Of WhLine)
        With Engine.StateTaxObj
            .EmployeeTaxes(0).PromptValues(0) = TheGroup.StatusCode
            ' GA stops at 2 personal allowances for status M1 and at 1 for the others. GA sends
            ' the added count to prompt 3 and, for non-M1 statuses, the personal count to prompt
            ' 2; other states use prompts 1 and 2.
            If .TaxObjId = pbTaxObjId.GA Then
                If TheGroup.StatusCode = "M1" Then
                    Allow1Hi = 2
                Else
                    Allow1Hi = 1
                End If
            End If
            Dim Allow1 As Integer
            For Allow1 = 0 To Allow1Hi
                Allow1 = MapIndex(Allow1)
                If .TaxObjId = pbTaxObjId.GA AndAlso
                    TheGroup.StatusCode <> "M1" Then
                    .EmployeeTaxes(0).PromptValues(2) = Allow1
                Else
                    .EmployeeTaxes(0).PromptValues(1) = Allow1
                End If

                Dim Allow2 As Integer
                Dim whline As WhLine
                ' MapAdded steps the additional count 0 to 15 by 1, 17 to 31 by 2, 36 to 101 by 5,
                ' 111 to 201 by 10, 226 to 501 by 25, then 551 to 951 by 50 and finally 999.
                For Allow2 = 0 To 999
                    Allow2 = MapAdded(Allow2)
                    If .TaxObjId = pbTaxObjId.GA Then
                        .EmployeeTaxes(0).PromptValues(3) = Allow2
                    Else
                        .EmployeeTaxes(0).PromptValues(2) = Allow2
                    End If
                    .Calculate()
                    whline = Nothing
                    whline.Allow1 = Allow1
                    whline.Allow2 = Allow2
                    whline.Tax = .EmployeeTaxes(0).Tax
                    If whline.Tax = 0 Then
                        If Allow2 = 0 Then Exit Sub
                        Exit For
                    End If
                    TheGroup.Amounts.Add(whline)
                Next
            Next
        End With
    End Sub
    ''' <summary>
    ''' Maps a loop index to the next additional-allowance count to try. Values above 15 are pushed
    ''' up, so a For loop that reassigns its counter from this result skips counts: for example 16
    ''' returns 17, and the loop's next index 18 returns 19. Results of 1000 or more become 999.
    ''' </summary>
    Public Function MapAdded(ByVal TheIndex As Integer) As Integer
        Select Case TheIndex
            Case Is <= 15
                MapAdded = TheIndex
            Case Is <= 30
                MapAdded = TheIndex + 1
            Case Is <= 100
                MapAdded = TheIndex + 4
            Case Is <= 200
                MapAdded = TheIndex + 9
            Case Is <= 500
                MapAdded = TheIndex + 24
            Case Else
                MapAdded = TheIndex + 49
        End Select
        If MapAdded >= 1000 Then MapAdded = 999
    End Function
    ''' <summary>
    ''' Same idea for personal allowance counts, with wider bands: 21 returns 22, 51 returns 55, 101
    ''' returns 110 and 201 returns 250; results of 1000 or more become 999.
    ''' </summary>
    Public Function MapIndex(ByVal TheIndex As Integer) As Integer
        Select Case TheIndex
            Case Is <= 20
                MapIndex = TheIndex
            Case Is <= 50
                MapIndex = TheIndex + 1
            Case Is <= 100
                MapIndex = TheIndex + 4
            Case Is <= 200
                MapIndex = TheIndex + 9
            Case Else
                MapIndex = TheIndex + 49
        End Select
        If MapIndex >= 1000 Then MapIndex = 999
    End Function
    ''' <summary>
    ''' Prints as many groups as fit, starting from W4ReportIndex and resuming a group part-way
    ''' through at ResultsPrinted. Each group's rows fill the column sets top to bottom, leftmost
    ''' set first, and HasMorePages is set whenever the page runs out.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles W4PrintDocument.PrintPage
        Dim Graphic As Drawing.Graphics = e.Graphics
        Dim TextLeft As Single = e.MarginBounds.Left
        Dim TextTop As Single = e.MarginBounds.Top
        Dim lineheight As Single = MyFont.GetHeight(Graphic)
        Dim outstr As String = ""
        Dim drwRect As RectangleF
        Dim sf As New Drawing.StringFormat(Drawing.StringFormatFlags.NoClip)
        Dim HeaderLine As Single = 0
        Dim StartOfChecksLine As Single = 0
        Dim MaxLines As Integer
        Dim YTD As Double
        sf.Alignment = Drawing.StringAlignment.Far
        TextTop = DoPageHeader(e)
        While W4ReportIndex < W4Report.Count
            ' A group or its continuation starts only with at least six line heights left above
            ' the bottom margin; otherwise the page ends here.
            If TextTop + lineheight * 6 > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                Exit Sub
            End If
            TextTop = DoW4Header(e, W4Report(W4ReportIndex), TextTop)
            HeaderLine = TextTop

            ' The amount already withheld this year is added to every projected year-end figure;
            ' city groups take it from the city box.
            Select Case W4Report(W4ReportIndex).GroupType
                Case CalcType.Fed
                    YTD = FedYTDPbNumTextBox.DoubleValue
                Case CalcType.State
                    YTD = StateYTDPbNumTextBox.DoubleValue
                Case CalcType.City
                    YTD = CityYTDPbNumTextBox.DoubleValue
            End Select
            ' Whole lines left below the header rows, rounded down.
            MaxLines = Math.Floor((e.MarginBounds.Bottom - TextTop) / lineheight)
            Dim ResultsLeft As Integer = W4Report(W4ReportIndex).Amounts.Count - ResultsPrinted
            ' If the remaining rows would overfill the page, each column set takes MaxLines rows.
            ' Otherwise each takes ResultsLeft \ ColsPerPage, and the first ResultsLeft Mod
            ' ColsPerPage sets take one more; for example 23 rows over 3 sets give 8, 8 and 7.
            If ResultsLeft >= ColsPerPage * MaxLines Then
                For Each thecol As Col In CurrentCols
                    thecol.ColLen = MaxLines
                Next
            Else
                For Each thecol As Col In CurrentCols
                    thecol.ColLen = ResultsLeft \ ColsPerPage
                Next

                Dim nc As Integer
                Dim mc As Integer = ResultsLeft Mod ColsPerPage
                For nc = 1 To mc
                    Dim thecol As Col = CurrentCols.Item(nc - 1)
                    thecol.ColLen = thecol.ColLen + 1
                Next
            End If
            Dim nLines As Integer
            Dim nCols As Integer
            ' Each column set starts at the header line. StartOfChecksLine records where the first
            ' set ended, which is the longest one because extra rows go to the first sets.
            For nCols = 0 To ColsPerPage - 1
                For nLines = 1 To CurrentCols(nCols).ColLen
                    Dim whline As WhLine = W4Report(W4ReportIndex).Amounts(ResultsPrinted)
                    outstr = String.Format("{0:N0}", whline.Allow1)
                    drwRect = New RectangleF(CurrentCols(nCols).StartPos, TextTop, CurrentCols(nCols).Allow1Width, lineheight)
                    Graphic.DrawString(outstr, MyFont, Brushes.Black, drwRect, sf)
                    If CurrentCols(nCols).Allow2Width > 0 Then
                        outstr = String.Format("{0:N0}", whline.Allow2)
                        drwRect = New RectangleF(CurrentCols(nCols).Allow2Start, TextTop, CurrentCols(nCols).Allow2Width, lineheight)
                        Graphic.DrawString(outstr, MyFont, Brushes.Black, drwRect, sf)
                    End If

                    outstr = String.Format("{0:N}", whline.Tax)
                    drwRect = New RectangleF(CurrentCols(nCols).PerCheckStart, TextTop, CurrentCols(nCols).PerCheckWidth, lineheight)
                    Graphic.DrawString(outstr, MyFont, Brushes.Black, drwRect, sf)
                    ' The year-end projection is remaining checks times the per-check tax plus
                    ' YTD: with 10 checks, 25.00 per check and 500 YTD it prints 750.
                    outstr = String.Format("{0:N0}", RemainigChecks * whline.Tax + YTD)
                    drwRect = New RectangleF(CurrentCols(nCols).YearEndStart, TextTop, CurrentCols(nCols).YearEndWidth, lineheight)
                    Graphic.DrawString(outstr, MyFont, Brushes.Black, drwRect, sf)

                    ResultsPrinted += 1
                    TextTop += lineheight
                Next
                If nCols = 0 Then StartOfChecksLine = TextTop
                TextTop = HeaderLine
            Next

            ' Draws a separator midway in the gap between each pair of adjacent column sets, from
            ' the header line down to the bottom of the first set.
            For nCols = 0 To CurrentCols.Count - 2
                With CurrentCols(nCols)
                    TextLeft = CurrentCols(nCols + 1).StartPos - (.YearEndStart + .YearEndWidth)
                    TextLeft = TextLeft / 2 + .YearEndStart + .YearEndWidth
                End With
                Graphic.DrawLine(Drawing.Pens.Black, TextLeft, HeaderLine, TextLeft, StartOfChecksLine)
            Next

            ' If rows remain, the group continues on the next page, where DoW4Header adds
            ' "(cont.)" to its title.
            If ResultsPrinted < W4Report(W4ReportIndex).Amounts.Count Then
                e.HasMorePages = True
                Exit Sub
            End If
            ' Leaves one blank line under the finished group, then moves to the next group with
            ' its row count reset.
            TextTop = StartOfChecksLine + lineheight
            W4ReportIndex += 1
            ResultsPrinted = 0
        End While
    End Sub


    ''' <summary>
    ''' Draws the date and page number, the bold centred title, the payee name, the pay period with
    ''' the next check date, and the gross per period. It returns the y position two lines below the
    ''' last of them. PageNum grows with each page and is reset in EndPrint.
    ''' </summary>
    Private Function DoPageHeader(ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Single
        Dim Graphic As Drawing.Graphics = e.Graphics
        Dim FontDate As Font = New Font(MyFont.FontFamily, MyFont.Size, FontStyle.Bold)

        Dim TextTop As Single = e.MarginBounds.Top
        Dim TextLeft As Single = e.MarginBounds.Left
        Dim BoundsLeft As Single = e.MarginBounds.Left
        Dim BoundsWidth As Single = e.MarginBounds.Width
        Dim lineheight As Single = FontDate.GetHeight(Graphic)
        Dim outstr As String = Now.Date.ToShortDateString
        Dim AltTextLeft As Single = 0
        Dim NCString As String = "Next Chk: "

        Graphic.DrawString(outstr, Me.MyFont, Brushes.Black, TextLeft, TextTop)
        PageNum += 1
        outstr = "Page: " & PageNum.ToString
        TextLeft = BoundsWidth - Graphic.MeasureString(outstr, MyFont).Width + BoundsLeft
        Graphic.DrawString(outstr, Me.MyFont, Brushes.Black, TextLeft, TextTop)

        outstr = Engine.CatalogYear.ToString & " W-4 Withhold Calculator"
        ' Centres the title within the margins: half the leftover width plus the left margin.
        TextLeft = (BoundsWidth - Graphic.MeasureString(outstr, FontDate).Width) / 2 + BoundsLeft
        Graphic.DrawString(outstr, FontDate, Brushes.Black, TextLeft, TextTop)

        TextTop += lineheight * 1.5
        TextLeft = BoundsLeft
        If NameTextBox.Text <> "" Then
            outstr = "Prepared for: " & NameTextBox.Text
            Graphic.DrawString(outstr, MyFont, Brushes.Black, TextLeft, TextTop)
        End If

        With NextChkDateTimePicker
            NCString = NCString & .Value.ToString("ddd") & ", " & .Value.Date.ToString("MM/dd")
        End With

        outstr = Engine.PayPeriodMgr.ToString & " Pay; " & NCString
        AltTextLeft = e.MarginBounds.Right - Graphic.MeasureString(outstr, MyFont).Width
        Graphic.DrawString(outstr, MyFont, Brushes.Black, AltTextLeft, TextTop)

        TextTop += lineheight
        TextLeft = BoundsLeft
        outstr = String.Format("Gross per Period: {0:C}", Engine.Earnings.TotalEarnings)
        Graphic.DrawString(outstr, MyFont, Brushes.Black, TextLeft, TextTop)

        outstr = String.Format("{0:N} more Checks", RemainigChecks)

        TextTop += lineheight * 2
        FontDate.Dispose()
        Return TextTop


    End Function
    ''' <summary>
    ''' Draws a group's centred title and two header rows, and returns the y position where rows
    ''' start. It also points CurrentCols and ColsPerPage at the layout for the group's type, which
    ''' PrintPage then uses for the rows.
    ''' </summary>
    Private Function DoW4Header(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal group As W4Group, ByVal y As Single) As Single
        Dim Head1Font As Font = New Font(MyFont.FontFamily, MyFont.Size, FontStyle.Bold)
        Dim Head2Font As Font = New Font(MyFont.FontFamily, MyFont.Size, FontStyle.Bold Or FontStyle.Underline)
        Dim outstr As String
        Dim Graphic As Drawing.Graphics = e.Graphics
        Dim TextLeft As Single = e.MarginBounds.Left
        Dim BoundsLeft As Single = e.MarginBounds.Left
        Dim BoundsWidth As Single = e.MarginBounds.Width
        Dim lineheight As Single = Head1Font.GetHeight(Graphic)
        Dim drwRect As RectangleF
        Dim Cols As List(Of W4.Col) = Nothing
        Dim sf As Drawing.StringFormat

        outstr = ""
        Select Case group.GroupType
            Case CalcType.Fed
                ' Layouts are built on the first page that needs them and kept until the printer
                ' or page setup buttons clear them after a change.
                If FedRptCols Is Nothing Then FedRptCols = LayOutCols(e, Head2Font, FedRptCol)
                Cols = FedRptCols
            Case CalcType.State
                If StateRptCols Is Nothing Then StateRptCols = LayOutCols(e, Head2Font, StateRptCol)
                Cols = StateRptCols
            Case Else
                If CityRptCols Is Nothing Then CityRptCols = LayOutCols(e, Head2Font, CityRptCol)
                Cols = CityRptCols
        End Select

        ColsPerPage = Cols.Count
        CurrentCols = Cols
        outstr = group.Name & " - " & group.StatusDesc
        ' ResultsPrinted above zero means this group was cut off on the previous page.
        If ResultsPrinted > 0 Then
            outstr &= " (cont.)"
        End If
        TextLeft = (BoundsWidth - Graphic.MeasureString(outstr, Head1Font).Width) / 2 + BoundsLeft
        Graphic.DrawString(outstr, Head1Font, Brushes.Black, TextLeft, y)

        y += 1.5 * lineheight
        sf = New Drawing.StringFormat(Drawing.StringFormatFlags.NoClip)
        sf.Alignment = Drawing.StringAlignment.Center
        ' The first header row is centred, and "-Withholding-" spans both the per-check and
        ' year-end fields.
        For Each onecol As W4.Col In Cols
            drwRect = New RectangleF(onecol.StartPos, y, onecol.Allow1Width, lineheight)
            Graphic.DrawString(onecol.Alw1Hdr1, Head1Font, Brushes.Black, drwRect, sf)
            If onecol.Allow2Len > 0 Then
                drwRect = New RectangleF(onecol.Allow2Start, y, onecol.Allow2Width, lineheight)
                Graphic.DrawString(onecol.Alw2Hdr1, Head1Font, Brushes.Black, drwRect, sf)
            End If
            outstr = "-Withholding-"
            drwRect = New RectangleF(onecol.PerCheckStart, y, onecol.YearEndStart + onecol.YearEndWidth - onecol.PerCheckStart, lineheight)
            Graphic.DrawString(outstr, Head1Font, Brushes.Black, drwRect, sf)
        Next
        y += lineheight
        ' The second header row is right-aligned and underlined to match the right-aligned values
        ' below it.
        sf.Alignment = Drawing.StringAlignment.Far
        For Each onecol As W4.Col In Cols
            drwRect = New RectangleF(onecol.StartPos, y, onecol.Allow1Width, lineheight)
            Graphic.DrawString(onecol.Alw1Hdr2, Head2Font, Brushes.Black, drwRect, sf)
            If onecol.Allow2Len > 0 Then
                drwRect = New RectangleF(onecol.Allow2Start, y, onecol.Allow2Width, lineheight)
                Graphic.DrawString(onecol.Alw2Hdr2, Head2Font, Brushes.Black, drwRect, sf)
            End If
            drwRect = New RectangleF(onecol.PerCheckStart, y, onecol.PerCheckWidth, lineheight)
            Graphic.DrawString(onecol.PerCheckHdr, Head2Font, Brushes.Black, drwRect, sf)
            drwRect = New RectangleF(onecol.YearEndStart, y, onecol.YearEndWidth, lineheight)
            Graphic.DrawString(onecol.YearEndHdr, Head2Font, Brushes.Black, drwRect, sf)
        Next

        y += 1.5 * lineheight
        sf.Dispose()
        Head1Font.Dispose()
        Head2Font.Dispose()
        Return y
    End Function
    ''' <summary>
    ''' Lays out as many identical column sets as fit across the margin width. Measuring "M" and
    ''' "MM" separates the width of one character, DiffPitch, from the fixed extra the measurement
    ''' includes, ColPad = 2*M - MM. Each field is its length in characters times DiffPitch plus
    ''' ColPad. Offsets are computed on BaseCol relative to 0, so the template passed in is changed
    ''' too, and each clone then gets absolute positions.
    ''' </summary>
    Private Function LayOutCols(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef Head2Font As Font, ByVal BaseCol As Col) As List(Of W4.Col)
        Dim AmtFieldLen As Single = e.Graphics.MeasureString("M", Head2Font).Width
        Dim AllowFieldLen As Single = e.Graphics.MeasureString("MM", Head2Font).Width
        Dim DiffPitch As Single = AllowFieldLen - AmtFieldLen

        Dim ColPad As Single = 2 * AmtFieldLen - AllowFieldLen
        Dim ExtraSpace As Single
        Dim BoundsWidth As Single = e.MarginBounds.Width
        LayOutCols = New List(Of W4.Col)
        Dim onecol As W4.Col
        Dim MinColWidth As Single
        Dim LeftPos As Single = 0

        BaseCol.Allow1Width = BaseCol.Allow1Len * DiffPitch + ColPad
        BaseCol.Allow2Start = LeftPos
        LeftPos += BaseCol.Allow1Width + ColPad

        If BaseCol.Allow2Len > 0 Then
            BaseCol.Allow2Width = BaseCol.Allow1Width
            BaseCol.Allow2Start = LeftPos
            LeftPos += BaseCol.Allow1Width + ColPad
        Else
            BaseCol.Allow2Width = 0
        End If

        BaseCol.PerCheckWidth = BaseCol.PerCheckLen * DiffPitch + ColPad
        BaseCol.PerCheckStart = LeftPos
        LeftPos += BaseCol.PerCheckWidth + ColPad

        BaseCol.YearEndWidth = BaseCol.YearEndLen * DiffPitch + ColPad
        BaseCol.YearEndStart = LeftPos
        LeftPos += BaseCol.YearEndWidth

        MinColWidth = LeftPos

        ' The first set is always added; more are added while another full set fits. For example,
        ' with width 650, set width 200 and ColPad 10, sets fit at 0, 210 and 420, and a fourth
        ' would end at 830. So three are used, ending at 620 and leaving 30.
        onecol = BaseCol.Clone
        LayOutCols.Add(onecol)
        LeftPos += ColPad
        Do While LeftPos + MinColWidth <= e.MarginBounds.Width
            onecol = BaseCol.Clone
            LayOutCols.Add(onecol)
            LeftPos += MinColWidth + ColPad
        Loop
        LeftPos -= ColPad
        ExtraSpace = e.MarginBounds.Width - LeftPos

        ' The leftover width divided among the gaps becomes the new gap: 30 / 2 = 15 in that
        ' example, so the sets start 215 apart from the left margin.
        ColPad = ExtraSpace / (LayOutCols.Count - 1)

        LeftPos = e.MarginBounds.Left
        Dim n As Integer
        ' Clones are separate objects, so each keeps its own absolute positions while holding the
        ' template's widths and headers.
        For n = 0 To LayOutCols.Count - 1
            onecol = LayOutCols.Item(n)
            onecol.StartPos = LeftPos
            If onecol.Allow2Len > 0 Then
                onecol.Allow2Start = LeftPos + BaseCol.Allow2Start
            End If
            onecol.PerCheckStart = LeftPos + BaseCol.PerCheckStart
            onecol.YearEndStart = LeftPos + BaseCol.YearEndStart
            LeftPos += MinColWidth + ColPad
        Next
    End Function
    ''' <summary>
    ''' Builds each report type's column template once from the tax in the group's first row, which
    ''' exists because CalculateButton_Click removed empty groups. The New York City group is
    ''' appended after its state group, so StateRptCol already exists when the city template, which
    ''' is that same object, is taken from it.
    ''' </summary>
    Private Sub PrintDoc_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles W4PrintDocument.BeginPrint
        Dim Amt As Double = 0
        For Each grp As W4.W4Group In W4Report
            Amt = grp.Amounts(0).Tax
            Select Case grp.GroupType
                Case CalcType.Fed
                    If FedRptCol Is Nothing Then BuildFedRptCol(Amt)
                Case CalcType.State
                    If StateRptCol Is Nothing Then BuildStateRptCol(Amt)
                Case CalcType.City
                    If CityRptCol Is Nothing Then CityRptCol = BuildCityRptCol(Amt)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Resets the print position so the next preview or print starts on page 1 with the first
    ''' group.
    ''' </summary>
    Private Sub PrintDoc_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles W4PrintDocument.EndPrint
        PageNum = 0
        ResultsPrinted = 0
        W4ReportIndex = 0
    End Sub
    Private Sub BuildFedRptCol(ByVal amt As Double)
        FedRptCol = BuildOneAllowCol(amt)
    End Sub
    ''' <summary>
    ''' MS uses an exempt-dollar-amount column, states with two allowance fields get two allowance
    ''' columns, and all others get one.
    ''' </summary>
    Private Sub BuildStateRptCol(ByVal amt As Double)
        If Engine.StateTaxObj.TaxObjId = pbTaxObjId.MS Then
            StateRptCol = BuildExAmtCol(amt)
        ElseIf Engine.StAllowFieldCount = 2 Then
            StateRptCol = BuildTwoAllowCol(amt)
        Else
            StateRptCol = BuildOneAllowCol(amt)
        End If
    End Sub
    Private Function BuildOneAllowCol(ByVal amt As Double) As W4.Col
        BuildOneAllowCol = New W4.Col
        BuildAmtCol(BuildOneAllowCol, amt)
        BuildOneAllowCol.Alw1Hdr1 = ""
        BuildOneAllowCol.Alw1Hdr2 = "Alw"
        BuildOneAllowCol.Allow1Len = 3
    End Function
    Private Function BuildTwoAllowCol(ByVal amt As Double) As W4.Col
        BuildTwoAllowCol = New W4.Col
        BuildAmtCol(BuildTwoAllowCol, amt)
        BuildTwoAllowCol.Alw1Hdr1 = "Per"
        BuildTwoAllowCol.Alw1Hdr2 = "Alw"
        BuildTwoAllowCol.Alw2Hdr1 = "Add"
        BuildTwoAllowCol.Alw2Hdr2 = "Alw"
        BuildTwoAllowCol.Allow1Len = 3
        BuildTwoAllowCol.Allow2Len = 3
    End Function
    Private Function BuildCityRptCol(ByVal amt As Double) As W4.Col
        BuildCityRptCol = StateRptCol
    End Function
    Private Function BuildExAmtCol(ByVal amt As Double) As W4.Col
        BuildExAmtCol = New W4.Col
        BuildAmtCol(BuildExAmtCol, amt)
        BuildExAmtCol.Alw1Hdr1 = "Exempt"
        BuildExAmtCol.Alw1Hdr2 = "$Amount"
        BuildExAmtCol.Allow1Len = 7
    End Function
    ''' <summary>
    ''' Sizes the per-check and year-end fields from the amount formatted with two decimals. "12.34"
    ''' (5 characters) gives 7 and 6, "1,234.56" (8) gives 9 and 8, and anything longer uses its own
    ''' length and one less. onecol is a class instance, so these changes reach the caller's Col.
    ''' </summary>
    Private Sub BuildAmtCol(ByVal onecol As W4.Col, ByVal Amt As Double)
        Dim LenTax As String = ""
        LenTax = String.Format("{0:N2}", Amt)
        Select Case LenTax.Length
            Case Is <= 7
                onecol.PerCheckLen = 7
                onecol.YearEndLen = 6
                onecol.PerCheckHdr = "per-Chk"
                onecol.YearEndHdr = "Yr-End"
            Case Is <= 9
                onecol.PerCheckLen = 9
                onecol.YearEndLen = 8
                onecol.PerCheckHdr = "per-Check"
                onecol.YearEndHdr = "Year-End"
            Case Else
                onecol.PerCheckLen = LenTax.Length
                onecol.YearEndLen = LenTax.Length - 1
                onecol.PerCheckHdr = "per-Check"
                onecol.YearEndHdr = "Year-End"
        End Select
    End Sub
    ''' <summary>
    ''' Limits the next check date to the engine's catalog year. The picker starts at today if that
    ''' falls in the year, else at 1 January. A change of value runs DateTimePicker_ValueChanged,
    ''' which computes RemainigChecks.
    ''' </summary>
    Private Sub ConfigureDateTimePicker()
        Dim Yr As Integer = Engine.CatalogYear
        NextChkDateTimePicker.MaxDate = DateSerial(Yr, 12, 31)
        NextChkDateTimePicker.MinDate = DateSerial(Yr, 1, 1)
        If Now.Year = Yr Then
            NextChkDateTimePicker.Value = Now.Date
        Else
            NextChkDateTimePicker.Value = NextChkDateTimePicker.MinDate
        End If


    End Sub

    Private Sub DateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextChkDateTimePicker.ValueChanged
        ' Counts the days from the chosen date to 31 December inclusive. The pay interval in days
        ' is 52 / AnnualizationFactor * 7, so a factor of 26 gives 14. With 100 days, 100 / 14 =
        ' 7.14 truncates to 7, and adding 1 for the next check itself gives 8.
        Dim Days As Long = DateDiff(DateInterval.Day, NextChkDateTimePicker.Value, NextChkDateTimePicker.MaxDate) + 1
        RemainigChecks = Fix(Days / ((52 / Engine.PayPeriodMgr.AnnualizationFactor) * 7)) + 1
        RemainingChecksLabel.Text = RemainigChecks.ToString
    End Sub

    ''' <summary>
    ''' Clears the cached layouts when the printable area changed, so DoW4Header lays out columns
    ''' again for the new page; the Col templates are kept.
    ''' </summary>
    Private Sub PrinterToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrinterToolStripButton.Click
        Dim OldPrtArea As RectangleF = W4PrintDocument.DefaultPageSettings.PrintableArea

        W4PrintDialog.ShowDialog()
        If OldPrtArea <> W4PrintDocument.DefaultPageSettings.PrintableArea Then
            FedRptCols = Nothing
            StateRptCols = Nothing
            CityRptCols = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Margins is a class, so a clone is kept to compare against the settings after the dialog
    ''' closes.
    ''' </summary>
    Private Sub PageToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageToolStripButton.Click
        Dim OldPrtArea As RectangleF = W4PrintDocument.DefaultPageSettings.PrintableArea
        Dim OldMargins As System.Drawing.Printing.Margins = CType(W4PrintDocument.DefaultPageSettings.Margins.Clone, System.Drawing.Printing.Margins)

        PageSetupDialog1.ShowDialog()
        ' As with the printer button, layouts are rebuilt if the printable area or margins changed.
        If OldPrtArea <> W4PrintDocument.DefaultPageSettings.PrintableArea OrElse
            Not OldMargins.Equals(W4PrintDocument.DefaultPageSettings.Margins) Then
            FedRptCols = Nothing
            StateRptCols = Nothing
            CityRptCols = Nothing
        End If

    End Sub
    Private Sub QuitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Template and layout of one column set: header texts, field lengths in characters, and field
    ''' widths and starting x positions. In a template the starts are offsets from the set's left
    ''' edge; in the laid-out copies they are page positions. ColLen is the number of rows the set
    ''' holds on the current page.
    ''' </summary>
    Private Class Col
        Implements ICloneable

        Public Alw1Hdr1 As String
        Public Alw1Hdr2 As String
        Public Alw2Hdr1 As String
        Public Alw2Hdr2 As String
        Public StartPos As Single
        Public Width As Single
        Public Allow1Len As Integer
        Public Allow1Width As Single
        Public Allow2Len As Integer
        Public Allow2Width As Single
        Public Allow2Start As Single
        Public PerCheckLen As Integer
        Public PerCheckStart As Single
        Public PerCheckWidth As Single
        Public PerCheckHdr As String
        Public YearEndLen As Integer
        Public YearEndStart As Single
        Public YearEndWidth As Single
        Public YearEndHdr As String
        Public ColLen As Integer

        ''' <summary>
        ''' MemberwiseClone copies all fields, so later position changes on a clone leave the
        ''' template untouched.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function
    End Class

    ''' <summary>
    ''' Selects the calculator in DoCalcs, and the YTD box and column layout when printing.
    ''' </summary>
    Private Enum CalcType As Integer
        Fed = 0
        State = 1
        City = 2
    End Enum

    ''' <summary>
    ''' A structure, so each read from the list returns a copy; Amounts is a list reference, so rows
    ''' added through any copy land in the same list.
    ''' </summary>
    Private Structure W4Group
        Public GroupType As CalcType
        Public StatusDesc As String
        Public StatusCode As String
        Public Has2Allow As Boolean
        Public Name As String
        Public Amounts As List(Of WhLine)
    End Structure

    ''' <summary>
    ''' One table row: the first and second allowance counts and the per-check tax they produce;
    ''' Allow2 stays 0 outside the two-allowance grid.
    ''' </summary>
    Private Structure WhLine
        Public Allow1 As Integer
        Public Allow2 As Integer
        Public Tax As Double
    End Structure

End Class
