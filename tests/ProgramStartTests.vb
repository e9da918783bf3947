Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

Public Class ProgramStartTests
    <Fact>
    Public Sub MainStartsInDemoModeWithTheEngineStatesAndPayer()
        ' Recording today as the demo notice's date keeps that notice from showing while Main
        ' runs, and the states list is emptied so Main fills it afresh.
        altevia.PayBreezeII.My.MySettings.Default.DemoMsgDate = DateString
        pbGlobal.gValidStates.Clear()
        ' Main is called directly here, with no window, so this test checks only what it sets up
        ' in the globals.
        pbGlobal.Main()
        Assert.True(pbGlobal.IsDemo)
        Assert.Equal(1, pbGlobal.TheRegion)
        Assert.NotNull(pbGlobal.gEngine)
        ' The keys are compared as an ordered array, so the order in which Main adds the states
        ' matters as well as which ones it adds.
        Assert.Equal(New String() {"XX", "AZ", "CA"}, pbGlobal.gValidStates.Keys.ToArray)
        Assert.Equal("California", pbGlobal.StartState)
        Assert.Equal(altevia.PayBreezeII.My.MySettings.Default.CompanyName, pbGlobal.gPayer.Name)
    End Sub

    <Fact>
    Public Sub MainWindowCalculatesAPaycheckAsEarningsAreTyped()
        ' StartWithPaycheck sets a bi-weekly period with 40 hours at 25.00, so one period's
        ' earnings are 40 x 25 = 1,000.
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            Dim Engine = pbGlobal.gEngine
            Assert.Equal(1000.0, Engine.Earnings.TotalEarnings)
            ' 26,000 a year single: (26,000 - 16,100) x 10% = 990, / 26
            Assert.Equal(38.08, Engine.FedWH)
            ' Social Security at 6.2% of 1,000 is 62, and Medicare at 1.45% is 14.5.
            Assert.Equal(62.0, Engine.FedSSTax)
            Assert.Equal(14.5, Engine.FedMediCareTax)
            Assert.Equal(1000.0, Main.TotEarnPbROResults.ValueTextBox.DoubleValue)
            ' The window's result boxes must show the engine's own figures, so a change to either
            ' side is caught here.
            Assert.Equal(Engine.FedWH, Main.FedWHPbRWResults.ValueTextBox.DoubleValue)
            Assert.Equal(Engine.StWH, Main.StWHPbRWResults.ValueTextBox.DoubleValue)
            Assert.Equal(Engine.NetPay, Main.NetPayPbRWResults.ValueTextBox.DoubleValue, 2)
            ' Net pay is earnings less every tax taken, checked to two decimals so rounding in the
            ' engine does not fail the test.
            Assert.Equal(1000 - 38.08 - 62 - 14.5 - Engine.StWH - Engine.StLocTax1Tax, Engine.NetPay, 2)
        Finally
            ' The window is closed even when an assert fails, so it does not stay open into later
            ' tests.
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MainWindowRecalculatesWhenAllowancesAreTypedAndLeft()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Try
            ' The allowances editor is found by type inside the federal panel, and Single fails if
            ' that panel holds none or more than one.
            Dim Allowances As NumericUpDown = Main.FedFlowLayoutPanel.Controls.OfType(Of pbAllowances).Single.AllowNumericUpDown
            Allowances.Focus()
            ' Typing into the up-down's inner text box and then moving focus away makes it take
            ' the typed value, as a user leaving the field would.
            Allowances.Controls.OfType(Of TextBox).Single.Text = "2"
            Main.FedWHPbRWResults.ValueTextBox.Focus()
            Application.DoEvents()
            Assert.Equal(2D, Allowances.Value)
            Assert.Equal(2, pbGlobal.gEngine.FedAllowances)
            ' 26,000 - 2 x 4,300 = 17,400: 1,300 x 10% = 130, / 26
            Assert.Equal(5.0, pbGlobal.gEngine.FedWH)
        Finally
            Main.Close()
        End Try
    End Sub
End Class
