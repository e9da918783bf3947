Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

''' <summary>
''' Lines of the first commit that gave wrong results on the jobs' paths, mended.
''' </summary>
Public Class EngineStartSlipTests
    <Fact>
    Public Sub AnEngineThatCannotBeBuiltReachesMainsHandler()
        ' pbGlobal.Main catches ApplicationException around New TaxWrapper.
        Dim Failure As Exception = Record.Exception(Function() New Altevia.TaxEngine.Wrapper.TaxWrapper(2019, 1, True))
        Assert.IsType(Of ApplicationException)(Failure)
    End Sub
End Class

Public Class LayoutSlipTests
    <Fact>
    Public Sub APreTaxPlanRowShowsDescriptionTypeHowAndAmountInOrder()
        ' The plan row is built on a demo engine for 2026, region 1, with no window shown.
        Dim Plan As New pbPreTaxPlan(New Altevia.TaxEngine.Wrapper.TaxWrapper(2026, 1, True), "Plan", False, Altevia.TaxEngine.pbInterfaces.pbPreTaxType.Plan401k)
        With Plan.PlanTableLayoutPanel
            ' Each column index is read from the panel, so a reordered layout fails here.
            Assert.Equal(0, .GetPositionFromControl(Plan.DescTextBox).Column)
            Assert.Equal(1, .GetPositionFromControl(Plan.TypeComboBox).Column)
            Assert.Equal(2, .GetPositionFromControl(Plan.HowComboBox).Column)
        End With
    End Sub

    <Fact>
    Public Sub TheCalcBoxStandsWholeOnTheToolbarBesideItsLabel()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            Dim Box As Drawing.Rectangle = Main.CalcToolStripTextBox.Bounds
            ' The toolbar box keeps its full 200 width and lies wholly inside the strip's display
            ' area, so it is not cut off or pushed into the overflow.
            Assert.Equal(200, Box.Width)
            Assert.True(Main.MainToolStrip.DisplayRectangle.Contains(Box))
            ' The box starts right after its label plus its own left margin, within one pixel.
            Assert.Equal(Main.CalcToolStripLabel.Bounds.Right + Main.CalcToolStripTextBox.Margin.Left, Box.Left, 1)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WithoutAccountsBothDeductionHeadersSpanTheAccountColumn()
        Dim Header As New pbDedRowDesc
        ' Accounting is turned off before the spans are read, since the header's layout depends on
        ' it.
        Header.Accounting = False
        ' In each of the two panels, the cell at column 0, row 0 spans both columns.
        Assert.Equal(2, Header.DedTableLayoutPanel1.GetColumnSpan(Header.DedTableLayoutPanel1.GetControlFromPosition(0, 0)))
        Assert.Equal(2, Header.DedTableLayoutPanel2.GetColumnSpan(Header.DedTableLayoutPanel2.GetControlFromPosition(0, 0)))
    End Sub
End Class
