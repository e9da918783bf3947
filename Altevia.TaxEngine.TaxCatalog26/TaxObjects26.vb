' The tax objects of the sample 2026 catalog (see Selector26.vb).
Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.TaxObjects

''' <summary>
''' Helpers the 2026 tax objects build their descriptions with.
''' </summary>
Friend Module Catalog26Support
    ''' <summary>
    ''' A table from bracket starts and rates; each bracket's base tax is the tax at its start.
    ''' </summary>
    Friend Function NewTable(ByVal Name As String, ByVal Starts() As Double, ByVal Rates() As Double) As alteviaTaxTable
        Dim Table As New alteviaTaxTable(Name)
        Dim BaseTax As Double = 0
        ' Starts are read as ascending bracket starts, because a smaller later start would lower
        ' the base tax. An empty Starts array gives an empty table.
        For I As Integer = 0 To Starts.Length - 1
            ' A bracket's base tax is the previous base tax plus the previous bracket's rate times
            ' that bracket's width, rounded to cents at each step. For Federal Single: at 16100 it
            ' is 0 (rate 0), at 28500 it is 12400 × 0.1 = 1240, and at 66500 it is 1240 + 38000 ×
            ' 0.12 = 5800. Rates needs at least as many entries as Starts.
            If I > 0 Then BaseTax = Math.Round(BaseTax + (Starts(I) - Starts(I - 1)) * Rates(I - 1), 2, MidpointRounding.AwayFromZero)
            Table.Add(Starts(I), BaseTax, Rates(I))
        Next
        Return Table
    End Function

    ''' <summary>
    ''' A definition with one table of one bracket.
    ''' </summary>
    Friend Function NewDefinition(ByVal Name As String, ByVal RateType As pbTaxRateType, ByVal StartingAmt As Double, ByVal Rate As Double, ByVal PreTaxRec As alteviaPreTaxRecognizer) As alteviaTaxDefinition
        Dim Def As New alteviaTaxDefinition(Name, RateType, PreTaxRec)
        ' The loop runs once, so the table has one unnamed bracket at StartingAmt with a base tax
        ' of 0.
        Def.TaxTables.Add(NewTable("", New Double() {StartingAmt}, New Double() {Rate}))
        Return Def
    End Function

    Friend Function NewPrompt(ByVal Type As pbPromptType, ByVal SubType As pbPromptSubType, ByVal ValueType As pbPromptValueType, ByVal Desc As String, ByVal DeftValue As Object) As alteviaPrompt
        Return New alteviaPrompt(Type, SubType, ValueType, Desc, DeftValue)
    End Function

    Friend Function NewAddedWHPrompt() As alteviaPrompt
        ' Because the type is AddWH, alteviaTax.PromptValues also sets AddedTax when this prompt's
        ' value is entered. The default of 0.0 adds no extra withholding.
        Return NewPrompt(pbPromptType.AddWH, pbPromptSubType.Currency, pbPromptValueType.Currency, "Added W/H", 0.0)
    End Function

    ''' <summary>
    ''' A pick-list prompt (status-type) with an empty pick list to fill.
    ''' </summary>
    Friend Function NewPickListPrompt(ByVal Desc As String, ByVal ValueType As pbPromptValueType, ByVal DeftValue As String) As alteviaPrompt
        ' SubType is passed as 0, and the type is always TaxStatus, even for lists that are not a
        ' status. This is why Arizona26 sets MaritalIndex back to 0.
        Dim Prompt As alteviaPrompt = NewPrompt(pbPromptType.TaxStatus, 0, ValueType, Desc, DeftValue)
        ' The list starts empty, and callers add the codes. For the status prompt, alteviaTax
        ' refuses any value not in this list.
        Prompt.PickList = New alteviaPickList
        Return Prompt
    End Function

    ''' <summary>
    ''' 0 to 99 allowances, each worth AssocValue as SubType says.
    ''' </summary>
    Friend Function NewAllowancesPrompt(ByVal SubType As pbPromptSubType, ByVal AssocValue As Double) As alteviaPrompt
        ' The prompt defaults to 0 allowances, and the bounds limit entries to 0 through 99.
        Dim Allowances As alteviaPrompt = NewPrompt(pbPromptType.BracketNum, SubType, pbPromptValueType.Integer, "Allowances", 0)
        Allowances.AssocValue = AssocValue
        Allowances.LowerBound = 0
        Allowances.UpperBound = 99
        Return Allowances
    End Function
End Module

''' <summary>
''' Federal: withholding, the earned income credit (no longer paid), Social Security, Medicare and
''' the Medicare surtax, in the order the wrapper reads them.
''' </summary>
Public Class Federal26
    Inherits alteviaTaxObject
    Implements IFedTaxObj

    Public Sub New(ByVal Demo As Boolean, ByVal RevisionDate As Date)
        mTaxObjId = pbTaxObjId.Federal
        mTaxObjName = "Federal"
        mEffectiveDate = RevisionDate
        mImplementationDate = RevisionDate
        mIsDemo = Demo
        mDemoStatus = "S"
        mDeftSupRate = 0.22
        mBonusRate = 0.22
        mW4Name = "Form W-4"
        mW4Link = "https://www.irs.gov/forms-pubs/about-form-w-4"
        mTaxGuideName = "Publication 15-T"
        mTaxGuideLink = "https://www.irs.gov/publications/p15t"

        mEmpTaxDecs = New alteviaTaxDescriptions
        mEmperTaxDecs = New alteviaTaxDescriptions

        Dim WH As New alteviaTaxDescription(pbTaxType.Withholding, "Fed WH", "Federal Withholding", pbExclude.pbWithHoldingStatus)
        ' The default "S" must be in the pick list. Each entry's Tag indexes the definition's
        ' tables: S picks table 0 ("Single") and M picks table 1 ("Married"). The tables below
        ' must therefore be added in that order, and a Value of 0 means no standard exemption.
        Dim Status As alteviaPrompt = NewPickListPrompt("Status", pbPromptValueType.Integer, "S")
        Status.PickList.Add("S", "Single", 0, 0)
        Status.PickList.Add("M", "Married", 0, 1)
        WH.UIPrompts.Add(Status)
        ' Allowances use the TimesAssocValue subtype, with 4300 as the value of each allowance.
        WH.UIPrompts.Add(NewAllowancesPrompt(pbPromptSubType.TimesAssocValue, 4300))
        WH.UIPrompts.Add(NewAddedWHPrompt())
        ' Passing True makes all six pre-tax plan types come out of the wages used for federal
        ' withholding.
        Dim WHDef As New alteviaTaxDefinition("Federal Withholding", pbTaxRateType.Bracketed, New alteviaPreTaxRecognizer(True))
        WHDef.TaxTables.Add(NewTable("Single", New Double() {0, 16100, 28500, 66500, 121800, 217875, 272325, 656700}, _
                                     New Double() {0, 0.1, 0.12, 0.22, 0.24, 0.32, 0.35, 0.37}))
        ' Married brackets: the base tax at 57000 is (57000 − 32200) × 0.1 = 2480. The rates match
        ' Single, but the starts differ.
        WHDef.TaxTables.Add(NewTable("Married", New Double() {0, 32200, 57000, 133000, 243600, 435750, 544650, 800900}, _
                                     New Double() {0, 0.1, 0.12, 0.22, 0.24, 0.32, 0.35, 0.37}))
        WH.TaxDefinitions.Add(WHDef)
        mEmpTaxDecs.Add(WH)

        ' Social Security, Medicare and the surtax share this recognizer, so only these four plan
        ' types come out of their wages. For example, Plan401k contributions stay in them.
        Dim FicaRec As New alteviaPreTaxRecognizer(pbPreTaxType.Plan125, pbPreTaxType.PlanHSA, pbPreTaxType.DP_HSA, pbPreTaxType.DP_CaftPlan)
        Dim AEIC As New alteviaTaxDescription(pbTaxType.AddedEarningsCredit, "Fed AEIC", "Earned Income Credit", pbExclude.pbWithHoldingStatus)
        Dim AEICStatus As alteviaPrompt = NewPickListPrompt("AEIC", pbPromptValueType.Integer, "N")
        ' "N" is the only code, and it matches the default, so the status check in alteviaTax
        ' passes.
        AEICStatus.PickList.Add("N", "None (no longer paid)")
        AEIC.UIPrompts.Add(AEICStatus)
        ' The definition has a flat rate of 0, and CalcEmployeeAeicCredit also zeroes any unlocked
        ' credit.
        AEIC.TaxDefinitions.Add(NewDefinition("Earned Income Credit", pbTaxRateType.Flat, 0, 0, New alteviaPreTaxRecognizer(True)))
        mEmpTaxDecs.Add(AEIC)
        Dim SS As New alteviaTaxDescription(pbTaxType.Supplemental, "SS", "Social Security", pbExclude.FedXSocSec)
        ' The bracket start is read from FedSSMaxWages while the object is built, so the wage base
        ' and this definition stay in step by changing the property alone.
        SS.TaxDefinitions.Add(NewDefinition("Social Security", pbTaxRateType.FixedByBracket, FedSSMaxWages, 0.062, FicaRec))
        mEmpTaxDecs.Add(SS)
        Dim MC As New alteviaTaxDescription(pbTaxType.Supplemental, "Medicare", "Medicare", pbExclude.FedXMediCare)
        MC.TaxDefinitions.Add(NewDefinition("Medicare", pbTaxRateType.Flat, 0, 0.0145, FicaRec))
        mEmpTaxDecs.Add(MC)
        Dim MCSur As New alteviaTaxDescription(pbTaxType.Supplemental, "Medicare Surtax", "Medicare Surtax", pbExclude.FedXMediCare)
        ' The surtax is a single bracket starting at 200000 with a rate of 0.009, using the
        ' OyYtdTopBktRate rate type.
        MCSur.TaxDefinitions.Add(NewDefinition("Medicare Surtax", pbTaxRateType.OyYtdTopBktRate, 200000, 0.009, FicaRec))
        mEmpTaxDecs.Add(MCSur)

        ' Both init calls run only after all five descriptions are added. mEmperTaxDecs stays
        ' empty, so this object has no employer taxes.
        InitEmpTaxes()
        InitEmperTaxes()
    End Sub

    ''' <summary>
    ''' The earned income credit is no longer paid with wages.
    ''' </summary>
    Protected Overrides Sub CalcEmployeeAeicCredit(ByVal TheTax As alteviaTax)
        ' A locked tax keeps whatever amount it already holds; every unlocked tax becomes 0.
        If Not TheTax.Locked Then TheTax.Tax = 0
    End Sub

    Public ReadOnly Property Plan401kContributionLimit() As Double Implements IFedTaxObj.Plan401kContributionLimit
        Get
            Return 24500
        End Get
    End Property

    Public ReadOnly Property Plan401kCatchUpContributionLimit() As Double Implements IFedTaxObj.Plan401kCatchUpContributionLimit
        Get
            Return 8000
        End Get
    End Property

    Public ReadOnly Property FedSSMaxWages() As Double Implements IFedTaxObj.FedSSMaxWages
        Get
            Return 184500
        End Get
    End Property
End Class

''' <summary>
''' The generic state object: no state taxes.
''' </summary>
Public Class NoStateTax26
    Inherits alteviaTaxObject

    Public Sub New(ByVal Demo As Boolean, ByVal RevisionDate As Date)
        ' The object has no descriptions in either collection, so it carries no taxes at all.
        mTaxObjId = pbTaxObjId.State
        mTaxObjName = "Federal Tax Only"
        mEffectiveDate = RevisionDate
        mImplementationDate = RevisionDate
        mIsDemo = Demo
        mEmpTaxDecs = New alteviaTaxDescriptions
        mEmperTaxDecs = New alteviaTaxDescriptions
        InitEmpTaxes()
        InitEmperTaxes()
    End Sub
End Class

''' <summary>
''' California: withholding with a low income exemption, a standard deduction and a credit per
''' allowance, and State Disability Insurance.
''' </summary>
Public Class California26
    Inherits alteviaTaxObject

    Public Sub New(ByVal Demo As Boolean, ByVal RevisionDate As Date)
        mTaxObjId = pbTaxObjId.California
        mTaxObjName = "California"
        mEffectiveDate = RevisionDate
        mImplementationDate = RevisionDate
        mIsDemo = Demo
        mDemoStatus = "S"
        ' This pairs with the CheckLowIncomeExemption overrides at the end of this class.
        mHasLowIncomeExemption = True
        mW4Name = "Form DE 4"
        mW4Link = "https://edd.ca.gov/siteassets/files/pdf_pub_ctr/de4.pdf"
        mTaxGuideName = "California Employer's Guide"
        mTaxGuideLink = "https://edd.ca.gov/en/payroll_taxes/"

        mEmpTaxDecs = New alteviaTaxDescriptions
        mEmperTaxDecs = New alteviaTaxDescriptions

        Dim WH As New alteviaTaxDescription(pbTaxType.Withholding, "CA WH", "California Withholding", pbExclude.pbTaxTypeFed)
        Dim Status As alteviaPrompt = NewPickListPrompt("Status", pbPromptValueType.Integer, "S")
        ' Value is the annual standard exemption, and Tag is the table index. S gets 5700 and
        ' table 0. M and H both get 11400 and table 1, so they share one table.
        Status.PickList.Add("S", "Single or Married (with two or more incomes)", 5700, 0)
        Status.PickList.Add("M", "Married (one income)", 11400, 1)
        Status.PickList.Add("H", "Head of Household", 11400, 1)
        WH.UIPrompts.Add(Status)
        ' The AssocValue subtype applies 170 for each allowance, which is the credit per
        ' allowance.
        WH.UIPrompts.Add(NewAllowancesPrompt(pbPromptSubType.AssocValue, 170))
        WH.UIPrompts.Add(NewAddedWHPrompt())
        ' Both tables use these rates; the married table doubles these starts.
        Dim Starts() As Double = {0, 11100, 26300, 41500, 57600, 72800, 371500, 445800, 743000, 1000000}
        Dim Rates() As Double = {0.011, 0.022, 0.044, 0.066, 0.088, 0.1023, 0.1133, 0.1243, 0.1353, 0.1463}
        ' Only the two 401k plan types, Plan125 and DP_CaftPlan reduce California wages, so HSA
        ' plans stay taxable here.
        Dim WHDef As New alteviaTaxDefinition("California Withholding", pbTaxRateType.Bracketed, _
            New alteviaPreTaxRecognizer(pbPreTaxType.Plan401k, pbPreTaxType.Plan125, pbPreTaxType.Plan401kCatchUp, pbPreTaxType.DP_CaftPlan))
        ' Single base taxes: at 11100 it is 11100 × 0.011 = 122.1, and at 26300 it is 122.1 +
        ' 15200 × 0.022 = 456.5.
        WHDef.TaxTables.Add(NewTable("Single", Starts, Rates))
        ' ConvertAll returns a new array, so Starts is unchanged for the single table. The married
        ' base tax at 22200 is 244.2 and at 52600 is 913.0, exactly twice the single figures.
        WHDef.TaxTables.Add(NewTable("Married and Head of Household", Array.ConvertAll(Starts, Function(S As Double) S * 2), Rates))
        WH.TaxDefinitions.Add(WHDef)
        mEmpTaxDecs.Add(WH)

        Dim SDI As New alteviaTaxDescription(pbTaxType.Local, "CA SDI", "State Disability Insurance", pbExclude.StateXOther1)
        ' The SDI prompt has the SuppApply type, an Integer value type and a default of True.
        SDI.UIPrompts.Add(NewPrompt(pbPromptType.SuppApply, 0, pbPromptValueType.Integer, "SDI applies", True))
        ' SDI is a flat 1.3% from the first dollar, and only Plan125 and DP_CaftPlan are taken out
        ' of its wages.
        SDI.TaxDefinitions.Add(NewDefinition("SDI", pbTaxRateType.Flat, 0, 0.013, New alteviaPreTaxRecognizer(pbPreTaxType.Plan125, pbPreTaxType.DP_CaftPlan)))
        mEmpTaxDecs.Add(SDI)

        InitEmpTaxes()
        InitEmperTaxes()
    End Sub

    ''' <summary>
    ''' Annual wages at or below the status's low income exemption need no withholding: the tax is
    ''' flagged, and dropped when the caller applies the exemption.
    ''' </summary>
    Protected Overrides Sub CheckLowIncomeExemption(ByVal TheTax As alteviaTax)
        Dim Neg As Boolean
        ' Under Option Compare Text, "s" also counts as S. M, H and any other code use 37000.
        Dim Exemption As Double = If(TheTax.SelectedStatus = "S", 18500, 37000)
        ' The selected definition's taxable earnings are annualized before the comparison; Neg is
        ' not used afterwards.
        Dim AnnualWages As Double = Annualize(GetTaxableEarnings(TheTax, TheTax.SelectedDefinition, Neg))
        TheTax.LowIncomeExemptionAmt = Exemption
        ' The comparison includes the limit: status S with annual wages of exactly 18500 counts as
        ' within the exemption, and 18500.01 does not.
        mAmtBelowExemption = AnnualWages <= Exemption
        mAmtBelowExemptionMsg = String.Format("Annual wages of {0:C} are within California's low income exemption of {1:C}", AnnualWages, Exemption)
        ' The tax is zeroed only when mApplyLowIncomeExemption is set. Otherwise the flag, the
        ' amount and the message are all that change.
        If mAmtBelowExemption AndAlso mApplyLowIncomeExemption Then TheTax.Tax = 0
    End Sub

    Protected Overrides Sub CheckLowIncomeExemptionDesc(ByVal TheTax As alteviaTax)
        ' This runs the full check, so it sets the same fields and may zero the tax. The message
        ' is added only when wages fall within the exemption.
        CheckLowIncomeExemption(TheTax)
        If mAmtBelowExemption Then TheTax.CalcDesc.Add(mAmtBelowExemptionMsg)
    End Sub
End Class

''' <summary>
''' Arizona: withholding is the percentage of gross that the employee picks.
''' </summary>
Public Class Arizona26
    Inherits alteviaTaxObject

    Public Sub New(ByVal Demo As Boolean, ByVal RevisionDate As Date)
        mTaxObjId = pbTaxObjId.Arizona
        mTaxObjName = "Arizona"
        mEffectiveDate = RevisionDate
        mImplementationDate = RevisionDate
        mIsDemo = Demo
        ' "L" is the only status code Arizona offers, so the demo status is that code.
        mDemoStatus = "L"
        mW4Name = "Form A-4"
        mW4Link = "https://azdor.gov/forms/withholding-forms/employees-arizona-withholding-election"
        mTaxGuideName = "Arizona Withholding"
        mTaxGuideLink = "https://azdor.gov/business/withholding-tax"

        mEmpTaxDecs = New alteviaTaxDescriptions
        mEmperTaxDecs = New alteviaTaxDescriptions

        Dim WH As New alteviaTaxDescription(pbTaxType.Withholding, "AZ WH", "Arizona Withholding", pbExclude.pbTaxTypeFed)
        Dim Status As alteviaPrompt = NewPickListPrompt("Status", pbPromptValueType.Integer, "L")
        Status.PickList.Add("L", "Percentage of gross")
        WH.UIPrompts.Add(Status)
        ' The default "2.0" gives 2.0 / 100 = 0.02, the same rate as the definition below.
        Dim Percent As alteviaPrompt = NewPickListPrompt("Percent of gross", pbPromptValueType.Percentage, "2.0")
        ' Each code is the percent text that Val parses in CalcEmployeeWHTax.
        For Each Pct As String In New String() {"0.5", "1.0", "1.5", "2.0", "2.5", "3.0", "3.5"}
            Percent.PickList.Add(Pct, Pct & "%")
        Next
        Percent.PickList.Add("O", "Other")
        WH.UIPrompts.Add(Percent)
        ' This Box prompt shows only while the percent prompt holds "O". Its entry is used as a
        ' fraction, not a percent.
        Dim OtherPct As alteviaPrompt = NewPrompt(pbPromptType.Box, 0, pbPromptValueType.Percentage, "Other percent", 0.0)
        OtherPct.PromptWhen = pbPromptWhen.If_Equals
        OtherPct.DependentsOnPrompt = Percent
        OtherPct.DependentsOnValuesArray = New Object() {"O"}
        WH.UIPrompts.Add(OtherPct)
        ' CalcEmployeeWHTax sets OverRideRate on every calculation, so this 0.02 table rate is
        ' replaced.
        WH.TaxDefinitions.Add(NewDefinition("Arizona Withholding", pbTaxRateType.Flat, 0, 0.02, New alteviaPreTaxRecognizer(True)))
        mEmpTaxDecs.Add(WH)

        InitEmpTaxes()
        InitEmperTaxes()
        ' Both pick lists are status-type prompts; the first is the status.
        WH.MaritalIndex = 0
    End Sub

    ''' <summary>
    ''' The percentage picked (prompt 1), or the fraction entered (prompt 2) when it is "O", is the
    ''' flat rate of the "L" status.
    ''' </summary>
    Protected Overrides Sub CalcEmployeeWHTax(ByVal TheTax As alteviaTax)
        ' The Add order above gives Status index 0, Percent index 1 and Other percent index 2.
        Dim Code As String = CStr(TheTax.PromptValues(1))
        ' For example, "2.5" gives 0.025. With "O", the entered value is used as it stands, so
        ' 0.03 means 3%. Option Compare Text lets "o" match as well.
        TheTax.OverRideRate = If(Code = "O", CDbl(TheTax.PromptValues(2)), Val(Code) / 100)
        ' OverRideRate is set before the base calculation runs, so it is never -1 for this tax.
        MyBase.CalcEmployeeWHTax(TheTax)
    End Sub
End Class
