Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

''' <summary>
''' The calculators and viewers the main window opens, each run from its place there on a paycheck.
''' </summary>
Public Class CalculatorTests
    ''' <summary>
    ''' Starts the main window with one biweekly earnings line of 40 hours at 25.00.
    ''' </summary>
    Private Shared Function Field(ByVal Obj As Object, ByVal Name As String) As Object
        ' Reads an instance field by name, public or not. GetField returns Nothing when the name
        ' is missing or belongs to a property, and GetValue then throws NullReferenceException.
        ' Private fields declared on a base class are not found through the object's own type.
        Return Obj.GetType.GetField(Name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Obj)
    End Function

    ''' <summary>
    ''' Runs a private or protected method, as a click or key the program handles would.
    ''' </summary>
    Private Shared Sub Invoke(ByVal Obj As Object, ByVal Name As String, ByVal ParamArray Args() As Object)
        ' GetMethod throws AmbiguousMatchException if the name is overloaded. An exception raised
        ' inside the method arrives wrapped in a TargetInvocationException.
        Obj.GetType.GetMethod(Name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Obj, Args)
    End Sub

    <Fact>
    Public Sub W4TableRowForTheCurrentAllowancesIsTheFederalWithholding()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            ' Single throws unless the federal panel holds exactly one allowances control. 2 is
            ' the allowance count whose W4 row is checked below.
            Main.FedFlowLayoutPanel.Controls.OfType(Of pbAllowances).Single.AllowNumericUpDown.Value = 2
            Dim Rows As New Dictionary(Of Integer, Double)
            WhenShown(Of W4)(Sub(Dlg)
                                 WhenShown(Of PrintPreviewDialog)(Sub(Preview)
                                                                     ' W4Report is walked by reflection. For the Federal
                                                                     ' group whose StatusCode is S, each row's Tax is
                                                                     ' stored under its Allow1 count, so Rows(2) is the
                                                                     ' table's figure for 2 allowances.
                                                                     For Each Grp As Object In DirectCast(Field(Dlg, "W4Report"), IEnumerable)
                                                                         If Field(Grp, "Name").ToString = "Federal" AndAlso Field(Grp, "StatusCode").ToString = "S" Then
                                                                             For Each Row As Object In DirectCast(Field(Grp, "Amounts"), IEnumerable)
                                                                                 Rows(CInt(Field(Row, "Allow1"))) = CDbl(Field(Row, "Tax"))
                                                                             Next
                                                                         End If
                                                                     Next
                                                                     Preview.Close()
                                                                 End Sub, Sub() Dlg.CalculateButton.PerformClick())
                                 Dlg.Close()
                             End Sub, Sub() Main.W4ToolStripButton.PerformClick())
            ' 26,000 - 2 x 4,300 = 17,400: 1,300 x 10% = 130, / 26
            Assert.Equal(5.0, Main.FedWHPbRWResults.ValueTextBox.DoubleValue)
            ' The report's row for 2 allowances must equal the 5.00 the main window shows.
            Assert.Equal(Main.FedWHPbRWResults.ValueTextBox.DoubleValue, Rows(2))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub W4ReportIsPreparedForTheNameTypedInTheDialog()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            ' The payee's name is emptied so the first header is drawn without one, and the typed
            ' name is the only change between the two drawings.
            pbGlobal.gPayee.Name = ""
            Dim Pages As New List(Of String)
            ' The page header's left part, where "Prepared for:" goes; the page number is on the right.
            Dim Header As Action(Of W4) = Sub(Dlg)
                                              Using Page As New System.Drawing.Bitmap(850, 300), G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Page)
                                                  G.Clear(System.Drawing.Color.White)
                                                  ' DoPageHeader is called directly on an 850 x 300
                                                  ' page with 50-pixel margins, so no print preview is
                                                  ' needed.
                                                  Invoke(Dlg, "DoPageHeader", New System.Drawing.Printing.PrintPageEventArgs(G, New System.Drawing.Rectangle(50, 50, 750, 200), New System.Drawing.Rectangle(0, 0, 850, 300), New System.Drawing.Printing.PageSettings))
                                                  ' The red level of every pixel in the 300 x 300
                                                  ' top-left corner is joined into one string. On the
                                                  ' white page any drawn text changes it, so two
                                                  ' different strings mean the header changed.
                                                  Pages.Add(String.Concat(From X In Enumerable.Range(0, 300), Y In Enumerable.Range(0, 300) Select Ink = Page.GetPixel(X, Y).R))
                                              End Using
                                          End Sub
            WhenShown(Of W4)(Sub(Dlg)
                                 Header(Dlg)
                                 Dlg.NameTextBox.Text = "Jane Doe"
                                 Header(Dlg)
                                 Dlg.Close()
                             End Sub, Sub() Main.W4ToolStripButton.PerformClick())
            ' The second header differs from the first, so the name typed into the dialog reaches
            ' the header without reopening the dialog.
            Assert.NotEqual(Pages(0), Pages(1))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EarnOptExclusionFromFederalWithholdingLowersFederalTaxableEarnings()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Dim State As Integer = Main.StateComboBox.SelectedIndex
        ' mReadOnly is a private field of UserDataList, set directly to make the earnings types
        ' list act as read-only. The list is shared, so Finally clears the flag again.
        Dim ReadOnlyFlag As Reflection.FieldInfo = GetType(altevia.PayBreezeII.UserDataClasses.UserDataList).GetField("mReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            Dim Line As pbEarnLine = pbGlobal.gEarnLines(1)
            Line.DescTextBox.Text = "Calc test tips"
            Line.RatePbNumTextBox.Text = "200.00"
            ' DoEvents lets the typed values be processed before the taxable earnings are read.
            Application.DoEvents()
            ' 1,200 is the 1,000 of regular pay plus the 200 of the new line.
            Assert.Equal(1200.0, pbGlobal.gEngine.FedWHTaxableEarn)
            WhenShown(Of EarnOpt)(Sub(Dlg)
                                      ' Item 0 of the federal list is the withholding exclusion,
                                      ' as the FedXWH check on the saved type confirms. Ticking it
                                      ' takes the 200 out of federal taxable earnings, leaving
                                      ' 1,000.
                                      Dlg.FedCheckedListBox.SetItemChecked(0, True)
                                      Dlg.CloseButton.PerformClick()
                                  End Sub, Sub() Invoke(Main, "OnEarnOptDialogRequested", Line.OptLabel, EventArgs.Empty))
            Assert.Equal(1000.0, pbGlobal.gEngine.FedWHTaxableEarn)
            Assert.Equal("Yes", Line.OptLabel.Text)
            Assert.True(pbGlobal.gEarnTypes.GetRow("Calc test tips").FedXWH)
            ' A read-only earnings file locks the options, also where the state has no employee taxes.
            Main.StateComboBox.SelectedIndex = 0
            ReadOnlyFlag.SetValue(pbGlobal.gEarnTypes, True)
            Dim Locked As Boolean
            WhenShown(Of EarnOpt)(Sub(Dlg)
                                      ' Counts as locked only if both the imputed panel and the
                                      ' federal group are disabled.
                                      Locked = Not Dlg.ImputedPanel.Enabled AndAlso Not Dlg.FedGroupBox.Enabled
                                      Dlg.CloseButton.PerformClick()
                                  End Sub, Sub() Invoke(Main, "OnEarnOptDialogRequested", Line.OptLabel, EventArgs.Empty))
            Assert.True(Locked)
        Finally
            ' Clears the shared list's read-only flag, restores the state and drops the saved
            ' type, so later tests see the original data.
            ReadOnlyFlag.SetValue(pbGlobal.gEarnTypes, False)
            Main.StateComboBox.SelectedIndex = State
            pbGlobal.gEarnTypes.Remove("Calc test tips")
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EarnOptFlatRateOnTheNextLineWithholdsItAtTheSupplementalRate()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Before As Double = pbGlobal.gEngine.FedWH
            Dim Line As pbEarnLine = pbGlobal.gEarnLines(1)
            Line.DescTextBox.Text = "Calc test flat"
            Line.HoursPbNumTextBox.Text = "4"
            Line.RatePbNumTextBox.Text = "37.50"
            Application.DoEvents()
            WhenShown(Of EarnOpt)(Sub(Dlg)
                                      ' Supplemental is already chosen on the line before, so its handler does not run again.
                                      Dlg.NextButton.PerformClick()
                                      Dlg.FedFlatCheckBox.Checked = True
                                      Dlg.CloseButton.PerformClick()
                                  End Sub, Sub() Invoke(Main, "OnEarnOptDialogRequested", pbGlobal.gEarnLines(0).OptLabel, EventArgs.Empty))
            ' The regular pay's withholding plus 150 x 22%
            Assert.Equal(Before + 33.0, pbGlobal.gEngine.FedWH, 2)
        Finally
            pbGlobal.gEarnTypes.Remove("Calc test flat")
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EarnOptNextToAnEmptyLineLeavesThePreviousTypeAlone()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Line As pbEarnLine = pbGlobal.gEarnLines(1)
            Line.DescTextBox.Text = "Calc test next"
            Line.RatePbNumTextBox.Text = "5"
            WhenShown(Of EarnOpt)(Sub(Dlg)
                                      Dlg.NextButton.PerformClick()
                                      Dlg.ImputedCheckBox.Checked = True
                                      Dlg.CloseButton.PerformClick()
                                  End Sub, Sub() Invoke(Main, "OnEarnOptDialogRequested", Line.OptLabel, EventArgs.Empty))
            Assert.False(pbGlobal.gEarnTypes.GetRow("Calc test next").IsImputed)
        Finally
            pbGlobal.gEarnTypes.Remove("Calc test next")
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteEarningsTypesRemovesASavedType()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            pbGlobal.gEarnLines(1).DescTextBox.Text = "Calc test delete"
            pbGlobal.gEarnLines(1).RatePbNumTextBox.Text = "5"
            ' DoEvents lets the new type be saved to the auto-complete list before the list is
            ' checked.
            Application.DoEvents()
            Assert.Contains("Calc test delete", pbGlobal.gEarnTypes.AutoCompleteList.Cast(Of String))
            WhenShown(Of EarnTypeDelete)(Sub(Dlg)
                                             ' IndexOf returns -1 if the type is not listed, and
                                             ' SetItemChecked would then throw
                                             ' ArgumentOutOfRangeException.
                                             Dlg.DescCheckedListBox.SetItemChecked(Dlg.DescCheckedListBox.Items.IndexOf("Calc test delete"), True)
                                             Dlg.DeleteButton.PerformClick()
                                             Dlg.CloseButton.PerformClick()
                                         End Sub, Sub() Main.DeleteEarningsTypesToolStripMenuItem.PerformClick())
            Assert.DoesNotContain("Calc test delete", pbGlobal.gEarnTypes.AutoCompleteList.Cast(Of String))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteEarningsTypesRecalculatesTheClearedPaycheck()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            ' Only Close is clicked. The window starts with a paycheck, so a net pay of 0 shows
            ' the paycheck was cleared and recalculated when the dialog closed.
            WhenShown(Of EarnTypeDelete)(Sub(Dlg) Dlg.CloseButton.PerformClick(), Sub() Main.DeleteEarningsTypesToolStripMenuItem.PerformClick())
            Assert.Equal(0.0, Main.NetPayPbRWResults.ValueTextBox.DoubleValue)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GroupLifeImputesTheCoverageCostForTheAge()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Line As pbEarnLine = pbGlobal.gEarnLines(1)
            Line.DescTextBox.Text = "Calc test life"
            WhenShown(Of GroupLife)(Sub(Dlg)
                                        Dlg.CoveragePbNumTextBox.Text = "150000"
                                        ' Age item 4 carries the 0.10 rate used in the worked
                                        ' figure below.
                                        Dlg.AgeListBox.SelectedIndex = 4
                                        Dlg.OK_Button.PerformClick()
                                    End Sub, Sub() Invoke(Line.RatePbNumTextBox, "OnKeyPress", New KeyPressEventArgs(Chr(7))))
            ' (150,000 - 50,000) / 1,000 x 0.10 x 12 = 120 a year, / 26
            Assert.Equal(4.62, Line.Earnline.Amount)
            ' 120 / 26 = 4.615..., which rounds to 4.62. Hours are set to 1.00, so the line's
            ' amount equals that rate.
            Assert.Equal("1.00", Line.HoursPbNumTextBox.Text)
        Finally
            pbGlobal.gEarnTypes.Remove("Calc test life")
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GroupLifeRecalculatesWhenTheCoverageChanges()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Amount As Double
            WhenShown(Of GroupLife)(Sub(Dlg)
                                        ' Age item 5 carries 0.15, so 100 x 0.15 x 12 = 180, less
                                        ' the 60 contribution, gives 120. GtlAmount is read before
                                        ' Cancel, so the figure is checked without being applied.
                                        Dlg.AgeListBox.SelectedIndex = 5
                                        Dlg.AnnualContributionPbNumTextBox.Text = "60"
                                        Dlg.CoveragePbNumTextBox.Text = "150000"
                                        Amount = Dlg.GtlAmount
                                        Dlg.Cancel_Button.PerformClick()
                                    End Sub, Sub() Invoke(pbGlobal.gEarnLines(1).RatePbNumTextBox, "OnKeyPress", New KeyPressEventArgs(Chr(7))))
            ' (150,000 - 50,000) / 1,000 x 0.15 x 12 - 60
            Assert.Equal(120.0, Amount)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EqualsInANumberBoxEvaluatesALineReference()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Line As pbEarnLine = pbGlobal.gEarnLines(1)
            Line.DescTextBox.Text = "Calc test eval"
            WhenShown(Of EvalForm)(Sub(Dlg)
                                       Dlg.EvalTextBox.Text = "G1*1.5/40"
                                       Dlg.OK_Button.PerformClick()
                                   End Sub, Sub() Invoke(Line.RatePbNumTextBox, "OnKeyPress", New KeyPressEventArgs("="c)))
            Assert.Equal(37.5, Line.RatePbNumTextBox.DoubleValue)
        Finally
            pbGlobal.gEarnTypes.Remove("Calc test eval")
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CalculatorWorksOutParenthesesBeforeTheOperatorAfterThem()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            ' G1 is again 1,000: (1,000 + 150) / 2 = 575, whereas doing the division first would
            ' give 1,075.
            Main.CalcToolStripTextBox.Text = "(G1+150)/2"
            Main.CalcToolStripLabel.PerformClick()
            Assert.Equal("575", Main.CalcToolStripTextBox.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FederalTaxTablesShowAndCopyTheFederalTableLines()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Main.FederalTaxTablesToolStripMenuItem.PerformClick()
            ' The viewer is still open after the menu click returns; Single throws unless exactly
            ' one viewer is open.
            Dim Viewer As TaxTableViewer = Application.OpenForms.OfType(Of TaxTableViewer).Single
            ' Cleared first so text left over from earlier cannot satisfy the checks.
            Clipboard.Clear()
            Viewer.CopyToolStripButton.PerformClick()
            Dim Copied As String = Clipboard.GetText
            Viewer.Close()
            Assert.StartsWith("** Federal", Copied)
            ' Every line the federal object lists must appear somewhere in the copied text.
            For Each L As String In pbGlobal.gEngine.FedTaxObj.ViewTaxTables
                Assert.Contains(L, Copied)
            Next
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LockingNetPayHigherGrossesTheEarningsUp()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Box As TextBox = Main.NetPayPbRWResults.ValueTextBox
            ' The net pay box is focused, and pending messages processed, before Lock is clicked,
            ' so the lock applies to net pay.
            Box.Focus()
            Application.DoEvents()
            Main.LockToolStripButton.PerformClick()
            ' Grouped, as the box shows amounts of 1,000 or more.
            Box.Text = "1,000.00"
            Application.DoEvents()
            Assert.True(pbGlobal.gEngine.NetPayLocked)
            Assert.Equal("Un-Lock", Main.LockToolStripButton.Text)
            ' The box being typed into is not rewritten; once left, it shows the engine's net pay.
            Assert.Equal("1,000.00", Box.Text)
            Main.FedWHPbRWResults.ValueTextBox.Focus()
            Application.DoEvents()
            Assert.Equal("1000.00", Box.Text)
            Assert.Equal(1000.0, pbGlobal.gEngine.NetPay, 2)
            Dim GrossUp As pbEarnLine = pbGlobal.gEarnLines(1)
            Assert.Equal(altevia.PayBreezeII.My.MySettings.Default.GrossUpLineDesc, GrossUp.DescTextBox.Text)
            Assert.True(GrossUp.Earnline.Amount > 0)
            ' Total earnings are the 1,000 of regular pay plus whatever the gross-up line added.
            Assert.Equal(1000.0 + GrossUp.Earnline.Amount, pbGlobal.gEngine.Earnings.TotalEarnings, 2)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RightClickOnAResultBoxOpensItsLockAndCalculationMenu()
        ' A right-click opens the box's ContextMenu where it has one, before its ContextMenuStrip.
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Box As TextBox = Main.FedWHPbRWResults.ValueTextBox
            Assert.Same(Main.FedWHPbRWResults.ResultsContextMenu, Box.ContextMenuStrip)
            Assert.Null(GetType(Control).GetField("context_menu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResetFormClearsThePaycheckAndRestoresTheAllowances()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Allowances As pbAllowances = Main.FedFlowLayoutPanel.Controls.OfType(Of pbAllowances).Single
            ' Set to 2 first so the reset back to 0 can be seen.
            Allowances.AllowNumericUpDown.Value = 2
            Main.ResetFormToolStripMenuItem.PerformClick()
            Assert.Equal(0.0, pbGlobal.gEngine.Earnings.TotalEarnings)
            Assert.Equal("", pbGlobal.gEarnLines(0).HoursPbNumTextBox.Text)
            ' 0D is a Decimal, the type of NumericUpDown.Value, so Assert.Equal compares values of
            ' the same type.
            Assert.Equal(0D, Allowances.AllowNumericUpDown.Value)
            Assert.Equal(0.0, Main.NetPayPbRWResults.ValueTextBox.DoubleValue)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ADigitTypedInANumberBoxReplacesOnlyTheSelectionAndDropsASignItLandsBefore()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Box As pbNumTextBox = pbGlobal.gEarnLines(0).HoursPbNumTextBox
            Box.Text = "55.00"
            Box.Select(0, 1)
            ' With only the first 5 selected, the 3 replaces just that character.
            Invoke(Box, "OnKeyPress", New KeyPressEventArgs("3"c))
            Assert.Equal("35.00", Box.Text)
            Box.Text = "-5"
            Box.Select(0, 0)
            ' The caret sits before the minus sign, so the 3 goes in there and the sign is
            ' dropped, leaving 35.
            Invoke(Box, "OnKeyPress", New KeyPressEventArgs("3"c))
            Assert.Equal("35", Box.Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheEditionInTheBundledScriptFont()
        ' Opens the window without a paycheck, since the About box needs none.
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            Dim Edition As String = ""
            WhenShown(Of PbAbout)(Sub(About)
                                      ' A garbage collection while the box is open leaves its script font drawable.
                                      GC.Collect()
                                      GC.WaitForPendingFinalizers()
                                      About.Label1.Refresh()
                                      Edition = About.EditionLabel.Text
                                      About.OkButton.PerformClick()
                                  End Sub, Sub() Main.AboutPayBreezeIIToolStripMenuItem.PerformClick())
            Assert.Equal("Edition: " & pbGlobal.RegionIdStr & "; Tax Table Revision: 2026-01", Edition)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DumpTaxTablesShowsTheCheckedTablesWithTheirSupplementalRate()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            WhenShown(Of DumpTaxTables)(Sub(Dlg)
                                            ' Only the first entry in the state list is ticked.
                                            Dlg.StatesCheckedListBox.SetItemChecked(0, True)
                                            Dlg.OK_Button.PerformClick()
                                        End Sub, Sub() Main.DumpTaxTablesToolStripMenuItem.PerformClick())
            Dim Viewer As TaxTableViewer = Application.OpenForms.OfType(Of TaxTableViewer).Single
            Dim Text As String = Viewer.ResultsRichTextBox.Text
            Viewer.Close()
            Assert.Contains("** Federal", Text)
            Assert.Contains("Supplemental Rate: 22%", Text)
            Assert.Contains("Over $16,100.00: $0.00 plus 10%", Text)
            ' California is not among the ticked entries, so its block stays out of the dump.
            Assert.DoesNotContain("** California", Text)
            ' Each federal tax after withholding shows its table: Social Security's wage base and
            ' Medicare's rate.
            Assert.Contains("6.2% of wages up to $184,500.00 a year", Text)
            Assert.Contains("$0.00 plus 1.45%", Text)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub HelpContentsShowsTheHelpPageBesideTheProgram()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            Main.ContentsToolStripMenuItem.PerformClick()
            ' Clicking Contents sets the help path to the program's folder plus
            ' PBNetHelp\Index.html.
            Assert.Equal(altevia.PayBreezeII.My.MyProject.Application.Info.DirectoryPath & "\PBNetHelp\Index.html", Main.PBHelpProvider.HelpNamespace)
            ' Reading the file shows that it exists at that path and is the help index page.
            Assert.Contains("<title>PayBreeze II Help</title>", IO.File.ReadAllText(Main.PBHelpProvider.HelpNamespace))
        Finally
            Main.Close()
        End Try
    End Sub
End Class
