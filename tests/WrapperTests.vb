Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper
Imports Xunit

''' <summary>
''' Paychecks calculated through TaxWrapper with the 2026 catalog in demo mode.
''' </summary>
Public Class WrapperTests
    ''' <summary>
    ''' Each test gets its own demo engine for 2026, region 1, bi-weekly, in state XX, so no test
    ''' sees another's earnings or plans.
    ''' </summary>
    Private Shared Function NewBiweeklyEngine() As TaxWrapper
        Dim Engine As New TaxWrapper(2026, 1, True)
        Engine.PayPeriodMgr.Period = pbPeriodWorked.BiWeekly
        Engine.SelectState("XX")
        Return Engine
    End Function

    <Fact>
    Public Sub NetPayTakesTaxesA401kPlanAndAfterTaxDeductions()
        Dim Engine As TaxWrapper = NewBiweeklyEngine()
        ' Two lines are added, giving total earnings of 2,000.
        Engine.Earnings.Add(1500)
        Engine.Earnings.Add(500)
        ' The plan takes 5% of 2,000, which is 100.
        Dim Plan As IPreTaxPlan = Engine.PreTaxPlans.AddPlan("401(k)", 0.05, 0, pbPreTaxType.Plan401k)
        Engine.OtherAfterTaxDeds = 25
        Engine.Calculate()
        Assert.Equal(100.0, Plan.Amount)
        Assert.Equal(100.0, Engine.PreTaxRetirementTotal)
        ' The plan leaves federal wages at 1,900 (49,400 a year), not Social Security's or Medicare's.
        Assert.Equal(Math.Round((1240 + (49400 - 28500) * 0.12) / 26, 2), Engine.FedWH)
        Assert.Equal(124.0, Engine.FedSSTax)
        ' Medicare is 1.45% of 2,000, or 29, and the after-tax deductions take 25 more.
        Assert.Equal(2000 - 100 - Engine.FedWH - 124 - 29 - 25, Engine.NetPay, 2)
        Engine.PreTaxPlans.RemovePlan(Plan)
        Engine.Calculate()
        Assert.Equal(0, Engine.PreTaxPlans.Count())
        ' Without the plan, 2,000 a period is 52,000 a year: 1,240 + (52,000 - 28,500) x 12% =
        ' 4,060, and 4,060 / 26 = 156.15.
        Assert.Equal(156.15, Engine.FedWH)
    End Sub

    <Fact>
    Public Sub A401kPlanStopsAtTheYearsLimit()
        Dim Engine As TaxWrapper = NewBiweeklyEngine()
        Engine.Earnings.Add(2000)
        Dim Plan As IPreTaxPlan = Engine.PreTaxPlans.AddPlan("401(k)", 0.5, 0, pbPreTaxType.Plan401k)
        ' With 24,000 already paid in this year, only 500 of the 1,000 asked for (50% of 2,000)
        ' fits under the limit.
        Engine.PreTaxPlans.YTDPlan401kContribution = 24000
        Engine.Calculate()
        Assert.Equal(500.0, Plan.Amount)
        ' With the limit turned off, the plan takes the full 50%.
        Engine.Apply401kLimits = False
        Engine.Calculate()
        Assert.Equal(1000.0, Plan.Amount)
    End Sub

    <Fact>
    Public Sub AnEarningsLineExcludedFromFederalWithholding()
        Dim Engine As TaxWrapper = NewBiweeklyEngine()
        Engine.Earnings.Add(2000)
        Dim Bonus As IEarningsLine = Engine.Earnings.Add(600)
        ' Excluding the bonus from federal withholding leaves Social Security on all 2,600: 6.2% x
        ' 2,600 = 161.2.
        Bonus.Exclude(pbExclude.FedXWH)
        Engine.Calculate()
        Assert.Equal(2000.0, Engine.FedWHTaxableEarn)
        Assert.Equal(156.15, Engine.FedWH)
        Assert.Equal(161.2, Engine.FedSSTax)
        Bonus.IncludeOne(pbExclude.FedXWH)
        ' The bonus is included again and given a flat rate: 22% of 600 = 132, added to
        ' withholding on the other 2,000.
        Bonus.FedFlatRate = 0.22
        Engine.Calculate()
        ' The line is taxed apart at the flat rate.
        Assert.Equal(2000.0, Engine.FedWHTaxableEarn)
        Assert.Equal(156.15 + 132, Engine.FedWH, 2)
    End Sub

    <Fact>
    Public Sub LockedNetPayGrossesTheEarningsUp()
        Dim Engine As TaxWrapper = NewBiweeklyEngine()
        Engine.Earnings.Add(1000)
        ' Setting NetPay locks it, and Calculate then raises the earnings to reach 2,000 net from
        ' the 1,000 entered.
        Engine.NetPay = 2000
        Engine.Calculate()
        Assert.True(Engine.NetPayLocked)
        Assert.Equal(2000.0, Engine.NetPay)
        Engine.NetPayLocked = False
        ' Unlocking keeps the grossed-up earnings, so net pay stays at 2,000 to two decimals.
        Assert.Equal(2000.0, Engine.NetPay, 2)
        Assert.True(Engine.Earnings.TotalEarnings > 2000)
        Assert.Equal(-1, Engine.Earnings.GrossUpLine)
    End Sub
End Class
