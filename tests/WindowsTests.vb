Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Altevia.TaxEngine.pbInterfaces
Imports Xunit

Public Class WindowsTests
    <Fact>
    Public Sub RevisionHistoryListsTheShippedRevisions()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            ' Demo mode disables the menu item; its handler still opens the window.
            Assert.False(Main.RevisionHistoryToolStripMenuItem.Enabled)
            ' The menu item is disabled, so a click would do nothing; its private handler is
            ' called by reflection with no sender.
            GetType(altevia.PayBreezeII.PayBreeze).GetMethod("RevisionHistoryToolStripMenuItem_Click_1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {Nothing, EventArgs.Empty})
            ' Single fails unless exactly one revision history window is open.
            Dim Hist As RevHist = Application.OpenForms.OfType(Of RevHist).Single
            Try
                ' The cell texts are read in the panel's control order, which is the order the
                ' window added them.
                Dim Cells() As String = Hist.RevTableLayoutPanel.Controls.Cast(Of Control).Select(Function(Cell) Cell.Text).ToArray
                Assert.Equal(4, Cells.Length)
                ' The first three cells hold the revision code, its scope and its date; the fourth
                ' holds the description.
                Assert.Equal({"2026-01", "All", "2026-01-01"}, Cells.Take(3))
                Assert.StartsWith("The 2026 sample catalog", Cells(3))
            Finally
                Hist.Close()
            End Try
        Finally
            Main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The picker's Load reads TaxWrapper.AllCatalogRevisions, which loads each catalog from beside
    ''' TaxCatalog.dll, also when the running executable is the test host elsewhere. The picker is
    ''' not shown, so that list is handed to it, and the main window's part after the dialog is not
    ''' reached here.
    ''' </summary>
    <Fact>
    Public Sub CatalogPickerListsTheRevisionsAndGivesTheChosenOne()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            Using Picker As New Revisions
                ' The engine's catalog list is grouped by year, one inner list per year.
                Dim AllRevisions As List(Of List(Of ICatalogRevision)) = pbGlobal.gEngine.AllCatalogRevisions
                ' Single shows there is exactly one year holding exactly one revision, 2026-01.
                Assert.Equal({"2026-01"}, AllRevisions.Single.Select(Function(Revision) Revision.RevisionCode))
                ' The list is handed in directly because the picker's Load, which would read it,
                ' does not run on a form never shown.
                Picker.ListRevisions(AllRevisions)
                Dim Year As TreeNode = Picker.RevisionsTreeView.Nodes.Cast(Of TreeNode).Single
                Assert.Equal("2026", Year.Text)
                Dim Rev As Revisions.Node = Year.Nodes.Cast(Of Revisions.Node).Single
                ' The revision in use starts chosen; a year cannot be.
                Assert.Same(Rev, Picker.RevisionsTreeView.SelectedNode)
                Picker.RevisionsTreeView.SelectedNode = Year
                ' With a year node selected, OK is disabled; choosing the revision node again
                ' enables it.
                Assert.False(Picker.OK_Button.Enabled)
                Picker.RevisionsTreeView.SelectedNode = Rev
                ' The picker is not shown, so its OK button takes no click: its handler is called.
                GetType(Revisions).GetMethod("OK_Button_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Picker, {Nothing, EventArgs.Empty})
                Assert.Equal(DialogResult.OK, Picker.DialogResult)
                ' After OK, the picker's chosen node carries the revision code and its date.
                Assert.Equal("2026-01", Picker.selectednode.Rev)
                Assert.Equal(#1/1/2026#, Picker.selectednode.impdate)
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OtherPeriodOfThreeWeeksChangesThePeriodAndTheTaxes()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            ' 120 hours at 25.00 makes 3,000 for the period.
            EnterEarnings(Main, "120")
            WhenShown(Of OtherPayPeriodDialog)(Sub(Dlg)
                                                   Dlg.QuantityTextBox.Text = "3"
                                                   Dlg.WeeksRadioButton.Checked = True
                                                   Dlg.OK_Button.PerformClick()
                                               End Sub, Sub() Main.PeriodComboBox.SelectedIndex = pbPeriodWorked.Other)
            Assert.Equal("3 Weeks", Main.PeriodComboBox.Text)
            ' Three weeks give 52 / 3 periods a year, so 3,000 per period annualizes to 52,000.
            Assert.Equal(52 / 3, pbGlobal.gEngine.PayPeriodMgr.AnnualizationFactor, 6)
            ' 52,000 a year single: 1,240 + (52,000 - 16,100 - 12,400) x 12% = 4,060, / (52 / 3)
            Assert.Equal(234.23, pbGlobal.gEngine.FedWH)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ShowCalculationOfFederalWithholdingOpensTheViewerWithItsLines()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            EnterEarnings(Main, "40")
            Dim Lines() As String = Nothing, Shown As String = Nothing
            WhenShown(Of TaxTableViewer)(Sub(Viewer)
                                             ' The calculation lines are read while the viewer is
                                             ' still open, right after the click has run the
                                             ' calculation.
                                             Lines = Main.FedWHPbRWResults.LowLevelTax.CalcDesc
                                             Shown = Viewer.ResultsRichTextBox.Text
                                             Viewer.Close()
                                         End Sub, Sub() Main.FedWHPbRWResults.ShowCalculationToolStripMenuItem.PerformClick())
            Assert.NotEmpty(Lines)
            ' The viewer's text is split into lines after its carriage returns are dropped, and
            ' only its first lines must match, so it may show more after them.
            Assert.Equal(Lines, Shown.Replace(vbCr, "").Split(CChar(vbLf)).Take(Lines.Length))
        Finally
            Main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' EnterEarnings fills in the same paycheck as StartWithPaycheck, but on a window that is
    ''' already open.
    ''' </summary>
    Private Sub EnterEarnings(ByVal Main As altevia.PayBreezeII.PayBreeze, ByVal Hours As String)
        Main.PeriodComboBox.SelectedIndex = pbPeriodWorked.BiWeekly
        Dim Line As pbEarnLine = pbGlobal.gEarnLines(0)
        Line.DescTextBox.Text = "Regular"
        Line.HoursPbNumTextBox.Text = Hours
        Line.RatePbNumTextBox.Text = "25.00"
        Application.DoEvents()
    End Sub
End Class
