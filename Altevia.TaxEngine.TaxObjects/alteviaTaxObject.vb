Option Compare Text

Imports System.Runtime.InteropServices
Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' This class is the base class for all tax objects which contain both tax and withholding tax descriptions. 
''' </summary>
''' <remarks>
''' Reference objects are initialized by the subordinate classes and calculation values, per
''' calculation cycle, are initialized in the Calculate method. The calculation algorithm and
''' individual tax calculations are specified in subordinate classes.
''' </remarks>
<ClassInterface(ClassInterfaceType.None)> _
Public Class alteviaTaxObject
    Implements ITaxObject, ICloneable

    Protected mTaxObjId As pbTaxObjId
    Protected mTaxObjName As String
    Protected mEffectiveDate As Date
    Protected mImplementationDate As Date
    Protected mFedTaxObj As alteviaTaxObject

    Protected mEmpTaxDecs, mEmperTaxDecs As alteviaTaxDescriptions
    Protected mEmpTaxes As New alteviaTaxes
    Protected mEmperTaxes As New alteviaTaxes
    Protected mDescCalc As Boolean
    Protected mPayPeriodMgr As alteviaPayPeriod

    Protected mTotalEarnings As Double
    Protected mHasLowIncomeExemption As Boolean = False
    Protected mApplyLowIncomeExemption As Boolean
    Protected mAmtBelowExemption As Boolean = False
    Protected mAmtBelowExemptionMsg As String = ""

    ''' <summary>
    ''' Seeds OverRideRate of withholding taxes in InitEmpTaxes, so subclasses set it before
    ''' that call.
    ''' </summary>
    Protected mDeftSupRate As Double = 0
    Protected mBonusRate As Double = 0
    Protected mBonusRateTip As String = ""
    Protected mFedTaxAmtsNeeded As Boolean = False

    Protected mEarningsWrapper As IEarningsWrapper
    Protected mIsDemo As Boolean
    Protected mDemoStatus As String = "S"
    Protected mUsesFedW4 As Boolean = False
    Protected mW4Name As String = ""
    Protected mW4Link As String = ""
    Protected mTaxGuideName As String = ""
    Protected mTaxGuideLink As String = ""

    ''' <summary>
    ''' Only subclasses and this assembly create instances. They fill the tax descriptions and
    ''' call the init methods.
    ''' </summary>
    Protected Friend Sub New()
    End Sub

    ''' <summary>
    ''' Pre tax deduction recognizer for Withholding tax 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property PreTaxRecognizerWh() As alteviaPreTaxRecognizer
        Get
            If HasWHTax Then
                ' Index 0 is used because HasWHTax has confirmed it is the withholding tax.
                Return mEmpTaxes(0).SelectedDefinition.PreTaxRec
            Else
                ' Without a withholding tax, callers still get a recognizer object rather than
                ' Nothing.
                Return New alteviaPreTaxRecognizer(False)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Federal taxable object for which this instance is tied to
    ''' </summary>
    ''' <value>
    ''' alteviaTaxObject federal object
    ''' </value>
    ''' <returns>
    ''' alteviaTaxObject federal object
    ''' </returns>
    ''' <remarks>
    ''' Set the federal taxable object if this object's withholding tax implementation is dependant
    ''' on the federal withholding tax object
    ''' </remarks>
    Public Overridable Property FedTaxObj() As alteviaTaxObject
        Get
            Return mFedTaxObj
        End Get
        Set(ByVal Value As alteviaTaxObject)
            mFedTaxObj = Value
        End Set
    End Property


    ''' <summary>
    ''' Performs initialization of an employee witholding tax 
    ''' </summary>
    ''' <remarks>
    ''' Creation of the default W/H tax object and its tax definition is performed here
    ''' Assign default values within the prompt list if desired. Prompt list values are
    ''' available via the Values collection
    ''' If there is more than one tax definition or more than one marital status and 
    ''' tax table is always associated with the marital status, the default tax table
    ''' is specified here. The default tax definition is specified with the
    ''' tax definitions collection index
    ''' </remarks>
    Protected Overridable Sub InitEmpTaxes()
        Dim EmpTax As alteviaTax, EmpTaxDesc As alteviaTaxDescription
        Dim TP As alteviaPrompts, I As Integer

        'loop thru all types of employee taxes
        For Each EmpTaxDesc In mEmpTaxDecs
            'create the W/H tax
            EmpTax = New alteviaTax
            EmpTax.TaxDescription = EmpTaxDesc
            ' Whole dollar rounding is taken from the first definition only, even if a
            ' different definition is selected later.
            EmpTax.WholeDollarRound = EmpTaxDesc.TaxDefinitions(0).ReqWholeDollarRound

            '*****create prompt values for prompt list
            TP = EmpTaxDesc.UIPrompts
            ' SetValueSize receives the upper index, not the count.
            If TP.Count > 0 Then
                'size the values collection to number of prompts
                EmpTax.SetValueSize(TP.Count - 1)

                'assign default values to the list
                For I = 0 To EmpTaxDesc.UIPrompts.Count - 1
                    EmpTax.PromptValues(I) = TP.Item(I).DeftValue
                    Select Case TP.Item(I).Type
                        ' These indexes are stored on the description itself, so every tax
                        ' sharing that description sees them. If two prompts share a type, the
                        ' later one wins.
                        Case pbPromptType.TaxStatus : EmpTaxDesc.MaritalIndex = I
                        Case pbPromptType.AddWH : EmpTaxDesc.AddedWhIndex = I
                        Case pbPromptType.Supplemental : EmpTaxDesc.SupIndex = I
                    End Select
                Next
            End If

            'select the first definition and set the override rate
            EmpTax.SelectDefinition(0)
            ' Only withholding taxes get the default supplemental rate as their override.
            ' mDeftSupRate must be set before this runs.
            If EmpTaxDesc.TaxType = pbTaxType.Withholding Then EmpTax.OverRideRate = mDeftSupRate
            ' mEmpTaxes keeps the order of mEmpTaxDecs. Index 0 is what HasWHTax,
            ' PreTaxRecognizerWh and FedSUITable rely on as the withholding tax.
            mEmpTaxes.Add(EmpTax)
        Next
    End Sub

    ''' <summary>
    ''' Performs initialization of an employer tax
    ''' </summary>
    ''' <remarks>
    ''' This is just like employee tax init, except that employers taxes are not
    ''' dependant on tax status, so there is only one employer tax per taxtype.
    ''' However, multiple definitions per tax are still supported.
    ''' If there is more than one tax definition, the first one is selected.
    ''' </remarks>
    Protected Overridable Sub InitEmperTaxes()
        Dim EmperTax As alteviaTax, EmperTaxDesc As alteviaTaxDescription

        'loop thru all types of er taxes and select the 1st def of each
        For Each EmperTaxDesc In mEmperTaxDecs
            EmperTax = New alteviaTax
            EmperTax.TaxDescription = EmperTaxDesc
            ' Like the employee taxes, whole dollar rounding comes from the first definition
            ' only.
            EmperTax.WholeDollarRound = EmperTaxDesc.TaxDefinitions(0).ReqWholeDollarRound
            'employer taxes dont use supplemental categories
            EmperTax.SelectDefinition(0)
            mEmperTaxes.Add(EmperTax)
        Next
    End Sub

    ''' <summary>
    ''' Calculate withholding taxes for the employee and employer
    ''' </summary>
    ''' <remarks>
    ''' Implement for employee and employer withholding taxes.
    ''' 1. The appropriate tax description is extracted
    ''' 2. The taxable earnings are computed
    ''' 3. The tax is computed and added to the result accum. which is stored in the
    '''    appropriate tax 
    ''' </remarks>
    Public Sub Calculate() Implements pbInterfaces.ITaxObject.Calculate
        'plug in the default demo dependant status
        If HasWHTax AndAlso mIsDemo Then mEmpTaxes(0).PromptValues(0) = mDemoStatus

        'collect the employee taxes first
        For I As Integer = 0 To mEmpTaxes.Count - 1
            ' Employee taxes run strictly in list order, so a tax derived from another
            ' employee tax must come after it in the list.
            CalcEmployeeTax(mEmpTaxes(I))
        Next

        'same for employer
        For I As Integer = 0 To mEmperTaxes.Count - 1
            ' Employer taxes run after all employee taxes. The base CalcEmployerTax does
            ' nothing, so their amounts are whatever subclasses set.
            CalcEmployerTax(mEmperTaxes(I))
        Next
    End Sub

    ''' <summary>
    ''' Calculates either the withholding or earned income credit for an employee
    ''' </summary>
    ''' <remarks> 
    ''' The appropriate private provider function is called.
    ''' </remarks>
    Protected Sub CalcEmployeeTax(ByVal TheTax As alteviaTax)
        With TheTax
            ' Cleared before every calculation, so a description never carries lines from a
            ' previous run.
            .CalcDesc.Clear()
            Select Case .TaxDescription.TaxType
                Case pbTaxType.Withholding
                    ' In demo mode the demo status overwrites whatever filing status was
                    ' entered, on every calculation.
                    If mIsDemo Then TheTax.PromptValues(.TaxDescription.MaritalIndex) = mDemoStatus
                    CalcEmployeeWHTax(TheTax)

                Case pbTaxType.AddedEarningsCredit
                    CalcEmployeeAeicCredit(TheTax)

                Case pbTaxType.Supplemental
                    'ensure supp applies
                    If .TaxDescription.UIPrompts.Count > 0 Then
                        Select Case .TaxDescription.UIPrompts.Item(0).Type
                            Case pbPromptType.SuppApply
                                ' The first prompt decides whether the supplemental tax
                                ' applies. A false value zeroes the tax unless it is locked; a
                                ' locked tax keeps its stored amount.
                                If Not CBool(TheTax.PromptValues(0)) Then
                                    If Not .Locked Then .Tax = 0
                                    Exit Sub
                                End If

                            Case pbPromptType.SuppFixedPerDollar, pbPromptType.SuppFixedPerPct
                                Dim Pct As Double = CDbl(TheTax.PromptValues(0))
                                ' An entered value of 0 means no supplemental tax, not a
                                ' zero-rate calculation.
                                If Pct = 0 Then
                                    If Not .Locked Then .Tax = 0
                                    Exit Sub
                                End If

                                'override the rate of the top bracket when the user entered a different one
                                Dim BracketIndex As Integer = .SelectedDefinition.TaxTables(0).Count - 1
                                ' The entry becomes the override only when it differs from the
                                ' top bracket rate of the first table. Otherwise the override is
                                ' cleared, so the table rate applies.
                                If Pct <> .SelectedDefinition.TaxTables(0).Item(BracketIndex).TaxRate Then .OverRideRate = Pct Else .OverRideRate = -1
                        End Select
                    End If
                    CalcEmployeeOtherTax(TheTax)

                Case pbTaxType.Local
                    'ensure local applies
                    If .SelectedDefinition.Name.Contains("None") Then
                        If Not .Locked Then .Tax = 0
                        Exit Sub
                    End If
                    ' Assumes every local tax description has at least one prompt. Unlike the
                    ' Supplemental case, there is no count check here.
                    Select Case .TaxDescription.UIPrompts.Item(0).Type
                        Case pbPromptType.SuppApply
                            If Not CBool(TheTax.PromptValues(0)) Then
                                If Not .Locked Then .Tax = 0
                                Exit Sub
                            End If

                        Case pbPromptType.SuppFixedPerDollar, pbPromptType.SuppFixedPerPct
                            ' Only definitions whose name contains "Other" take the user's
                            ' entry as the rate. For other definitions the prompt value is
                            ' ignored here.
                            If .SelectedDefinition.Name.Contains("Other") Then
                                Dim Pct As Double = CDbl(TheTax.PromptValues(0))
                                If Pct = 0 Then
                                    If Not .Locked Then .Tax = 0
                                    Exit Sub
                                End If
                                'set the user input as override rate for the calc methods
                                .OverRideRate = Pct
                            End If
                    End Select
                    CalcEmployeeLocalTax(TheTax)

                ' Any tax type outside the four handled here stops the whole calculation.
                Case Else : Throw New Exception("Unknown Tax Description Tax Type")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Calculate the withholding tax for the employee
    ''' </summary>
    ''' <remarks>
    ''' This function is an algorithm, which calls sublogic for each
    ''' step. Here orchestrated steps are: 1 annualizing of earnings,
    ''' 2 adjustments to earnings, then taxable earnings calculation,
    ''' 3 low income adjustments, 4 calculation of the tax from taxable earnings,
    ''' 5 an amount protector, 6 adjustments to the computed tax. A constant
    ''' runtime interface, Annualization, is required for calculations,
    ''' which use the payroll period manager.
    ''' See ordered methods below for skeleton of withholding tax calculation.
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeWHTax(ByVal TheTax As alteviaTax)
        ' Descriptive mode runs a parallel implementation and returns. Any change to a step
        ' here must be repeated in CalcEmployeeWHTaxDesc and its Desc helpers, or the two
        ' modes will give different taxes.
        If mDescCalc Then CalcEmployeeWHTaxDesc(TheTax) : Exit Sub
        Dim TaxableEarningsNeg As Boolean = False

        'loop compute employee's taxable earnings
        With TheTax
            ' A locked tax keeps its stored amount. Its TaxableEarnings, added tax, flat tax
            ' and rounding are not recomputed either.
            If .Locked Then Exit Sub
            ' Returns the absolute amount and reports the sign through the flag. The steps
            ' below always work on a positive figure.
            .TaxableEarnings = GetTaxableEarnings(TheTax, .SelectedDefinition, TaxableEarningsNeg)

            'if no earnings the tax is zero
            If .TaxableEarnings = 0 Then
                ' With zero earnings only the bracket steps are skipped. AddedTax, the flat
                ' tax and whole dollar rounding below still apply.
                .Tax = 0
            Else
                'begin the tax calculations which may be standardized into steps 2 - 5 
                Dim TaxableEarningsBkup As Double = .TaxableEarnings

                'setup the filing status for this type of W/H tax and check for special flags
                Dim HoldMaritalStatus As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
                Select Case HoldMaritalStatus.Code

                    'handle other special values here X = exempt L = flat
                    Case "X" : .Tax = 0
                    Case "L"
                        ' Uses OverRideRate as it stands, which InitEmpTaxes seeds with
                        ' mDeftSupRate. There is no annualizing or cent rounding before whole
                        ' dollar rounding. Example: 500.00 × 0.05 = 25.00.
                        .Tax = .TaxableEarnings * .OverRideRate

                    Case Else
                        Select Case .SelectedDefinition.TaxRateType
                            Case pbTaxRateType.FedLikeRate
                                ' Depends on FedTaxObj being set and on its first employee tax
                                ' already holding this period's amount. Nothing here
                                ' calculates it. Example: an override of 0.25 on a federal tax
                                ' of 120.00 gives 30.00.
                                .Tax = System.Math.Round(.OverRideRate * mFedTaxObj.EmployeeTaxes.Item(0).Tax, 2, MidpointRounding.AwayFromZero)
                                ' The federal amount already carries its own sign, so the
                                ' negative earnings flag is cleared to keep the sign from
                                ' being flipped a second time.
                                TaxableEarningsNeg = False
                            Case pbTaxRateType.FedSUITable
                                'this tax is derived from the first employee tax at the rate of the first bracket
                                .OverRideRate = .SelectedDefinition.TaxTables.Item(0).Item(0).TaxRate
                                ' Reads this object's own EmployeeTaxes(0), not the federal
                                ' object. Calculate runs mEmpTaxes in list order, so this tax
                                ' only sees a current value when the withholding tax at index
                                ' 0 comes before it. The first bracket rate overwrites
                                ' OverRideRate on every call. Example: 0.10 × 250.00 = 25.00.
                                .Tax = System.Math.Round(.OverRideRate * EmployeeTaxes.Item(0).Tax, 2, MidpointRounding.AwayFromZero)
                                TaxableEarningsNeg = False
                            Case pbTaxRateType.Bracketed, pbTaxRateType.Flat
                                ' Exemptions, allowances, brackets and credits all work on
                                ' annual amounts, so this must come first. DeAnnualize then
                                ' turns the annual tax back into a per-period tax.
                                .TaxableEarnings = Annualize(.TaxableEarnings)
                                OtherPreTaxCredit(TheTax)
                                StandardExemption(TheTax)

                                PreTaxAllowances(TheTax)
                                TaxCalc(TheTax)
                                PostTaxCredits(TheTax)
                                OtherPostTaxAdjustment(TheTax)
                                CheckLowIncomeExemption(TheTax)

                                .Tax = DeAnnualize(.Tax)
                                ' Restores the per-period taxable earnings so callers see the
                                ' period figure, not the annualized one left by the steps
                                ' above.
                                .TaxableEarnings = TaxableEarningsBkup

                            Case Else : Throw New Exception("Unknow Tax Rate Type; " & mTaxObjName & "; " & .TaxDescription.LongName)
                        End Select
                End Select
            End If

            'return sign back for neg tax
            If TaxableEarningsNeg Then .Tax = -1 * .Tax

            '----- added whtax 
            .Tax += .AddedTax

            'check for the flat tax option and add to the above based on pre tax rules applied
            'in addtition to the taxable earnings calculations
            If .TaxDescription.ExcludeCode = pbExclude.PreTaxFlatPlusTax _
                OrElse .TaxDescription.ExcludeCode = pbExclude.PreTaxFlatTax Then
                ' Added after the sign reversal and the added withholding, so the flat tax is
                ' never negated. It is also added before whole dollar rounding.
                .AddedFlatTax = mEarningsWrapper.GetFlatTax(mTaxObjId)
                .Tax += .AddedFlatTax
            End If

            '----- do whole dollar rounding if needed
            If .WholeDollarRound Then .Tax = System.Math.Round(.Tax, 0, MidpointRounding.AwayFromZero)
        End With
    End Sub

    ''' <summary>
    ''' A Tax Objects can implement a pre-tax credit which is tax avoidance.
    ''' This function adjusts the EmployeeWH taxable earnings to reflect this.
    ''' </summary>
    ''' <remarks>
    ''' Subordinate tax objects override this when their state defines such a credit.
    ''' </remarks>
    Protected Overridable Sub OtherPreTaxCredit(ByVal TheTax As alteviaTax)
    End Sub


    ''' <summary>
    ''' Deduct personal and dependant exemptions from taxable earnings
    ''' </summary>
    ''' <remarks>
    ''' The exemptions are gotten from the dependacies prompt, of which,
    ''' there is one for every wh tax description.  All subordinate Tax
    ''' objects, which implement a standard exemption do it here
    ''' </remarks>
    Protected Overridable Sub StandardExemption(ByVal TheTax As alteviaTax)
        'Get the standard exemption based on the filing status
        With TheTax
            ' The status pick list item's Value is the exemption amount. It is subtracted
            ' after annualizing, so it is an annual figure. Example: 30,000 − 12,000 = 18,000,
            ' while 8,000 − 12,000 is floored to 0.
            Dim HoldMaritalStatus As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
            .TaxableEarnings -= HoldMaritalStatus.Value
            If .TaxableEarnings < 0 Then .TaxableEarnings = 0
        End With
    End Sub


    ''' <summary>
    ''' Adjust taxable earnings for pre-tax allowances
    ''' </summary>
    ''' <remarks>
    ''' Pre-tax allowances are those withheld from an employee's gross
    ''' earnings.  TaxableEarnings adjusted by this function MUST therefore 
    ''' NOT be a part of the gross earnings of the employee. Pre Tax allowance
    ''' deductions made for vendors such as IL where these are substitued for
    ''' employee exemptions, are made through the standard exemption function.
    ''' </remarks>
    Protected Overridable Sub PreTaxAllowances(ByVal TheTax As alteviaTax)
        With TheTax
            Dim I As Integer = 1
            'catch all loop for all pre-tax prompts
            While (I < .TaxDescription.UIPrompts.Count)
                Dim UIPrompt As alteviaPrompt = .TaxDescription.UIPrompts.Item(I)
                If UIPrompt.Type <> pbPromptType.BracketNum Then I += 1 : Continue While
                Select Case UIPrompt.SubType
                    ' Amount subtracts the entered value directly, in annual terms because
                    ' this runs after annualizing.
                    Case pbPromptSubType.Amount : .TaxableEarnings -= CDbl(.PromptValues(I))
                    ' Example: 2 allowances × an AssocValue of 4,000 removes 8,000 from annual
                    ' taxable earnings.
                    Case pbPromptSubType.TimesAssocValue : .TaxableEarnings -= CDbl(.PromptValues(I)) * CDbl(UIPrompt.AssocValue)
                    ' AssocValue prompts are post-tax credits, applied against the tax in
                    ' PostTaxCredits, so nothing is done with them here.
                    Case pbPromptSubType.AssocValue
                    Case Else : Throw New Exception("Unknown Allowance Type")
                End Select
                I += 1
            End While

            'ensure that taxable earnings does not go negative
            If .TaxableEarnings < 0 Then .TaxableEarnings = 0
        End With
    End Sub

    ''' <summary>
    ''' Compute the tax from taxable earnings
    ''' </summary>
    ''' <remarks>
    ''' Here we are in effect computing a bracketed tax or a flat tax
    ''' based on the tax calculation type.
    ''' Flat tax rates are in sent decimal form as 1% would be .01
    ''' </remarks>
    Protected Overridable Sub TaxCalc(ByVal TheTax As alteviaTax)
        With TheTax
            'setup filing status, tax table if nec. and calculate tax
            Dim ps As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
            ' The status pick item's Tag selects which tax table applies, so every status
            ' needs a matching table.
            Dim TT As alteviaTaxTable = .SelectedDefinition.TaxTables(ps.Tag)
            Select Case .SelectedDefinition.TaxRateType
                ' The Flat rate comes from the first bracket of the table. OverRideRate plays
                ' no part at this step.
                Case pbTaxRateType.Flat : .Tax = System.Math.Round(.TaxableEarnings * TT.Item(0).TaxRate, 2, MidpointRounding.AwayFromZero)
                ' Example: with BaseTax 100.00, StartingAmt 10,000 and rate 0.05, annual
                ' earnings of 12,000 give 100 + 2,000 × 0.05 = 200.00.
                Case pbTaxRateType.Bracketed : Dim TB As alteviaTaxBracket = TT.TaxBracket(.TaxableEarnings)
                    .Tax = System.Math.Round(TB.BaseTax + _
                        ((.TaxableEarnings - TB.StartingAmt) * TB.TaxRate), 2, MidpointRounding.AwayFromZero)
                Case Else : Throw New Exception("Unknown tax rate type for " & mTaxObjName)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Apply post-tax credits to employee's withholding tax.
    ''' </summary>
    ''' <remarks>
    ''' Post tax credits are credit allowances made against the tax
    ''' we look up the credit amount from the tax prompt values
    ''' </remarks>
    Protected Overridable Sub PostTaxCredits(ByVal TheTax As alteviaTax)
        'further loop for post-tax credits
        With TheTax
            For I As Integer = 1 To .TaxDescription.UIPrompts.Count - 1
                Dim UIPrompt As alteviaPrompt = .TaxDescription.UIPrompts.Item(I)
                ' Stops at the first prompt after index 0 that is not BracketNum. Credit
                ' prompts therefore must be contiguous from index 1, unlike PreTaxAllowances,
                ' which skips over other prompt types.
                If UIPrompt.Type <> pbPromptType.BracketNum Then Exit For
                Select Case UIPrompt.SubType
                    Case pbPromptSubType.Amount
                    Case pbPromptSubType.TimesAssocValue
                    ' Each credit is count × AssocValue, rounded to cents, with the tax
                    ' floored at 0. Example: 3 × 25.00 takes 75.00 off an annual tax of
                    ' 400.00, leaving 325.00.
                    Case pbPromptSubType.AssocValue : .Tax -= _
                        System.Math.Round(CDbl(.PromptValues(I)) * CDbl(UIPrompt.AssocValue), 2, MidpointRounding.AwayFromZero)
                        If .Tax < 0 Then .Tax = 0
                    Case Else : Throw New Exception("Unknown Allowance Type")
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Place holder to allow for ancillary defined adjustments important for separate 
    ''' withholding tax objects 
    ''' </summary>
    Protected Overridable Sub OtherPostTaxAdjustment(ByVal TheTax As alteviaTax)
    End Sub

    ''' <summary>
    ''' Place holder for tax objects which limit the tax withheld for low income employees
    ''' </summary>
    Protected Overridable Sub CheckLowIncomeExemption(ByVal TheTax As alteviaTax)
    End Sub


    ''' <summary>
    ''' Calculates the withholding tax for the employee.
    ''' </summary>
    ''' <remarks>
    ''' This function is an algorithm, which calls sublogic for each 
    ''' step. Here orchestrated steps are: 1 annualizing of earnings, 
    ''' 2 adjustments to earnings, then taxable earnings calculation,
    ''' 3 low income adjustments, 4 calculation of the tax from taxable 
    ''' earnings, 5 an amount protector, 6 adjustments to the computed
    ''' tax. A constant runtime interface, Annualization, is required 
    ''' for calculations, which use the payroll period manager. See 
    ''' ordered methods below for skeleton of withholding tax calculation. 
    '''</remarks>
    Protected Overridable Sub CalcEmployeeWHTaxDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = "" : Dim TEBackup As Double, BackupTE As Double
        Dim HoldMaritalStatus As alteviaCodeDescPair
        Dim TaxableEarningsNeg As Boolean = False

        'loop compute employee's taxable earnings
        Dim WorkTax As Double = 0
        Dim TEDesc As String = ""

        With TheTax
            'add a description of tax object to be presented
            sDesc = "**" & mTaxObjName & ": " & .SelectedDefinition.Name
            .CalcDesc.Add(sDesc)

            If .Locked Then
                sDesc = String.Format("Tax is locked at {0:C}", .Tax)
                .CalcDesc.Add(sDesc)
                Exit Sub
            End If

            .TaxableEarnings = GetTaxableEarningsDesc(TheTax, .SelectedDefinition, TaxableEarningsNeg)

            'if no earnings the tax is zero
            If .TaxableEarnings = 0 Then
                sDesc = "Taxable earnings of $0.00; tax is $0.00" : .CalcDesc.Add(sDesc) : .Tax = 0
            Else
                'begin the tax calculations which may be standardized into steps 2 - 5
                BackupTE = .TaxableEarnings 'for exemption and restore

                'setup the filing status for this type of W/H tax and check for special flags
                HoldMaritalStatus = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
                Select Case HoldMaritalStatus.Code

                    'handle other special values here X = exempt L = flat
                    Case "X"
                        sDesc = "Employee is exempt; computed tax is $0.00"
                        .CalcDesc.Add(sDesc)
                        .Tax = 0

                    Case "L"
                        .Tax = .TaxableEarnings * .OverRideRate
                        sDesc = String.Format("Flat rate calculation; {0:F}% of {1:C} is {2:C}", .OverRideRate * 100, .TaxableEarnings, .Tax)
                        .CalcDesc.Add(sDesc)

                    Case Else
                        Select Case .SelectedDefinition.TaxRateType
                            Case pbTaxRateType.FedLikeRate
                                'keep only the header line of the description
                                sDesc = .CalcDesc(0)
                                .CalcDesc.Clear()
                                .CalcDesc.Add(sDesc)

                                ' The flag is cleared for the same reason as in
                                ' CalcEmployeeWHTax: the federal amount already carries its
                                ' sign.
                                TaxableEarningsNeg = False 'the tax is derived from the federal tax, so its sign is not reversed here
                                TEBackup = mFedTaxObj.EmployeeTaxes.Item(0).Tax
                                .Tax = System.Math.Round((.OverRideRate * TEBackup), 2, MidpointRounding.AwayFromZero)
                                sDesc = String.Format("{0:F}% of Federal W/H of {1:C} is {2:C}", .OverRideRate * 100, TEBackup, .Tax)
                                .CalcDesc.Add(sDesc)

                            Case pbTaxRateType.FedSUITable
                                'this tax is derived from the first employee tax at the rate of the first bracket
                                .OverRideRate = .SelectedDefinition.TaxTables.Item(0).Item(0).TaxRate
                                sDesc = .CalcDesc(0)
                                .CalcDesc.Clear()
                                .CalcDesc.Add(sDesc)

                                TaxableEarningsNeg = False 'the tax is derived from another tax, so its sign is not reversed here
                                TEBackup = EmployeeTaxes.Item(0).Tax
                                .Tax = System.Math.Round((.OverRideRate * TEBackup), 2, MidpointRounding.AwayFromZero)
                                sDesc = String.Format("{0:F}% of State W/H of {1:C} is {2:C}", .OverRideRate * 100, TEBackup, .Tax)
                                .CalcDesc.Add(sDesc)

                            Case pbTaxRateType.Bracketed, pbTaxRateType.Flat
                                TEBackup = .TaxableEarnings
                                .TaxableEarnings = Annualize(.TaxableEarnings)

                                ' The annualizing line is written only when the factor differs
                                ' from 1, so a yearly pay period shows no such line.
                                If mPayPeriodMgr.AnnualizationFactor <> 1 Then
                                    sDesc = String.Format("{0:C} annualized is {1:C}", TEBackup, .TaxableEarnings)
                                    .CalcDesc.Add(sDesc)
                                End If

                                OtherPreTaxCreditDesc(TheTax)
                                StandardExemptionDesc(TheTax)

                                PreTaxAllowancesDesc(TheTax)
                                TaxCalcDesc(TheTax)
                                PostTaxCreditsDesc(TheTax)

                                OtherPostTaxAdjustmentDesc(TheTax)
                                CheckLowIncomeExemptionDesc(TheTax)

                                TEBackup = .Tax
                                .Tax = DeAnnualize(.Tax)

                                If mPayPeriodMgr.AnnualizationFactor <> 1.0# Then
                                    sDesc = String.Format("{0:C} de-annualized is {1:C}", TEBackup, .Tax)
                                    .CalcDesc.Add(sDesc)
                                End If

                                .TaxableEarnings = BackupTE

                            Case Else : Throw New Exception("Unknow Tax Rate Type; " & mTaxObjName & "; " & .TaxDescription.LongName)
                        End Select
                End Select
            End If

            'return sign back for neg tax
            If TaxableEarningsNeg Then .Tax = -1 * .Tax : sDesc = String.Format("Reversing sign back; Tax is {0:C}", .Tax) : .CalcDesc.Add(sDesc)

            'check for the flat tax option and add to the above based on pre tax rules applied
            'in addtition to the taxable earnings calculations
            If .TaxDescription.ExcludeCode = pbExclude.PreTaxFlatPlusTax _
                OrElse .TaxDescription.ExcludeCode = pbExclude.PreTaxFlatTax Then
                ' Here the flat tax is added before the added withholding. The total matches
                ' CalcEmployeeWHTax, which adds them in the other order.
                TEBackup = .Tax
                ' The wrapper receives CalcDesc and may add its own lines describing the flat
                ' tax.
                .AddedFlatTax = mEarningsWrapper.GetFlatTax(mTaxObjId, .CalcDesc)

                .Tax += .AddedFlatTax
                If .AddedFlatTax <> 0 Then
                    sDesc = String.Format("{0:C} plus separate flat tax of {1:C} is {2:C}", TEBackup, .AddedFlatTax, .Tax)
                    .CalcDesc.Add(sDesc)
                End If
            End If

            TEBackup = .Tax
            '----- added whtax 
            If .AddedTax <> 0 Then .Tax += .AddedTax : sDesc = String.Format("{0:C} plus added W/H of {1:C} is {2:C}", TEBackup, .AddedTax, .Tax) : .CalcDesc.Add(sDesc)

            'do whole dollar rounding if needed
            If .WholeDollarRound Then .Tax = System.Math.Round(.Tax, 0, MidpointRounding.AwayFromZero) : sDesc = String.Format("Whole dollar rounding requested, tax is {0:C}", .Tax) : .CalcDesc.Add(sDesc)
        End With
    End Sub


    ''' <summary>
    ''' A Tax Objects can implement a pre-tax credit which is tax avoidance.
    ''' This function adjusts the EmployeeWH taxable earnings to reflect this.
    ''' </summary>
    ''' <remarks>
    ''' Subordinate tax objects override this when their state defines such a credit.
    ''' </remarks>
    Protected Overridable Sub OtherPreTaxCreditDesc(ByVal TheTax As alteviaTax)
    End Sub

    ''' <summary>
    ''' Deduct personal and dependant exemptions from taxable earnings
    ''' </summary>
    ''' <remarks>
    ''' The exemptions are gotten from the dependacies prompt, of which,
    ''' there is one for every wh tax description.  All subordinate Tax
    ''' objects, which implement a standard exemption do it here.
    ''' </remarks>
    Protected Overridable Sub StandardExemptionDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        With TheTax
            Dim HoldMaritalStatus As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
            ' A zero exemption adds no description line and leaves the earnings unchanged.
            If HoldMaritalStatus.Value = 0 Then Exit Sub

            Dim TEPre As Double = .TaxableEarnings
            .TaxableEarnings -= HoldMaritalStatus.Value
            If .TaxableEarnings < 0 Then .TaxableEarnings = 0

            sDesc = String.Format("{0:N2} reduced by standard exemption of {1:N2} is {2:C}", TEPre, HoldMaritalStatus.Value, .TaxableEarnings)
            .CalcDesc.Add(sDesc)
        End With
    End Sub

    ''' <summary>
    ''' Adjust taxable earnings for pre-tax allowances.
    ''' </summary>
    ''' <remarks>
    ''' Pre-tax allowances are those withheld from and employee's gross earnings.
    ''' TaxableEarnings adjusted by this function MUST therefor NOT be a part of the
    ''' gross earnings of the employee. Pre Tax allowance deductions made for vendors
    ''' such as IL where these are substitued for employee exemptions, are made through
    ''' the standard exemption function.
    ''' </remarks>
    Protected Overridable Sub PreTaxAllowancesDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        With TheTax
            Dim I As Integer = 1
            Dim TEPre As Double, AmtOrPct As Double = 0 : Dim AssocAmt As Double = 0

            'catch all loop for all pre-tax prompts
            While (I < .TaxDescription.UIPrompts.Count)
                Dim UIPrompt As alteviaPrompt = .TaxDescription.UIPrompts.Item(I)

                If UIPrompt.Type <> pbPromptType.BracketNum Then I += 1 : Continue While
                TEPre = .TaxableEarnings
                Select Case UIPrompt.SubType
                    Case pbPromptSubType.Amount

                        AmtOrPct = CDbl(.PromptValues(I))
                        .TaxableEarnings -= AmtOrPct
                        If .TaxableEarnings < 0 Then .TaxableEarnings = 0
                        If AmtOrPct <> 0 Then
                            sDesc = String.Format("{0:C} reduced by {1:N2}({2}) is {3:C}", TEPre, AmtOrPct, UIPrompt.Desc, .TaxableEarnings)
                            .CalcDesc.Add(sDesc)
                        End If

                    Case pbPromptSubType.TimesAssocValue

                        AmtOrPct = CDbl(.PromptValues(I))
                        AssocAmt = CDbl(UIPrompt.AssocValue)
                        .TaxableEarnings -= AmtOrPct * AssocAmt

                        'ensure that taxable earnings does not go negative
                        If .TaxableEarnings < 0 Then .TaxableEarnings = 0

                        If AmtOrPct <> 0 Then
                            sDesc = String.Format("{0:C} reduced by {1:N0}({2}={3:N0}) is {4:C}", TEPre, AmtOrPct, UIPrompt.Desc, AssocAmt, .TaxableEarnings)
                            .CalcDesc.Add(sDesc)
                        End If

                    Case pbPromptSubType.AssocValue
                    Case Else : Throw New Exception("Unknown Allowance Type")
                End Select
                I += 1
            End While

            'round taxable earnings to the nearest cent
            .TaxableEarnings = System.Math.Round(.TaxableEarnings, 2, MidpointRounding.AwayFromZero)
        End With
    End Sub

    ''' <summary>
    ''' Compute the tax from taxable earnings.
    ''' </summary>
    ''' <remarks>
    ''' Here we are in effect computing a bracketed tax or a flat tax
    ''' based on the tax calculation type.
    ''' Flat tax rates are in sent decimal form as 1% would be .01
    ''' </remarks>
    Protected Overridable Sub TaxCalcDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        With TheTax
            'setup filing status, tax table if nec and calculate tax
            Dim ps As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
            Dim TTS As alteviaTaxTables = .SelectedDefinition.TaxTables
            Dim TT As alteviaTaxTable = TTS(ps.Tag)
            ' A selected-table line is shown only when there is more than one table to choose
            ' from. An unnamed table is reported by the status description instead.
            If .SelectedDefinition.TaxTables.Count > 1 Then
                If String.IsNullOrEmpty(TT.Name) Then
                    sDesc = ps.Desc & " tax table selected"
                Else
                    sDesc = TT.Name & " tax table selected"
                End If
                .CalcDesc.Add(sDesc)
            End If

            Select Case .SelectedDefinition.TaxRateType
                Case pbTaxRateType.Flat
                    .Tax = System.Math.Round(.TaxableEarnings * TT.Item(0).TaxRate, 2, MidpointRounding.AwayFromZero)
                    sDesc = String.Format("Tax: {0}% of {1:C} is {2:C}", (TT.Item(0).TaxRate * 100).ToString(), .TaxableEarnings, .Tax)
                    .CalcDesc.Add(sDesc)

                Case pbTaxRateType.Bracketed : Dim TB As alteviaTaxBracket = TT.TaxBracket(.TaxableEarnings)
                    .Tax = System.Math.Round(TB.BaseTax + _
                        ((.TaxableEarnings - TB.StartingAmt) * TB.TaxRate), 2, MidpointRounding.AwayFromZero)
                    sDesc = String.Format("Tax: {0:C} plus {1}% of amount over {2:C} is {3:C}", TB.BaseTax, (TB.TaxRate * 100).ToString(), TB.StartingAmt, .Tax)
                    .CalcDesc.Add(sDesc)

                Case Else : Throw New Exception("Unknown tax rate type for " & mTaxObjName)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Apply post-tax credits to employee's withholding tax
    ''' </summary>
    ''' <remarks>
    ''' Post tax credits are credit allowances made against the tax
    ''' we look up the credit amount from the tax prompt values
    ''' </remarks>
    Protected Overridable Sub PostTaxCreditsDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        'further loop for post-tax credits
        With TheTax
            Dim AmtOrPct As Double = 0 : Dim AssocAmt As Double = 0 : Dim TaxPre As Double
            For I As Integer = 1 To .TaxDescription.UIPrompts.Count - 1
                Dim UIPrompt As alteviaPrompt = .TaxDescription.UIPrompts.Item(I)

                '--- there could be misc taxable yes no prompts or other list prompts
                If UIPrompt.Type <> pbPromptType.BracketNum Then Exit For
                Select Case UIPrompt.SubType
                    Case pbPromptSubType.Amount
                    Case pbPromptSubType.TimesAssocValue
                    ' Only AssocValue prompts hold credits. Amount and TimesAssocValue were
                    ' already applied to earnings in PreTaxAllowancesDesc.
                    Case pbPromptSubType.AssocValue : AmtOrPct = CDbl(.PromptValues(I))
                        If AmtOrPct <> 0 Then
                            AssocAmt = CDbl(UIPrompt.AssocValue) : TaxPre = .Tax : .Tax -= AmtOrPct * AssocAmt
                            If .Tax < 0 Then .Tax = 0
                            sDesc = String.Format("{0:C} reduced by credit for {1:N}({2}=${3:N2}) is {4:C}", TaxPre, _
                                AmtOrPct, UIPrompt.Desc, AssocAmt, .Tax)
                            .CalcDesc.Add(sDesc)
                        End If

                    Case Else : Throw New Exception("Unknown Allowance Type")
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Placeholder to allow for ancillary defined adjustments 
    ''' important for separate withholding tax objects
    ''' </summary>
    Protected Overridable Sub OtherPostTaxAdjustmentDesc(ByVal TheTax As alteviaTax)
    End Sub

    ''' <summary>
    ''' Place holder for tax objects which limit the tax withheld for low income employees
    ''' </summary>
    Protected Overridable Sub CheckLowIncomeExemptionDesc(ByVal TheTax As alteviaTax)
    End Sub


    ''' <remarks>
    ''' Specialized tax objects which define an AEIC must override this.
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeAeicCredit(ByVal TheTax As alteviaTax)
        ' Any description with the AEIC type must be paired with a subclass that overrides
        ' this, or Calculate throws.
        Throw New Exception("Sub 'CalcEmployeeAeicCredit' was not overriden and you have defined AEIC")
    End Sub

    ''' <summary>
    ''' Calculates all non withholding employee flat taxes
    ''' </summary>
    ''' <remarks>
    ''' The flat tax calculation is performed and any flat rate specified by the employee
    ''' is used instead of the default flat rate
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeOtherTax(ByVal TheTax As alteviaTax)
        If mDescCalc Then CalcEmployeeOtherTaxDesc(TheTax) : Exit Sub
        With TheTax
            .CalcDesc.Clear()
            If .Locked Then Exit Sub
            ' With no selected definition the existing Tax is left as it is.
            If .SelectedDefinition Is Nothing Then Exit Sub
            .Tax = TaxDefCalc(.SelectedDefinition, TheTax)
        End With
    End Sub

    ''' <summary>
    ''' Calculates all non withholding employee flat taxes
    ''' </summary>
    ''' <remarks>
    ''' The flat tax calculation is performed and any flat rate specified by the employee
    ''' is used instead of the default flat rate
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeOtherTaxDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        With TheTax
            .CalcDesc.Clear()
            sDesc = "**" & mTaxObjName & ": " & .TaxDescription.LongName
            .CalcDesc.Add(sDesc)

            If .Locked Then
                sDesc = String.Format("Tax is locked at {0:C}", .Tax)
                .CalcDesc.Add(sDesc)
                Exit Sub
            End If
            If .SelectedDefinition Is Nothing Then Exit Sub
            .Tax = TaxDefCalcDesc(.SelectedDefinition, TheTax)
        End With
    End Sub

    ''' <summary>
    ''' Calculates the local tax
    ''' </summary>
    ''' <remarks>
    ''' The flat tax calculation is performed and any flat rate specified 
    ''' by the employee is used instead of the default flat rate
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeLocalTax(ByVal TheTax As alteviaTax)
        If mDescCalc Then CalcEmployeeLocalTaxDesc(TheTax) : Exit Sub
        With TheTax
            If .Locked Then Exit Sub
            If .SelectedDefinition Is Nothing Then Exit Sub
            .Tax = TaxDefCalc(.SelectedDefinition, TheTax)
        End With
    End Sub

    ''' <remarks>
    ''' The flat tax calculation is performed and any flat rate specified by the
    ''' employee is used instead of the default flat rate.
    ''' </remarks>
    Protected Overridable Sub CalcEmployeeLocalTaxDesc(ByVal TheTax As alteviaTax)
        Dim sDesc As String = ""
        With TheTax
            .CalcDesc.Clear()
            sDesc = "**" & mTaxObjName & ": " & .TaxDescription.LongName
            .CalcDesc.Add(sDesc)

            If .Locked Then
                sDesc = String.Format("Tax is locked at {0:C}", .Tax)
                .CalcDesc.Add(sDesc)
                Exit Sub
            End If

            If .SelectedDefinition Is Nothing Then sDesc = "No selected definition; Tax is $0.00" : .Tax = 0 : Exit Sub
            .Tax = TaxDefCalcDesc(.SelectedDefinition, TheTax)
        End With
    End Sub

    ''' <summary>
    ''' Calculates all employer taxes
    ''' </summary>
    ''' <remarks>
    ''' Algorithmic details for each tax and associated taxable earnings are specified in subordinate classes
    ''' </remarks>
    Protected Overridable Sub CalcEmployerTax(ByVal TheTax As alteviaTax)
        'ER generic taxes may be managed here as all er taxes are totaled in one amt 
        'There may however be specialized er tax reporting requirements 
    End Sub

    ''' <summary>
    ''' Implements calculation of taxing based on balance rules applied to defined
    ''' taxable earnings. It takes into account ytd earnings for taxes with low
    ''' taxable earnings amounts. In such cases tax may be exempt or a flat rate
    ''' is applied by bracket.
    ''' </summary>
    ''' <remarks>As always additional prompts may be implemented to provide the
    ''' calculation information desired</remarks>
    Protected Overridable Function TaxDefCalc(ByVal sd As alteviaTaxDefinition, ByVal TheTax As alteviaTax) As Double
        Dim TEIsNeg As Boolean
        Dim Result As Double = 0 : Dim ExcludeFlatTax As Double = 0 : Dim TEWorking As Double
        With TheTax
            'setup taxable earnings and tax table
            TEWorking = GetTaxableEarnings(TheTax, sd, TEIsNeg)
            Dim TT As alteviaTaxTable
            ' With a single table it is used for every status. Otherwise the status pick
            ' item's Tag picks the table, as in TaxCalc.
            If sd.TaxTables.Count = 1 Then
                TT = sd.TaxTables(0)
            Else
                Dim ps As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
                TT = sd.TaxTables(ps.Tag)
            End If
            'calculate the tax based on taxing method
            Select Case sd.TaxRateType
                ' The first bracket's StartingAmt serves as the yearly wage base, and the last
                ' bracket's rate applies unless overridden. Example with a base of 7,000 and
                ' rate 0.01: YTD 6,500 plus current 1,000 taxes only 500, giving 5.00. With
                ' YTD at 7,000 or more the tax is 0.
                Case pbTaxRateType.FixedByBracket
                    Dim maxAmt As Double = TT.Item(0).StartingAmt
                    Dim ybw As Double = TEWorking + .YearToDateEarnings
                    Dim wb As alteviaTaxBracket = TT.Item(TT.Count - 1)
                    ' An OverRideRate of -1 is the marker for "no override". Any other value,
                    ' including 0, replaces the table rate.
                    If .OverRideRate <> -1 Then ExcludeFlatTax = .OverRideRate Else ExcludeFlatTax = wb.TaxRate

                    If .YearToDateEarnings >= maxAmt Then
                        Result = 0
                    ElseIf ybw > maxAmt Then
                        Result = System.Math.Round((maxAmt - .YearToDateEarnings) * ExcludeFlatTax, 2, MidpointRounding.AwayFromZero)
                    Else
                        Result = System.Math.Round(TEWorking * ExcludeFlatTax, 2, MidpointRounding.AwayFromZero)
                    End If

                Case pbTaxRateType.Flat
                    'flat tax at the rate of the first bracket unless overridden
                    Dim tb As alteviaTaxBracket = TT(0)
                    If Not .OverRideRate = -1 Then ExcludeFlatTax = .OverRideRate Else ExcludeFlatTax = tb.TaxRate
                    Result = System.Math.Round(TEWorking * ExcludeFlatTax, 2, MidpointRounding.AwayFromZero)

                ' Taxes only the part of YTD plus current earnings above the first bracket's
                ' StartingAmt. Example with a start of 100,000: YTD 95,000 plus current 10,000
                ' taxes 5,000. YTD 120,000 plus current 10,000 taxes the full 10,000, because
                ' the Max picks YTD as the floor.
                Case pbTaxRateType.OyYtdTopBktRate
                    Dim tb As alteviaTaxBracket = TT.Item(0)
                    If Not .OverRideRate = -1 Then ExcludeFlatTax = .OverRideRate Else ExcludeFlatTax = tb.TaxRate
                    Dim ytdTaxableEarnings As Double = .YearToDateEarnings + TEWorking
                    If ytdTaxableEarnings > tb.StartingAmt Then
                        'accum over bracket to compute taxablEarnings to base tax over
                        Dim delta As Double = System.Math.Max(.YearToDateEarnings, tb.StartingAmt)
                        ytdTaxableEarnings -= delta
                        Result = System.Math.Round((ytdTaxableEarnings * ExcludeFlatTax), 2, MidpointRounding.AwayFromZero)

                        'set the taxable earnings but leave YTD as is
                        TEWorking = ytdTaxableEarnings
                    Else : Result = 0 ' silently return 0 when ytd earnings are not over the bracket
                    End If

                ' Needs at least two brackets. Bracket 0's StartingAmt is the annual cap and
                ' bracket 1 holds the rate. Example: annualized 60,000 against a 50,000 cap at
                ' 0.01 gives 500.00 a year before de-annualizing. The product is not rounded
                ' here; DeAnnualize rounds the result to cents.
                Case pbTaxRateType.AnnFlatAmount
                    Dim te As Double = Annualize(TEWorking)
                    Dim tb As alteviaTaxBracket = TT.Item(1)
                    Dim te_max As alteviaTaxBracket = TT.Item(0)
                    ' Like the other rate types, an OverRideRate of -1 falls back to the table
                    ' rate.
                    If Not .OverRideRate = -1 Then ExcludeFlatTax = .OverRideRate Else ExcludeFlatTax = tb.TaxRate
                    If te >= te_max.StartingAmt Then Result = te_max.StartingAmt * ExcludeFlatTax Else Result = te * ExcludeFlatTax
                    Result = DeAnnualize(Result)

                ' OverRideRate is used as a dollar amount here, not a rate. BaseTax is charged
                ' as is each period, with no annualizing.
                Case pbTaxRateType.FixedAmount
                    If Not .OverRideRate = -1 Then Result = .OverRideRate Else Result = TT.Item(0).BaseTax

                ' BaseTax is an annual amount and is de-annualized. An override is taken as
                ' the per-period amount as it stands.
                Case pbTaxRateType.FlatAmount
                    If Not .OverRideRate = -1 Then Result = .OverRideRate Else Result = DeAnnualize(TT.Item(0).BaseTax)

                Case pbTaxRateType.Bracketed
                    Dim te As Double = Annualize(TEWorking)
                    Dim tb As alteviaTaxBracket = TT.TaxBracket(te)
                    ' Brackets are looked up on annualized earnings, and the annual tax is
                    ' brought back to the period afterwards.
                    Result = System.Math.Round(tb.BaseTax + ((te - tb.StartingAmt) * tb.TaxRate), 2, MidpointRounding.AwayFromZero)
                    Result = DeAnnualize(Result)
            End Select

            'cache the last taxable Earnings for the situation when we de-annualize and keep current ytd taxable
            'earnings used by the bracket system etc intact
            .TaxableEarnings = TEWorking
        End With
        ' The sign is restored before nested definitions are added. Each nested definition
        ' applies its own sign from its own taxable earnings.
        If TEIsNeg Then Result = -1 * Result 'ret sign back for neg taxable earnings

        If sd.NestedDefinitions IsNot Nothing Then
            ' Nested definitions are added to this definition's result. Each one looks up its
            ' own taxable earnings and table.
            For Each SubDef As alteviaTaxDefinition In sd.NestedDefinitions : Result += TaxDefCalc(SubDef, TheTax) : Next
        End If
        Return Result
    End Function


    ''' <summary>
    '''  Abstraction for gettting taxable earnings which may change approach should
    ''' future experience warrant
    ''' </summary>
    ''' <remarks>A neg flag is always raised after taxable earnings are determined
    ''' since some states run the numbers and return a negative tax for negative taxable 
    ''' earnings
    ''' </remarks>
    Protected Overridable Function GetTaxableEarnings(ByVal TheTax As alteviaTax, ByVal SD As alteviaTaxDefinition, ByRef Neg As Boolean) As Double
        ' The exclude code and the definition's pre-tax recognizer decide which earnings the
        ' wrapper counts.
        Dim TermTaxableEarnings As Double = mEarningsWrapper.TaxableEarnings(mTaxObjId, TheTax.TaxDescription.ExcludeCode, SD.PreTaxRec)

        'check here for negative earnings, raise flag and reverse the sign
        If TermTaxableEarnings < 0 Then Neg = True : TermTaxableEarnings *= -1 Else Neg = False
        Return TermTaxableEarnings
    End Function

    ''' <summary>
    ''' Implements calculation of taxing based on balance rules applied to 
    ''' defined taxable earnings. It takes into account ytd earnings for taxes with
    ''' low taxable earnings amounts. In such cases tax may be exempt or a flat rate
    ''' is applied by bracket.
    ''' </summary>
    ''' <remarks>As always additional prompts may be implemented to provide the
    ''' calculation information desired.
    ''' </remarks>
    Protected Overridable Function TaxDefCalcDesc(ByVal sd As alteviaTaxDefinition, ByVal TheTax As alteviaTax) As Double
        Dim sDesc As String = ""
        Dim PrevAmt As Double
        Dim HasNegTE As Boolean = False
        Dim flatRate As Double = 0
        Dim tax As Double = 0
        'setup taxable earnings and tax table
        Dim TE As Double
        With TheTax
            ' The definition name is shown only when the description has more than one
            ' definition to choose from.
            If .TaxDescription.TaxDefinitions.Count > 1 Then
                sDesc = String.Format("Calculating tax for: {0}", sd.Name)
                .CalcDesc.Add(sDesc)
            End If

            TE = GetTaxableEarningsDesc(TheTax, sd, HasNegTE)
            Dim TT As alteviaTaxTable
            If sd.TaxTables.Count = 1 Then
                TT = sd.TaxTables(0)
            Else
                Dim ps As alteviaCodeDescPair = .TaxDescription.UIPrompts.Item(.TaxDescription.MaritalIndex).PickList.Item(.SelectedStatus)
                TT = sd.TaxTables(ps.Tag)
                If String.IsNullOrEmpty(TT.Name) Then
                    sDesc = ps.Desc & " tax table selected"
                Else
                    sDesc = TT.Name & " tax table selected"
                End If
                .CalcDesc.Add(sDesc)
            End If

            'calculate the tax based on taxing method
            Select Case sd.TaxRateType
                ' As in TaxDefCalc, the first bracket's StartingAmt is the yearly wage base and the
                ' last bracket's rate applies unless overridden; earnings above the base are not
                ' taxed.
                Case pbTaxRateType.FixedByBracket
                    Dim maxAmt As Double = TT.Item(0).StartingAmt
                    Dim ybw As Double = TE + .YearToDateEarnings
                    If .OverRideRate <> -1 Then flatRate = .OverRideRate Else flatRate = TT.Item(TT.Count - 1).TaxRate
                    If .YearToDateEarnings >= maxAmt Then
                        tax = 0
                        sDesc = String.Format("Y-T-D of {0:C} has reached the wage base of {1:C}; Tax is $0.00", .YearToDateEarnings, maxAmt)
                    ElseIf ybw > maxAmt Then
                        tax = System.Math.Round((maxAmt - .YearToDateEarnings) * flatRate, 2, MidpointRounding.AwayFromZero)
                        sDesc = String.Format("Tax: {0}% of {1:C}, the wage base of {2:C} less Y-T-D of {3:C}, is {4:C}", (flatRate * 100).ToString(), maxAmt - .YearToDateEarnings, maxAmt, .YearToDateEarnings, tax)
                    Else
                        tax = System.Math.Round(TE * flatRate, 2, MidpointRounding.AwayFromZero)
                        sDesc = String.Format("Tax: {0}% of {1:C} is {2:C}", (flatRate * 100).ToString(), TE, tax)
                    End If
                    .CalcDesc.Add(sDesc)

                Case pbTaxRateType.Flat
                    'flat tax at the rate of the first bracket unless overridden
                    Dim tb As alteviaTaxBracket = TT.Item(0)
                    ' When the override is -1, the first bracket rate is used, as in
                    ' TaxDefCalc.
                    If .OverRideRate <> -1 Then flatRate = .OverRideRate Else flatRate = tb.TaxRate

                    'if no tax rate defined, there is no tax and no description
                    If flatRate = 0 Then .CalcDesc.Clear() : GoTo ExitTest
                    tax = System.Math.Round(TE * flatRate, 2, MidpointRounding.AwayFromZero)
                    sDesc = String.Format("Tax: {0}% of {1:C} is {2:C}", (flatRate * 100).ToString(), TE, tax)
                    .CalcDesc.Add(sDesc)

                Case pbTaxRateType.OyYtdTopBktRate
                    Dim tb As alteviaTaxBracket = TT.Item(0)
                    If .OverRideRate <> -1 Then flatRate = .OverRideRate Else flatRate = tb.TaxRate
                    Dim ytdTaxableEarnings As Double = .YearToDateEarnings + TE
                    ' At or under the threshold the tax is 0, but a line is still written
                    ' saying why.
                    If ytdTaxableEarnings > tb.StartingAmt Then
                        'accum over bracket to compute taxablEarnings to base tax over
                        Dim delta As Double = System.Math.Max(.YearToDateEarnings, tb.StartingAmt)
                        ytdTaxableEarnings -= delta
                        tax = System.Math.Round((ytdTaxableEarnings * flatRate), 2, MidpointRounding.AwayFromZero)
                        sDesc = String.Format("YTD earings of {0:C} plus current earnings of {1:C} is over {2:C}.", .YearToDateEarnings, TE, tb.StartingAmt)
                        .CalcDesc.Add(sDesc)

                        'set the taxable earnings but leave YTD as is
                        TE = ytdTaxableEarnings
                        sDesc = String.Format("Tax: {0}% of {1:C} is {2:C}", (flatRate * 100).ToString(), TE, tax)
                        .CalcDesc.Add(sDesc)
                    Else
                        tax = 0
                        sDesc = String.Format("YTD earings of {0:C} plus current earnings of {1:C} not over {2:C}; Tax is $0.00", .YearToDateEarnings, TE, tb.StartingAmt)
                        .CalcDesc.Add(sDesc)
                    End If

                Case pbTaxRateType.AnnFlatAmount
                    Dim annTE As Double = Annualize(TE)
                    Dim tb As alteviaTaxBracket = TT.Item(1)
                    Dim te_max As alteviaTaxBracket = TT.Item(0)
                    If .OverRideRate <> -1 Then flatRate = .OverRideRate Else flatRate = tb.TaxRate
                    If annTE >= te_max.StartingAmt Then
                        sDesc = String.Format("Annualized taxable earnings of {0:C} is greater than max wage base of {1:C}", annTE, te_max.StartingAmt)
                        .CalcDesc.Add(sDesc)
                        annTE = te_max.StartingAmt
                    End If
                    ' Not rounded here; DeAnnualize below rounds to cents.
                    tax = annTE * flatRate
                    sDesc = String.Format("Tax: {0}% of {1:C} is {2:C}", (flatRate * 100).ToString(), annTE, tax)
                    .CalcDesc.Add(sDesc)

                    PrevAmt = tax : tax = DeAnnualize(tax)
                    If mPayPeriodMgr.AnnualizationFactor <> 1 Then sDesc = String.Format("{0:C} de-annualized is {1:C}", PrevAmt, tax) : .CalcDesc.Add(sDesc)

                Case pbTaxRateType.FixedAmount
                    Dim tb As alteviaTaxBracket
                    ' In a single-line If, every colon-joined statement after Else belongs to
                    ' the Else branch. An override is therefore taken as the per-period amount
                    ' itself, and the table's BaseTax is used only when there is no override.
                    If .OverRideRate <> -1 Then tax = .OverRideRate Else tb = TT.Item(0) : tax = tb.BaseTax
                    ' This and the FlatAmount case return early. The description keeps only
                    ' its header and the flat tax line. The sign reversal, nested definitions
                    ' and the TaxableEarnings update at the end of the function are all
                    ' skipped for these rate types.
                    sDesc = .CalcDesc(0)
                    .CalcDesc.Clear()
                    .CalcDesc.Add(sDesc)
                    tb = TT.Item(0)
                    sDesc = String.Format("Flat tax of {0:C}", tax)
                    .CalcDesc.Add(sDesc)
                    Return tax

                Case pbTaxRateType.FlatAmount
                    Dim tb As alteviaTaxBracket
                    ' The de-annualizing sits in the Else branch. The table BaseTax is an
                    ' annual amount, but an override is used as a per-period amount, the same
                    ' as in TaxDefCalc.
                    If .OverRideRate <> -1 Then tax = .OverRideRate Else tb = TT.Item(0) : tax = tb.BaseTax : tax = DeAnnualize(tax)
                    sDesc = .CalcDesc(0)
                    .CalcDesc.Clear()
                    .CalcDesc.Add(sDesc)
                    tb = TT.Item(0)
                    sDesc = String.Format("Flat tax of {0:C}", tax)
                    .CalcDesc.Add(sDesc)
                    Return tax

                Case pbTaxRateType.Bracketed
                    PrevAmt = TE : Dim annTE As Double = Annualize(TE)

                    If mPayPeriodMgr.AnnualizationFactor <> 1 Then sDesc = String.Format("{0:C} annualized is {1:C}", PrevAmt, annTE) : .CalcDesc.Add(sDesc)
                    Dim tb As alteviaTaxBracket = TT.TaxBracket(annTE)
                    tax = System.Math.Round(tb.BaseTax + ((annTE - tb.StartingAmt) * tb.TaxRate), 2, MidpointRounding.AwayFromZero)
                    sDesc = String.Format("Tax: {0:C} plus {1}% of amount over {2:C} is {3:C}", tb.BaseTax, (tb.TaxRate * 100).ToString(), tb.StartingAmt, tax)
                    .CalcDesc.Add(sDesc)

                    PrevAmt = tax : tax = DeAnnualize(tax)
                    If mPayPeriodMgr.AnnualizationFactor <> 1 Then sDesc = String.Format("{0:C} de-annualized is {1:C}", PrevAmt, tax) : .CalcDesc.Add(sDesc)
            End Select

            'keep the taxable earnings of this calculation for future reference; the YTD earnings remain unaffected
            .TaxableEarnings = TE
        End With

        'return sign back for neg taxable earnings
        If HasNegTE Then tax = -1 * tax : If tax <> 0 Then _
            sDesc = String.Format("Reversing sign back; Tax is {0:C}", tax) : TheTax.CalcDesc.Add(sDesc)

        'check for nested defs and add their taxes
        If sd.NestedDefinitions IsNot Nothing Then
            Dim currTax As Double = 0
            For Each SubDef As alteviaTaxDefinition In sd.NestedDefinitions

                currTax = TaxDefCalcDesc(SubDef, TheTax)
                ' Nested definitions that produce no tax add no summary line.
                If currTax = 0 Then Continue For

                'cache the current workingtax for a desc entry below
                PrevAmt = tax
                tax += currTax
                sDesc = String.Format("Adding {0:C} to {1:C}; total tax is now {2:C}", currTax, PrevAmt, tax)
                TheTax.CalcDesc.Add(sDesc)
            Next
        End If
        Return tax
' Reached only from the zero flat rate jump in the Flat case. The function then ends without a
' Return, so it yields the Double default of 0. It also leaves TaxableEarnings untouched, skips
' nested definitions and leaves CalcDesc empty, including its header line.
ExitTest:
    End Function

    ''' <summary>
    ''' abstraction for getting taxable Earnings
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Function GetTaxableEarningsDesc(ByVal TheTax As alteviaTax, ByVal SD As alteviaTaxDefinition, ByRef Neg As Boolean) As Double
        Dim sDesc As String = ""
        ' CalcDesc is passed so the wrapper can describe how it arrived at the earnings.
        Dim TE As Double = mEarningsWrapper.TaxableEarnings(mTaxObjId, TheTax.TaxDescription.ExcludeCode, SD.PreTaxRec, TheTax.CalcDesc)

        'check here for negative earnings, raise flag and reverse the sign
        If TE < 0 Then
            Neg = True : TE = -1 * TE
            sDesc = "Taxable earnings is negative, reversing sign" : TheTax.CalcDesc.Add(sDesc)
        Else
            Neg = False
        End If
        Return TE
    End Function

    Protected Overridable Function Annualize(ByVal Amt As Double) As Double
        ' Rounded to cents. Because both Annualize and DeAnnualize round, a tax can pass
        ' through two separate roundings before whole dollar rounding.
        Return System.Math.Round(mPayPeriodMgr.Annualize(Amt), 2, MidpointRounding.AwayFromZero)
    End Function

    Protected Overridable Function DeAnnualize(ByVal Amt As Double) As Double
        Return System.Math.Round(mPayPeriodMgr.DeAnnualize(Amt), 2, MidpointRounding.AwayFromZero)
    End Function

#Region " ITaxObject interface"

    ''' <summary>
    ''' Returns a pick list of marital statuses to be selected for this tax object.
    ''' If there is no marital status, then this value is nothing.
    ''' </summary>
    ''' <remarks>
    ''' Presumes that every employee withholding tax takes a marital status
    ''' as its first prompt.
    ''' </remarks>
    ReadOnly Property MaritalStatuses() As IPickList Implements ITaxObject.MaritalStatuses
        Get
            ' Assumes a withholding description keeps its filing status as prompt 0. Other
            ' descriptions yield Nothing.
            If mEmpTaxDecs.Count > 0 AndAlso mEmpTaxDecs(0).TaxType = pbTaxType.Withholding Then
                Return mEmpTaxDecs(0).UIPrompts.Item(0).PickList
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Return the default employee wages supplemental tax rate
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    ReadOnly Property DeftSupRate() As Double Implements ITaxObject.DeftSupRate
        Get
            Return mDeftSupRate
        End Get

    End Property

    ''' <summary>
    ''' Implement effective date of tax, which identifies 
    ''' the official start date of the tax.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>This date is usually found in the state tax forms</remarks>
    ReadOnly Property EffectiveDate() As Date Implements ITaxObject.EffectiveDate
        Get
            Return mEffectiveDate
        End Get
    End Property

    ''' <summary>
    ''' Identifies the date that an organization uses this tax object's
    ''' parameters to calculate taxes. This will most often be different
    ''' than the effective date.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Not actually used in this assembly</remarks>
    ReadOnly Property ImplementationDate() As Date Implements ITaxObject.ImplementationDate
        Get
            Return mImplementationDate
        End Get
    End Property

    ''' <summary>
    ''' Identifies if the tax object requies whole dollar rounding
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Represents the WH Tax</remarks>
    ReadOnly Property ReqWholeDollarRounding() As Boolean Implements ITaxObject.ReqWholeDollarRounding
        Get
            ' False when there is no withholding tax. Otherwise it follows the selected
            ' definition, which may differ from the WholeDollarRound copied from definition 0
            ' at init.
            Return (HasWHTax AndAlso mEmpTaxes(0).SelectedDefinition.ReqWholeDollarRound)
        End Get
    End Property

    ''' <summary>
    ''' Return an object identifying the type and id of tax represented by this instance 
    ''' </summary>
    ''' <value></value>
    ''' <remarks>
    '''  A tax object identifies the tax type (state, unemployment supl, local, fed etc) 
    ''' and an integer indicating the state, county city etc.
    ''' </remarks>
    ReadOnly Property TaxObjId() As pbTaxObjId Implements ITaxObject.TaxObjId
        Get
            Return mTaxObjId
        End Get
    End Property

    ''' <summary>
    ''' Returns the ITaxes instance containing the employee's (withholding, added withholding,supplemental,unemployment
    ''' supplemental, local taxes.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    ReadOnly Property EmployeeTaxes() As ITaxes Implements ITaxObject.EmployeeTaxes
        Get
            Return mEmpTaxes
        End Get
    End Property

    ''' <summary>
    ''' Specifies whether the tax should be calculated
    ''' in descriptive calc mode
    ''' </summary>
    ''' <value></value>
    ''' <remarks>true is for descriptive calculations</remarks>
    Property DescribeCalc() As Boolean Implements ITaxObject.DescribeCalc
        Get
            Return mDescCalc
        End Get
        Set(ByVal Value As Boolean)
            mDescCalc = Value
        End Set
    End Property

    ''' <summary>
    ''' Specifies whether a caller has requested low income tax adjustment 
    ''' </summary>
    ''' <value></value>
    ''' <remarks>
    ''' May be set by the user of these modules
    ''' </remarks>
    Property ApplyLowIncomeExemption() As Boolean Implements ITaxObject.ApplyLowIncomeExemption
        Get
            Return mApplyLowIncomeExemption
        End Get
        Set(ByVal Value As Boolean)
            mApplyLowIncomeExemption = Value
        End Set

    End Property

    ''' <summary>
    ''' returns the state specified amt below which you get a 
    ''' WH exemption
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property LowIncomeExemptionAmt() As Double Implements ITaxObject.LowIncomeExemptionAmt
        Get
            ' Requires at least one employee tax. Unlike the other members, there is no
            ' HasWHTax check here.
            Return mEmpTaxes(0).LowIncomeExemptionAmt
        End Get

    End Property

    ''' <summary>
    ''' Identifies whether the amount is below the low income exemption
    ''' </summary>
    ReadOnly Property AmtBelowExemption() As Boolean Implements ITaxObject.AmtBelowExemption
        Get
            Return mAmtBelowExemption
        End Get
    End Property

    ''' <summary>
    ''' Message for an amount below the low income exemption
    ''' </summary>
    ReadOnly Property AmtBelowExemptionMsg() As String Implements ITaxObject.AmtBelowExemptionMsg
        Get
            Return mAmtBelowExemptionMsg
        End Get
    End Property


    ''' <summary>
    ''' Return the bonus withholding rate of this tax object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' This is used in UI to put a default number down for bonus withholding.
    ''' </remarks>
    ReadOnly Property BonusRate() As Double Implements ITaxObject.BonusRate
        Get
            Return mBonusRate
        End Get
    End Property

    ''' <summary>
    ''' Return the tip details for the bonus rate.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property BonusRateTip() As String Implements ITaxObject.BonusRateTip
        Get
            Return mBonusRateTip
        End Get
    End Property

    ''' <summary>
    ''' Returns a boolean to specify whether the calling application is to supply the
    ''' fed tax amounts to this tax object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property FedTaxAmtsNeeded() As Boolean Implements ITaxObject.FedTaxAmtsNeeded
        Get
            Return mFedTaxAmtsNeeded
        End Get
    End Property

    ''' <summary>
    ''' sets a reference to the class that implements the IEarningsWrapper interface 
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property EarningsWrapper() As IEarningsWrapper Implements ITaxObject.EarningsWrapper
        Get
            Return mEarningsWrapper
        End Get
        Set(ByVal Value As IEarningsWrapper)
            mEarningsWrapper = Value
        End Set
    End Property

    ''' <summary>
    ''' Identifies whether the Tax Object implements a low income exemption 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' The member var is set by the subordinate tax objects.
    ''' </remarks>
    ReadOnly Property HasLowIncomeExemption() As Boolean Implements ITaxObject.HasLowIncomeExemption
        Get
            Return mHasLowIncomeExemption
        End Get
    End Property

    ''' <summary>
    ''' Returns the name of this tax
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property TaxObjName() As String Implements ITaxObject.TaxObjName
        Get
            Return mTaxObjName
        End Get
    End Property

    ''' <summary>
    ''' Transfer the PayPeriod interface to this tax object to perfom calculations
    ''' on yearly taxable earnings.
    ''' </summary>
    ''' <value></value>
    ''' <remarks>The calling application sets this.</remarks>
    Property PayPeriodMgr() As IPayPeriod Implements ITaxObject.PayPeriodMgr
        Get
            Return mPayPeriodMgr
        End Get
        Set(ByVal Value As IPayPeriod)
            ' CType throws InvalidCastException for any IPayPeriod that is not a
            ' alteviaPayPeriod. Nothing passes through as Nothing.
            mPayPeriodMgr = CType(Value, alteviaPayPeriod)
        End Set
    End Property

    ''' <summary>
    ''' Returns the demo marital status for this tax object
    ''' </summary>
    ''' <value></value>
    ''' <remarks>Defaults to single</remarks>
    ReadOnly Property DemoStatus() As String Implements ITaxObject.DemoStatus
        Get
            Return mDemoStatus
        End Get
    End Property
#End Region
#Region "ICloneable Interface"

    ''' <summary>
    ''' Clone the reference and its employee and employer taxes.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies field references. The two tax lists are replaced through
        ' their own Clone, but the tax descriptions, FedTaxObj, the earnings wrapper and the
        ' pay period manager stay shared with the source. MaritalIndex and the other prompt
        ' indexes live on the shared descriptions.
        Dim clonedReference As alteviaTaxObject = CType(Me.MemberwiseClone(), alteviaTaxObject)
        clonedReference.mEmpTaxes = CType(mEmpTaxes.Clone(), alteviaTaxes)
        clonedReference.mEmperTaxes = CType(mEmperTaxes.Clone(), alteviaTaxes)
        Return clonedReference
    End Function
#End Region

#Region "ITaxViewer Interface"
    ''' <summary>
    ''' Return the names of the withholding tax tables for display to the user.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overridable ReadOnly Property ViewTaxTables() As String() Implements ITaxViewer.ViewTaxTables
        Get
            If HasWHTax Then
                Return mEmpTaxes(0).ViewTaxTables
            End If
            Return New String() {"No Withholding Tax"}
        End Get
    End Property

    ''' <summary>
    ''' Return the tax table given the prompt value responsible for its differentiation.
    ''' </summary>
    ''' <param name="Index"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' If no index is given, the selected status of the withholding tax is used.
    ''' If there is no WH tax then an array consisting of a single element is returned.
    '''</remarks>
    Overridable ReadOnly Property ViewTaxTable(ByVal Index As String) As String() Implements ITaxViewer.ViewTaxTable
        Get
            If HasWHTax Then
                ' An empty index means the withholding tax's currently selected status.
                If Index = "" Then Index = mEmpTaxes(0).SelectedStatus
                Return mEmpTaxes(0).ViewTaxTable(Index)
            End If
            Return New String() {"No Withholding Tax"}
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns if the W/H tax has ben initialized
    ''' </summary>
    Overridable ReadOnly Property HasWHTax() As Boolean Implements ITaxObject.HasWHTax, ITaxViewer.HasWHTax
        Get
            ' Only the first employee tax is examined. A withholding description anywhere else
            ' in the list does not count.
            If mEmpTaxes.Count > 0 AndAlso mEmpTaxes(0).TaxDescription.TaxType = pbTaxType.Withholding Then
                Return True
            End If
            Return False
        End Get
    End Property

    Overridable ReadOnly Property HighestBracketRate() As Double Implements ITaxObject.HighestBracketRate
        Get
            If HasWHTax Then
                ' The top bracket rate comes from the selected definition's tables, so it
                ' follows the definition chosen.
                Return mEmpTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket
            End If
            Return 0
        End Get
    End Property

    ReadOnly Property TaxGuideLink() As String Implements ITaxViewer.TaxGuideLink
        Get
            Return mTaxGuideLink
        End Get
    End Property

    ReadOnly Property TaxGuideName() As String Implements ITaxViewer.TaxGuideName
        Get
            Return mTaxGuideName
        End Get
    End Property

    ReadOnly Property UsesFedW4() As Boolean Implements ITaxObject.UsesFedW4
        Get
            Return mUsesFedW4
        End Get
    End Property


    ReadOnly Property W4Link() As String Implements ITaxObject.W4Link
        Get
            Return mW4Link
        End Get
    End Property


    ReadOnly Property W4Name() As String Implements ITaxObject.W4Name
        Get
            Return mW4Name
        End Get
    End Property

End Class
