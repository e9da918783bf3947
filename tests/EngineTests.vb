Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper
Imports Xunit

''' <summary>
''' The tax engine as the program builds it without a licence file: the 2026 catalog in demo mode.
''' </summary>
Public Class EngineTests
    ''' <summary>
    ''' Every engine uses the same year and constructor arguments, which the class summary describes
    ''' as the catalog in demo mode. The period and state are set before the earnings are added and
    ''' Calculate runs, so each test starts from computed results.
    ''' </summary>
    Private Shared Function NewEngine(ByVal Period As pbPeriodWorked, ByVal State As String, ByVal ParamArray Amounts() As Double) As TaxWrapper
        Dim Engine As New TaxWrapper(2026, 1, True)
        Engine.PayPeriodMgr.Period = Period
        Engine.SelectState(State)
        ' Each amount becomes its own earnings entry; the tests here pass one amount each.
        For Each Amt As Double In Amounts
            Engine.Earnings.Add(Amt)
        Next
        Engine.Calculate()
        Return Engine
    End Function

    <Fact>
    Public Sub CatalogListsTheFederalOnlyArizonaAndCaliforniaEntries()
        Dim Engine As New TaxWrapper(2026, 1, True)
        Dim Abrs As New List(Of String)
        For Each Info As ITaxObjInfo In Engine.ValidStates
            Abrs.Add(Info.Abr)
        Next
        ' The federal-only entry "XX" comes first, followed by Arizona and then California.
        Assert.Equal(New String() {"XX", "AZ", "CA"}, Abrs.ToArray)
        Assert.Contains(2026, TaxWrapper.AvailableYears)
        Assert.Equal("2026-01", Engine.CatalogRevisions(0).RevisionCode)
    End Sub

    <Fact>
    Public Sub BiweeklyPaycheckWithholdsFederalSocialSecurityAndMedicare()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "XX", 2000)
        ' 52,000 a year single: 1,240 + 23,500 x 12% = 4,060, / 26
        Assert.Equal(156.15, Engine.FedWH)
        ' Social Security is 6.2% of the 2,000 check, which gives 124, and Medicare is 1.45%,
        ' which gives 29.
        Assert.Equal(124.0, Engine.FedSSTax)
        Assert.Equal(29.0, Engine.FedMediCareTax)
        Assert.Equal(0.0, Engine.StWH)
        ' The state amount is zero for "XX", so net pay is the gross less the three federal
        ' amounts, compared to two decimals.
        Assert.Equal(2000 - 156.15 - 124 - 29, Engine.NetPay, 2)
        ' A supplemental rate typed for Medicare, then typed back to the table's 1.45%, gives the table's rate again.
        Dim MC As Altevia.TaxEngine.TaxObjects.alteviaTax = DirectCast(Engine.FedTaxObj.EmployeeTaxes(3), Altevia.TaxEngine.TaxObjects.alteviaTax)
        MC.TaxDescription.UIPrompts.Add(New Altevia.TaxEngine.TaxObjects.alteviaPrompt(pbPromptType.SuppFixedPerPct, pbPromptSubType.Amount, pbPromptValueType.Rate, "Rate", 0.0145))
        MC.SetValueSize(0)
        MC.PromptValues(0) = 0.02
        Engine.Calculate()
        ' A 2% rate on the 2,000 check gives 40.
        Assert.Equal(40.0, Engine.FedMediCareTax)
        MC.PromptValues(0) = 0.0145
        Engine.Calculate()
        Assert.Equal(29.0, Engine.FedMediCareTax)
    End Sub

    <Fact>
    Public Sub AllowancesReduceFederalWagesAndAddedWithholdingIsAdded()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "XX", 2000)
        ' PromptValues(1) holds the allowance count and PromptValues(2) the added withholding per
        ' check, as the worked comment below shows.
        Engine.FedTaxObj.EmployeeTaxes(0).PromptValues(1) = 2
        Engine.FedTaxObj.EmployeeTaxes(0).PromptValues(2) = 10.0
        Engine.Calculate()
        ' 52,000 - 2 x 4,300 = 43,400: 1,240 + 14,900 x 12% = 3,028, / 26 = 116.46, plus 10
        Assert.Equal(126.46, Engine.FedWH)
        Assert.Equal(10.0, Engine.FedAddedWH)
    End Sub

    <Fact>
    Public Sub SocialSecurityStopsAtTheWageBaseAndTheSurtaxStartsAbove200000()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "XX", 2000)
        ' With 184,000 already earned, Social Security is 31. That is 6.2% of 500, so only 500 of
        ' this check lies under the wage base, and the Medicare surtax has not started.
        Engine.YrToDateEarnings = 184000
        Engine.Calculate()
        Assert.Equal(31.0, Engine.FedSSTax)
        Assert.Equal(0.0, Engine.FedMediCareSurTax)
        ' At 199,000 the wage base is already passed, so no Social Security is taken. The year now
        ' reaches 201,000, and the 1,000 above 200,000 at 0.9% gives a surtax of 9.
        Engine.YrToDateEarnings = 199000
        Engine.Calculate()
        Assert.Equal(0.0, Engine.FedSSTax)
        Assert.Equal(9.0, Engine.FedMediCareSurTax)
    End Sub

    <Fact>
    Public Sub CaliforniaTakesItsDeductionAndACreditPerAllowance()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "CA", 2000)
        ' 52,000 - 5,700 = 46,300: 1,125.30 + 4,800 x 6.6% = 1,442.10, / 26
        Assert.Equal(55.47, Engine.StWH)
        ' The second state amount is 26, which is 1.3% of the 2,000 check.
        Assert.Equal(26.0, Engine.StLocTax1Tax)
        Engine.StAllow1 = 2
        Engine.Calculate()
        ' Two allowances take 340 a year off the 1,442.10 tax, or 170 each, before the tax is
        ' divided over 26 periods.
        Assert.Equal(Math.Round((1442.1 - 340) / 26, 2), Engine.StWH)
    End Sub

    <Fact>
    Public Sub CaliforniaFlagsWagesWithinItsLowIncomeExemption()
        ' 700 every two weeks is 18,200 a year. The engine flags this as below California's
        ' exemption but still withholds tax until the exemption is applied.
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "CA", 700)
        Assert.True(Engine.StCurCalcBelowExemption)
        Assert.NotEqual(0.0, Engine.StWH)
        Engine.StApplyLowIncomeExemption = True
        Engine.Calculate()
        Assert.Equal(0.0, Engine.StWH)
    End Sub

    <Fact>
    Public Sub ArizonaWithholdsThePercentagePicked()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "AZ", 2000)
        ' By default the engine withholds 2% of the 2,000 check, which gives 40.
        Assert.Equal(40.0, Engine.StWH)
        Assert.Equal(0.02, Engine.AzPerCentOfFed)
        ' With the prompt set to "O", the engine uses the rate typed into PromptValues(2): 3.1% of
        ' 2,000 gives 62.
        Engine.StateTaxObj.EmployeeTaxes(0).PromptValues(1) = "O"
        Engine.StateTaxObj.EmployeeTaxes(0).PromptValues(2) = 0.031
        Engine.Calculate()
        Assert.Equal(62.0, Engine.StWH)
    End Sub

    <Fact>
    Public Sub PayPeriodsAnnualizeByTheirPeriodsInAYear()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.Monthly, "XX", 4000)
        ' 48,000 a year: 1,240 + 19,500 x 12% = 3,580, / 12
        Assert.Equal(298.33, Engine.FedWH)
        Assert.Equal("Monthly", Engine.PayPeriodMgr.ToString)
        ' Setting a custom period of three weeks switches Period to Other and makes the
        ' annualization factor 52 / 3, about 17.33 periods a year.
        Engine.PayPeriodMgr.SetOtherPeriod(3, pbOtherPeriodUnits.Weeks)
        Assert.Equal("3 Weeks", Engine.PayPeriodMgr.ToString)
        Assert.Equal(52 / 3, Engine.PayPeriodMgr.AnnualizationFactor, 6)
        Assert.Equal(pbPeriodWorked.Other, Engine.PayPeriodMgr.Period)
    End Sub

    <Fact>
    Public Sub DescribedCalculationGivesTheSameTaxes()
        Dim Engine As TaxWrapper = NewEngine(pbPeriodWorked.BiWeekly, "CA", 2000)
        ' The year-to-date amount puts this check across the Social Security wage base, so the
        ' described calculation has to handle the cap as well.
        Engine.YrToDateEarnings = 184000
        Engine.Calculate()
        Dim Plain() As Double = {Engine.FedWH, Engine.FedSSTax, Engine.FedMediCareTax, Engine.StWH, Engine.StLocTax1Tax}
        Engine.DescribeCalc = True
        Engine.Calculate()
        Assert.Equal(Plain, New Double() {Engine.FedWH, Engine.FedSSTax, Engine.FedMediCareTax, Engine.StWH, Engine.StLocTax1Tax})
        ' With DescribeCalc on, the federal withholding's CalcDesc lines include the annualization
        ' step.
        Assert.Contains(Engine.FedTaxObj.EmployeeTaxes(0).CalcDesc, Function(Line) Line.Contains("annualized"))
        ' Allowances given as a yearly amount above the yearly wages leave no taxable wages and no tax in both.
        DirectCast(Engine.StateTaxObj.EmployeeTaxes(0).TaxDescription.UIPrompts(1), Altevia.TaxEngine.TaxObjects.alteviaPrompt).SubType = pbPromptSubType.Amount
        Engine.StateTaxObj.EmployeeTaxes(0).PromptValues(1) = 60000
        Engine.Calculate()
        Assert.Equal(0.0, Engine.StWH)
        Engine.DescribeCalc = False
        Engine.Calculate()
        Assert.Equal(0.0, Engine.StWH)
    End Sub
End Class
