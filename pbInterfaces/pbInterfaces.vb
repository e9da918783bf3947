''' <summary>
''' The tax engine's interface namespace: what the tax objects, the year catalogs, the wrapper and
''' the program share. One enum serves every part; names that mean one thing share one value.
''' </summary>

#Region " Enums "
''' <summary>
''' Federal is 0; the states keep their place in alphabetical order, their two-letter names as
''' aliases. State is the generic object with no state taxes.
''' </summary>
Public Enum pbTaxObjId
    ''' <summary>
    ''' Aliases share one underlying value, so once stored Federal and Fed cannot be told apart.
    ''' ToString or Enum.GetName on a value with several names may return any one of them, so
    ''' compare or save the number, not the name.
    ''' </summary>
    Federal = 0
    Fed = 0
    Arizona = 3
    AZ = 3
    California = 5
    GA = 11
    MA = 22
    MS = 25
    NY_316 = 33
    ''' <summary>
    ''' State, None and NoTaxTax are one value, so a test for None is also true for the generic
    ''' state object. 99 sits past every state position listed here.
    ''' </summary>
    State = 99
    None = 99
    NoTaxTax = 99
    TenthOfPercent = 100
End Enum

''' <summary>
''' Each value groups several names, so a Select Case on TaxType cannot separate, say, Exemption
''' from AEIC. A tax that must be treated differently needs its own value, not another alias. State
''' here is 5 and has no tie to pbTaxObjId.State, which is 99.
''' </summary>
Public Enum pbTaxType
    Withholding = 0
    WH = 0
    Wage = 0
    Regular = 0
    AddedEarningsCredit = 1
    Exemption = 1
    Exempt = 1
    AEIC = 1
    CR_ = 1
    Supplemental = 2
    Local = 3
    LocalWH = 3
    LocalOther = 3
    Jurisdictional = 3
    EETax = 3
    Deduction = 4
    EEDeduction = 4
    State = 5
End Enum

''' <summary>
''' Numbering starts at 1, so a pbTaxRateType field that was never assigned holds 0, which matches
''' no name here. Bracketed and Table are one case, as are Flat and FlatRate, and FixedByBracket and
''' FlatRateWithLimit.
''' </summary>
Public Enum pbTaxRateType
    Bracketed = 1
    Table = 1
    Flat = 2
    FlatRate = 2
    FixedByBracket = 3
    FlatRateWithLimit = 3
    FedLikeRate = 4
    FedSUITable = 5
    OyYtdTopBktRate = 6
    AnnFlatAmount = 7
    FixedAmount = 8
    FlatAmount = 9
End Enum

''' <summary>
''' TaxStatus, PickList, eeStatus and CodeDesc share 0, the value an unset pbPromptType holds. Names
''' that look related can differ: AddWH and CurrencyAmtYTD are 4 while CurrencyAmt is 13, and
''' AllowanceSelectLine is 1 while SelectLine is 10.
''' </summary>
Public Enum pbPromptType
    TaxStatus = 0
    PickList = 0
    eeStatus = 0
    CodeDesc = 0
    BracketNum = 1
    QtyPerYear = 1
    AllowanceSelectLine = 1
    AllowanceBooleanLine = 2
    AllowanceAmount = 3
    AddWH = 4
    Amount = 4
    CurrencyAmtYTD = 4
    Supplemental = 5
    SuppApply = 6
    YesNo = 6
    SuppFixedPerDollar = 7
    SuppFixedPerPct = 8
    Number = 9
    UpdownLine = 9
    TaxDefinition = 10
    SelectLine = 10
    Calc1 = 11
    Calc2 = 12
    CurrencyAmt = 13
    Goal = 14
    Percent = 15
    PostTaxAmount = 16
    Text = 17
    Box = 18
    ExemptExcld = 19
    InDep = 20
End Enum

''' <summary>
''' Starts at 1, so 0 names nothing. The same word can carry different values across enums:
''' AllowanceAmount is 1 here but 3 in pbPromptType, so casting one enum to the other by number does
''' not keep the name.
''' </summary>
Public Enum pbPromptSubType
    Amount = 1
    DollarsPerYear = 1
    AllowanceAmount = 1
    Currency = 1
    TimesAssocValue = 2
    AssocValue = 3
    AllowanceAmount2 = 4
End Enum

Public Enum pbPromptValueType
    ''' <summary>
    ''' Integer is bracketed because it is a Visual Basic keyword; after a dot it can be written as
    ''' pbPromptValueType.Integer.
    ''' </summary>
    [Integer] = 0
    DoublePrecision = 1
    Currency = 2
    Rate = 3
    Percentage = 4
End Enum

''' <summary>
''' Always is 0, so a field of this type that is never set reads as Always.
''' </summary>
Public Enum pbPromptWhen
    Always = 0
    Never = 1
    If_Equals = 2
    If_Not_Equal = 3
End Enum

''' <summary>
''' 0 to 5 are the six pre-tax plan slots (the pbPreTaxType values); the rest are the taxes an
''' earnings line may be kept out of. Values below 11 index the federal excluded amounts, the
''' others the state's.
''' </summary>
Public Enum pbExclude
    X401K = 0
    X125 = 1
    XHSA = 2
    X401KCatchUp = 3
    XDP_HSA = 4
    XDP_CaftPlan = 5
    ''' <summary>
    ''' XCalcDed1 and pbCourtOrderedChildSupport are both 6, so excluding or testing either one acts
    ''' on the same slot of a line. The same holds for each alias group below, at 7, 8, 10, 11 and
    ''' 15.
    ''' </summary>
    XCalcDed1 = 6
    pbCourtOrderedChildSupport = 6
    XCalcDed2 = 7
    pbSUIER = 7
    FedXWH = 8
    pbWithHoldingStatus = 8
    PreTaxFlatTax = 8
    FedWageLimit = 8
    FedXSocSec = 9
    FedXMediCare = 10
    WorkmansCompLimit = 10
    StateXWH = 11
    pbTaxTypeFed = 11
    PreTaxFlatPlusTax = 11
    StateWageLimit = 11
    StateXOther1 = 12
    StateXOther2 = 13
    StateXOther3 = 14
    StateXOther4 = 15
    NoStateUIExemption = 15
End Enum

''' <summary>
''' One bit per pbExclude value, in the same order.
''' </summary>
<Flags()> _
Public Enum pbExcludedFlags
    ''' <summary>
    ''' Each flag is 2 raised to the matching pbExclude value: FedXWH 8 gives 256, and StateXOther4
    ''' 15 gives 32768. Flags combine with Or, so X401K Or FedXWH is 257. Only the first name of
    ''' each pbExclude alias group has a flag here; the other names map through their shared number.
    ''' </summary>
    X401K = 1
    X125 = 2
    XHSA = 4
    X401KCatchUp = 8
    XDP_HSA = 16
    XDP_CaftPlan = 32
    XCalcDed1 = 64
    XCalcDed2 = 128
    FedXWH = 256
    FedXSocSec = 512
    FedXMediCare = 1024
    StateXWH = 2048
    StateXOther1 = 4096
    StateXOther2 = 8192
    StateXOther3 = 16384
    StateXOther4 = 32768
End Enum

''' <summary>
''' Six plan types, 0 to 5, without aliases: the program lists the names by position.
''' </summary>
Public Enum pbPreTaxType
    ''' <summary>
    ''' With no aliases, each value has exactly one name, so ToString and Enum.GetNames give one
    ''' entry per plan, in value order.
    ''' </summary>
    Plan401k = 0
    Plan125 = 1
    PlanHSA = 2
    Plan401kCatchUp = 3
    DP_HSA = 4
    DP_CaftPlan = 5
End Enum

''' <summary>
''' Indexes of the earnings wrapper's excluded amounts that the wrapper's own figures read.
''' </summary>
Public Enum pbEarningTypeId
    ''' <summary>
    ''' These are built from pbExclude rather than from numbers, so they follow any renumbering
    ''' there: EE401KPlan is 6, EE401KMatching 7, EEPreTaxSolidarity 9 and EEPreTaxMedicare 10. With
    ''' Option Strict on, a value needs CType to pbExclude before GetExcludedAmt accepts it.
    ''' </summary>
    EE401KPlan = pbExclude.XCalcDed1
    EE401KMatching = pbExclude.XCalcDed2
    EEPreTaxSolidarity = pbExclude.FedXSocSec
    EEPreTaxMedicare = pbExclude.FedXMediCare
End Enum

''' <summary>
''' Starts at 1, so 0 names no member.
''' </summary>
Public Enum pbError
    RateNonPct = 1
    IllegalPromptValue = 2
End Enum

''' <summary>
''' The standard pay periods in the order of IPayPeriod.PeriodNames; Other is the custom period.
''' </summary>
Public Enum pbPeriodWorked
    Weekly = 0
    BiWeekly = 1
    SemiMonthly = 2
    Monthly = 3
    Quarterly = 4
    SemiAnnually = 5
    Annually = 6
    Daily = 7
    Other = 8
End Enum

''' <summary>
''' Singular and plural names share each value, so Day and Days select the same unit.
''' </summary>
Public Enum pbOtherPeriodUnits
    Day = 0
    Days = 0
    Week = 1
    Weeks = 1
    Month = 2
    Months = 2
End Enum
#End Region

#Region " Tax objects "
''' <summary>
''' Each returned string is one display line. The federal tables test expects every line of the
''' federal object's list to appear in the text the viewer copies.
''' </summary>
Public Interface ITaxViewer
    ReadOnly Property ViewTaxTables() As String()
    ReadOnly Property ViewTaxTable(ByVal Index As String) As String()
    ReadOnly Property HasWHTax() As Boolean
    ReadOnly Property TaxGuideLink() As String
    ReadOnly Property TaxGuideName() As String
End Interface

Public Interface ITaxObject
    Inherits ITaxViewer
    ''' <summary>
    ''' Calculate takes no arguments and returns nothing. On this interface the only writable inputs
    ''' are EarningsWrapper, PayPeriodMgr, DescribeCalc and ApplyLowIncomeExemption.
    ''' </summary>
    Sub Calculate()
    ReadOnly Property MaritalStatuses() As IPickList
    ReadOnly Property DeftSupRate() As Double
    ReadOnly Property EffectiveDate() As Date
    ReadOnly Property ImplementationDate() As Date
    ReadOnly Property ReqWholeDollarRounding() As Boolean
    ReadOnly Property TaxObjId() As pbTaxObjId
    ReadOnly Property EmployeeTaxes() As ITaxes
    Property DescribeCalc() As Boolean
    Property ApplyLowIncomeExemption() As Boolean
    ReadOnly Property LowIncomeExemptionAmt() As Double
    ReadOnly Property AmtBelowExemption() As Boolean
    ReadOnly Property AmtBelowExemptionMsg() As String
    ReadOnly Property BonusRate() As Double
    ReadOnly Property BonusRateTip() As String
    ReadOnly Property FedTaxAmtsNeeded() As Boolean
    Property EarningsWrapper() As IEarningsWrapper
    ReadOnly Property HasLowIncomeExemption() As Boolean
    ReadOnly Property TaxObjName() As String
    Property PayPeriodMgr() As IPayPeriod
    ReadOnly Property DemoStatus() As String
    ''' <summary>
    ''' Shadows hides ITaxViewer.HasWHTax when the call goes through an ITaxObject reference, and an
    ''' implementing class must implement both members. A call through an ITaxViewer reference
    ''' reaches the other member, so keep both giving the same answer, or the result depends on the
    ''' reference type.
    ''' </summary>
    Shadows ReadOnly Property HasWHTax() As Boolean
    ReadOnly Property HighestBracketRate() As Double
    ReadOnly Property UsesFedW4() As Boolean
    ReadOnly Property W4Name() As String
    ReadOnly Property W4Link() As String
End Interface

''' <summary>
''' This does not derive from ITaxObject, so code holding a tax object reaches these limits only by
''' casting to IFedTaxObj. DirectCast throws, and TryCast gives Nothing, for an object that does not
''' implement it.
''' </summary>
Public Interface IFedTaxObj
    ReadOnly Property Plan401kContributionLimit() As Double
    ReadOnly Property Plan401kCatchUpContributionLimit() As Double
    ReadOnly Property FedSSMaxWages() As Double
End Interface

''' <summary>
''' The inherited IEnumerable is non-generic, so For Each yields Object, which needs a cast to ITax.
''' The default Item property allows Taxes(0).
''' </summary>
Public Interface ITaxes
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    Default ReadOnly Property Item(ByVal Index As Integer) As ITax
End Interface

Public Interface ITax
    Property Tax() As Double
    Property Locked() As Boolean
    Property TaxableEarnings() As Double
    Property YearToDateEarnings() As Double
    ''' <summary>
    ''' An indexed property holding Object, so the type of each value is left to the caller and to
    ''' the implementing tax.
    ''' </summary>
    Property PromptValues(ByVal Index As Integer) As Object
    Property AddedTax() As Double
    Property AddedFlatTax() As Double
    Property DescribeCalc() As Boolean
    Property FlatRateExcludedEarnings() As Double
    Property OverRideRate() As Double
    Property WholeDollarRound() As Boolean
    ReadOnly Property TaxDescription() As ITaxDescription
    ReadOnly Property SelectedDefinition() As ITaxDefinition
    ReadOnly Property CalcDesc() As String()
    ReadOnly Property ViewTaxTables() As String()
    ReadOnly Property ViewTaxTable(Optional ByVal Index As String = "") As String()
End Interface

Public Interface ITaxDescription
    ReadOnly Property ShortName() As String
    ReadOnly Property LongName() As String
    ReadOnly Property TaxType() As pbTaxType
    ReadOnly Property UIPrompts() As IPrompts
    ReadOnly Property TaxDefinitions() As ITaxDefinitions
End Interface

Public Interface IPrompts
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    ReadOnly Property Item(ByVal Index As Integer) As IPrompt
End Interface

''' <summary>
''' Only Count and enumeration are offered, with no indexer like the ones on ITaxes and ITaxTables,
''' so definitions are reached by For Each.
''' </summary>
Public Interface ITaxDefinitions
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
End Interface

Public Interface ITaxDefinition
    ReadOnly Property Name() As String
    ReadOnly Property TaxRateType() As pbTaxRateType
    ReadOnly Property TaxTables() As ITaxTables
    ''' <summary>
    ''' Returns the same collection type, so definitions can nest to any depth, and visiting all of
    ''' them needs recursion.
    ''' </summary>
    ReadOnly Property NestedDefinitions() As ITaxDefinitions
End Interface

Public Interface ITaxTables
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    Default ReadOnly Property Item(ByVal Index As Integer) As ITaxTable
    ReadOnly Property RateForTopBracket() As Double
    ReadOnly Property ViewTaxTables() As String()
End Interface

Public Interface ITaxTable
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    Default ReadOnly Property Item(ByVal Index As Integer) As ITaxBracket
End Interface

Public Interface ITaxBracket
    ReadOnly Property StartingAmt() As Double
    ReadOnly Property BaseTax() As Double
    ReadOnly Property TaxRate() As Double
End Interface

''' <summary>
''' Bounds, default and dependent values are all Object, so comparing them with a typed value needs
''' a conversion. DependentsOnPrompt links to another prompt, so prompts can form chains.
''' </summary>
Public Interface IPrompt
    ReadOnly Property Type() As pbPromptType
    ReadOnly Property SubType() As pbPromptSubType
    ReadOnly Property ValueType() As pbPromptValueType
    ReadOnly Property Desc() As String
    ReadOnly Property Tip() As String
    ReadOnly Property DeftValue() As Object
    ReadOnly Property MyIndex() As Integer
    ReadOnly Property LowerBound() As Object
    ReadOnly Property UpperBound() As Object
    ReadOnly Property PickList() As IPickList
    ReadOnly Property PromptWhen() As pbPromptWhen
    ReadOnly Property DependentsOnPrompt() As IPrompt
    ReadOnly Property DependentsOnValuesArray() As Object()
End Interface

Public Interface IPickList
    Inherits IEnumerable
End Interface

Public Interface ICodeDescPair
    ReadOnly Property Code() As String
    ReadOnly Property Desc() As String
End Interface

Public Interface IPayPeriod
    ''' <summary>
    ''' For a bi-weekly period the tests' figures imply a factor of 26: 2,000.00 a check is 52,000 a
    ''' year.
    ''' </summary>
    Function Annualize(ByVal Amt As Double) As Double
    Function DeAnnualize(ByVal Amt As Double) As Double
    ReadOnly Property AnnualizationFactor() As Double
    ReadOnly Property PeriodNames() As String()
    Property Period() As pbPeriodWorked
    Sub SetOtherPeriod(ByVal Units As Double, ByVal UnitType As pbOtherPeriodUnits)
    ReadOnly Property OtherPeriodSelected() As pbOtherPeriodUnits
    ReadOnly Property OtherPeriodUnits() As Double
End Interface

Public Interface IPreTaxRecognizer
    Function RecognizePreTax(ByVal PlanType As Integer) As Boolean
End Interface
#End Region

#Region " Earnings "
Public Interface IEarningsWrapper
    ''' <summary>
    ''' Excluded is a single pbExclude index, not a pbExcludedFlags mask, so each call applies one
    ''' exclusion. The overload with a List(Of String) differs only by that extra list.
    ''' </summary>
    Function TaxableEarnings(ByVal ObjId As pbTaxObjId, ByVal Excluded As pbExclude, ByVal PreTaxRecognizer As IPreTaxRecognizer) As Double
    Function TaxableEarnings(ByVal ObjId As pbTaxObjId, ByVal Excluded As pbExclude, ByVal PreTaxRecognizer As IPreTaxRecognizer, ByVal Desc As List(Of String)) As Double
    Function GetFlatTax(ByVal ObjId As pbTaxObjId) As Double
    Function GetFlatTax(ByVal ObjId As pbTaxObjId, ByVal Desc As List(Of String)) As Double
    ''' <summary>
    ''' Also takes pbEarningTypeId values once cast, since they are pbExclude numbers; for example,
    ''' EE401KMatching reads slot 7.
    ''' </summary>
    Function GetExcludedAmt(ByVal ObjId As pbTaxObjId, ByVal ExcludeCode As pbExclude) As Double
    Function GetTotalEarnings(ByVal ObjId As pbTaxObjId) As Double
    Function GetNonTaxableEarnings(ByVal ObjId As pbTaxObjId) As Double
End Interface

''' <summary>
''' GrossUpLine is an Integer position, while RemoveLine works on a line object.
''' </summary>
Public Interface IEarnings
    ReadOnly Property TotalEarnings() As Double
    Property GrossUpLine() As Integer
    ReadOnly Property EarningLines() As IEarningsLines
    Function Add(ByVal Amt As Double) As IEarningsLine
    Sub RemoveLine(ByVal Line As IEarningsLine)
End Interface

''' <summary>
''' Count is a method here, not a property as on ITaxes. Item takes an Object index, and IndexOf
''' maps a line back to its position.
''' </summary>
Public Interface IEarningsLines
    Function Count() As Integer
    Function GetEnumerator() As IEnumerator
    Default ReadOnly Property Item(ByVal Index As Object) As IEarningsLine
    Function IndexOf(ByVal El As IEarningsLine) As Integer
End Interface

Public Interface IEarningsLine
    Property Amount() As Double
    ReadOnly Property Id() As String
    Property FedFlatRate() As Double
    Property UseFedFlatRate() As Boolean
    Property FedNonTaxable() As Boolean
    Property StateFlatRate() As Double
    Property UseStateFlatRate() As Boolean
    Property StateNonTaxable() As Boolean
    Property IsImputed() As Boolean
    ReadOnly Property HasFlags() As Boolean
    ''' <summary>
    ''' Exclude and Include take any number of pbExclude values in one call, while ExcludeOne and
    ''' IncludeOne take one. IsExcluded checks a single value, so an aliased name answers for its
    ''' whole group.
    ''' </summary>
    Sub Exclude(ByVal ParamArray ExcludeTypes() As pbExclude)
    Sub Include(ByVal ParamArray IncludeTypes() As pbExclude)
    Sub ExcludeOne(ByVal ExcludeType As pbExclude)
    Sub IncludeOne(ByVal IncludeType As pbExclude)
    Function IsExcluded(ByVal What As pbExclude) As Boolean
    Sub ResetFlags()
End Interface

Public Interface IPreTaxPlans
    Default ReadOnly Property Item(ByVal Index As Integer) As IPreTaxPlan
    ''' <summary>
    ''' AddPlan returns the new plan. The 401(k) assistant test expects the engine's plan count to
    ''' still be 0 after the assistant has tabulated its rates.
    ''' </summary>
    Function AddPlan(ByVal Desc As String, ByVal Rate As Double, ByVal FixedAmt As Double, ByVal PlanType As pbPreTaxType) As IPreTaxPlan
    Sub RemovePlan(ByVal Plan As IPreTaxPlan)
    Function Count() As Integer
    Function GetEnumerator() As IEnumerator
    Function IndexOf(ByVal Plan As IPreTaxPlan) As Integer
    Property YTDPlan401kContribution() As Double
    Property YTDPlan401kCatchUpContribution() As Double
    Sub ZeroPlans()
End Interface

Public Interface IPreTaxPlan
    ''' <summary>
    ''' Amount cannot be set through this interface; Rate and FixedAmt can.
    ''' </summary>
    ReadOnly Property Amount() As Double
    Property Description() As String
    Property FixedAmt() As Double
    Property Rate() As Double
    Property Type() As pbPreTaxType
    Property YTDAmt() As Double
End Interface
#End Region

#Region " Catalog "
''' <summary>
''' The two Select functions take the same id and pick a tax object by either of the two dates that
''' each ICatalogRevision carries.
''' </summary>
Public Interface ITaxObjSelecter
    ReadOnly Property CatalogRevisions() As ICatalogRevision()
    ReadOnly Property HelpFileName() As String
    ReadOnly Property LicensedObjects() As ILicensedTaxObjects
    Function SelectByEffectivityDate(ByVal Obj As pbTaxObjId, ByVal EffDate As Date) As ITaxObject
    Function SelectByImplementationDate(ByVal Obj As pbTaxObjId, ByVal ImpDate As Date) As ITaxObject
    ReadOnly Property TaxCatalogRevisionCode() As String
    ReadOnly Property TaxYear() As Integer
    ReadOnly Property IsDemo() As Boolean
    ReadOnly Property Region() As Integer
End Interface

Public Interface ICatalogRevision
    ReadOnly Property RevisionCode() As String
    ReadOnly Property EffectiveDate() As Date
    ReadOnly Property ImplementationDate() As Date
End Interface

Public Interface ILicensedTaxObjects
    Inherits IEnumerable
End Interface

Public Interface ITaxObjInfo
    ReadOnly Property Abr() As String
    ReadOnly Property Name() As String
    ReadOnly Property Id() As Integer
    Property RoundingApplies() As Boolean
End Interface
#End Region
