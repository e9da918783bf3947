Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

''' <summary>
''' The 401(k) assistant opened from the main window's 401(k) button on a 2,000.00 bi-weekly
''' paycheck (52,000 a year).
''' </summary>
Public Class Analyse401Tests
    ''' <summary>
    ''' Writes the company plan settings to the shared My.Settings.Default and clears catch-up
    ''' eligibility before opening the window, so each test starts from the same values even after
    ''' other tests changed them. MaxRate sets the table's top rate, giving rows 0 to MaxRate,
    ''' except that 0 runs to 15. Tiers 1 turns on the tier-1 match of 50% on up to 6% of pay; 0
    ''' leaves the match column at 0.
    ''' </summary>
    Private Shared Function StartWithPaycheck(ByVal MaxRate As Double, ByVal Tiers As Integer) As altevia.PayBreezeII.PayBreeze
        With altevia.PayBreezeII.My.MySettings.Default
            .CompanyMax401Rate = MaxRate
            .CompanyTierCount = Tiers
            .CompanyTier1Type = Plan401TierType.MatchType.MatchPercent
            .CompanyTier1Match = 50
            .CompanyTier1Max = 6
            .Apply401kLimits = True
        End With
        pbGlobal.gPayee.Catchup401Elegible = False
        Return ProgramStart.StartWithPaycheck("80")
    End Function

    ''' <summary>
    ''' The table's rows: rate, employee per check, employee per year, match per year, net pay.
    ''' </summary>
    Private Shared Function Rows(ByVal Assistant As Analyse401) As List(Of Double())
        ' Only a trailing percent sign is stripped. Double.Parse's default style accepts thousands
        ' separators, so "3,120.00" reads as 3120, but any other symbol in a cell throws
        ' FormatException.
        Dim Table As New List(Of Double())
        For Each Row As ListViewItem In Assistant.ResultsListView.Items
            Table.Add((From Cell As ListViewItem.ListViewSubItem In Row.SubItems Select Double.Parse(Cell.Text.TrimEnd("%"c))).ToArray)
        Next
        Return Table
    End Function

    ''' <summary>
    ''' The second action clicks the toolbar's 401(k) button. The first runs Answer on the open
    ''' assistant, then reads the rows and closes it, so any change Answer makes, such as a tier
    ''' saved from Setup, shows in the returned table. Table stays Nothing unless that handler ran.
    ''' </summary>
    Private Shared Function OpenAssistant(ByVal Main As altevia.PayBreezeII.PayBreeze, ByVal Answer As Action(Of Analyse401)) As List(Of Double())
        Dim Table As List(Of Double()) = Nothing
        WhenShown(Of Analyse401)(Sub(Assistant)
                                     Answer(Assistant)
                                     Table = Rows(Assistant)
                                     Assistant.Close()
                                 End Sub, Sub() Main.RetirementToolStripButton.PerformClick())
        Return Table
    End Function

    <Fact>
    Public Sub AssistantTabulatesEachRateOnACopyOfThePaycheck()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck(10, 1)
        Try
            Dim Engine = pbGlobal.gEngine
            Dim NetPay As Double = Engine.NetPay
            Dim Table As List(Of Double()) = OpenAssistant(Main, Sub(Assistant)
                                                                 End Sub)
            ' Rates 0 through 10 make 11 rows, and each row's index equals its rate.
            Assert.Equal(11, Table.Count)
            ' The zero-rate row shows no contribution and the paycheck's own net pay. The cell
            ' holds two decimals, so the engine's figure is rounded before comparing.
            Assert.Equal(New Double() {0, 0, 0, 0, Math.Round(NetPay, 2)}, Table(0))
            ' 6% of 2,000 a check, 3,120 a year; half of it matched, up to 6% of 52,000
            Assert.Equal(New Double() {6, 120, 3120, 1560}, Table(6).Take(4).ToArray)
            Assert.True(Table(6)(4) < NetPay)
            ' The engine's net pay and its empty plan list are unchanged, so each row was worked
            ' out without touching the real paycheck.
            Assert.Equal(NetPay, Engine.NetPay)
            Assert.Equal(0, Engine.PreTaxPlans.Count)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SetupSavesTiersThatTheAssistantThenUses()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck(10, 0)
        Try
            Dim Before As Double() = Nothing
            Dim Table As List(Of Double()) = OpenAssistant(Main, Sub(Assistant)
                                                                 ' Read before Setup opens, while no tier is
                                                                 ' configured, to compare against the table after the
                                                                 ' new tier is saved.
                                                                 Before = Rows(Assistant)(6)
                                                                 ' The setup dialog is opened from the assistant's
                                                                 ' own button and confirmed with OK; the outer
                                                                 ' handler's Rows call then reads the table the new
                                                                 ' tier produced.
                                                                 WhenShown(Of Setup401Limits)(Sub(Setup)
                                                                                                  Setup.SingleMatchRadioButton.Checked = True
                                                                                                  Setup.PercentRadioButton.Checked = True
                                                                                                  Setup.txtT1Match.Text = "100"
                                                                                                  Setup.txtT1Max.Text = "4"
                                                                                                  Setup.CmdOk.PerformClick()
                                                                                              End Sub, Sub() Assistant.SetupButton.PerformClick())
                                                             End Sub)
            Assert.Equal(0, Before(3))
            ' All of the first 4% of 52,000 is matched
            Assert.Equal(2080, Table(6)(3))
            ' The tier is also stored on the shared payer, not only shown in the table.
            Assert.Equal(1, pbGlobal.gPayer.TiersCount)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SetupKeepsApply401kLimitsUnticked()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck(10, 0)
        Try
            ' Set after StartWithPaycheck, which sets it to True, so the setup dialog has to show
            ' the stored False.
            altevia.PayBreezeII.My.MySettings.Default.Apply401kLimits = False
            ' Starts as True so the assert fails if the setup handler never ran.
            Dim Ticked As Boolean = True
            OpenAssistant(Main, Sub(Assistant)
                                    WhenShown(Of Setup401Limits)(Sub(Setup)
                                                                     Ticked = Setup.ApplyLimitsCheckBox.Checked
                                                                     Setup.CmdOk.PerformClick()
                                                                 End Sub, Sub() Assistant.SetupButton.PerformClick())
                                End Sub)
            Assert.False(Ticked)
            Assert.False(altevia.PayBreezeII.My.MySettings.Default.Apply401kLimits)
        Finally
            ' Put back to True for later tests that share the settings.
            altevia.PayBreezeII.My.MySettings.Default.Apply401kLimits = True
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub YearlyContributionStopsAtTheLimitRaisedByCatchupWhenEligible()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck(60, 0)
        Try
            Dim Table As List(Of Double()) = OpenAssistant(Main, Sub(Assistant)
                                                                 End Sub)
            ' 60% of 52,000 is 31,200: over the 24,500 limit, within 24,500 + 8,000
            Assert.Equal(New Double() {60, 1200, 24500}, Table(60).Take(3).ToArray)
            ' Eligibility is read when the assistant opens, so only the second opening shows the
            ' raised limit.
            pbGlobal.gPayee.Catchup401Elegible = True
            Table = OpenAssistant(Main, Sub(Assistant)
                                        End Sub)
            ' With catch-up the cap is 24,500 + 8,000 = 32,500, which is above 31,200, so the full
            ' amount stands.
            Assert.Equal(31200, Table(60)(2))
        Finally
            pbGlobal.gPayee.Catchup401Elegible = False
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AStoredZeroMaximumRateRunsTheTableTo15Percent()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck(0, 0)
        Try
            Dim Table As List(Of Double()) = OpenAssistant(Main, Sub(Assistant)
                                                                 End Sub)
            ' A stored 0 is not taken as the top rate: rows run from 0 to 15, 16 in all, and row
            ' 15 holds rate 15.
            Assert.Equal(16, Table.Count)
            Assert.Equal(15, Table(15)(0))
        Finally
            Main.Close()
        End Try
    End Sub
End Class
