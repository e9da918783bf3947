Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

Partial Friend Class alteviaEarningsWrapper
    Friend mPreTaxPlans As alteviaPreTaxPlans
End Class

''' <summary>
''' The earnings lines of a paycheck. SumEarnings fills the parent wrapper's federal totals and
''' this object's state totals; the state figures mirror the wrapper's federal ones.
''' </summary>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Friend Class alteviaEarnings
    Implements IEarnings
    Implements ICloneable

    Friend mParent As alteviaEarningsWrapper
    Friend mAssociatedTaxObj As pbTaxObjId
    Friend mFedFlatRateLines As New List(Of alteviaEarningsLine)
    Friend mStateFlatRateLines As New List(Of alteviaEarningsLine)
    Private mLines As New alteviaEarningsLines
    Private mNextId As Integer
    Private mGrossUpLine As Integer = -1
    Private mPreTaxRecognizer As IPreTaxRecognizer
    Private mStateExcludedAmts(15) As Double
    Friend mStatePreTaxPlansAllocated(5) As Double
    Private mStateNonTaxableEarnings As Double
    Private mStateFlatRateExcluded As Double
    Private mStateFlatRateTax As Double

    Friend ReadOnly Property EarningLines() As alteviaEarningsLines
        Get
            Return mLines
        End Get
    End Property

    Private ReadOnly Property IEarnings_EarningLines() As IEarningsLines Implements IEarnings.EarningLines
        Get
            Return mLines
        End Get
    End Property

    ''' <summary>
    ''' Every line, imputed earnings included.
    ''' </summary>
    Public ReadOnly Property TotalEarnings() As Double Implements IEarnings.TotalEarnings
        Get
            Dim Total As Double = 0
            For Each el As alteviaEarningsLine In mLines
                Total += el.Amount
            Next
            Return Total
        End Get
    End Property

    ''' <summary>
    ''' The index of the line that net pay's gross-up changes; -1 for none.
    ''' </summary>
    Public Property GrossUpLine() As Integer Implements IEarnings.GrossUpLine
        Get
            Return mGrossUpLine
        End Get
        Set(ByVal Value As Integer)
            mGrossUpLine = Value
        End Set
    End Property

    Public Function Add(ByVal Amt As Double) As IEarningsLine Implements IEarnings.Add
        mNextId += 1
        Dim el As New alteviaEarningsLine(mNextId.ToString, Me, Amt)
        mLines.Add(el)
        Return el
    End Function

    Public Sub RemoveLine(ByVal Line As IEarningsLine) Implements IEarnings.RemoveLine
        mLines.Remove(CType(Line, alteviaEarningsLine))
    End Sub

    ''' <summary>
    ''' The state's recognizer of pre-tax plans.
    ''' </summary>
    Friend Property PreTaxRecognizer() As IPreTaxRecognizer
        Get
            Return mPreTaxRecognizer
        End Get
        Set(ByVal Value As IPreTaxRecognizer)
            mPreTaxRecognizer = Value
        End Set
    End Property

    ''' <summary>
    ''' The state's excluded amount for a pbExclude code.
    ''' </summary>
    Friend Default ReadOnly Property Item(ByVal Index As Integer) As Double
        Get
            Return mStateExcludedAmts(Index)
        End Get
    End Property

    Friend ReadOnly Property StateFlatRateTax() As Double
        Get
            Return mStateFlatRateTax
        End Get
    End Property

    Friend ReadOnly Property StateNonTaxableEarnings() As Double
        Get
            Return mStateNonTaxableEarnings
        End Get
    End Property

    ''' <summary>
    ''' Totals the lines: total, excluded, non-taxable, imputed and flat-rate figures, federal on the
    ''' parent and state here, and each flat-rate line's tax before pre-tax allocation.
    ''' </summary>
    Friend Sub SumEarnings()
        Dim Total As Double = 0, FedNonTaxable As Double = 0, Imputed As Double = 0
        Dim FedFlatExcluded As Double = 0, FedFlatTax As Double = 0
        Array.Clear(mParent.mExcludedAmts, 0, mParent.mExcludedAmts.Length)
        Array.Clear(mStateExcludedAmts, 0, mStateExcludedAmts.Length)
        mStateNonTaxableEarnings = 0
        mStateFlatRateExcluded = 0
        mStateFlatRateTax = 0
        mFedFlatRateLines.Clear()
        mStateFlatRateLines.Clear()
        For Each el As alteviaEarningsLine In mLines
            Total += el.mAmount
            If el.mIsImputed Then Imputed += el.mAmount
            If el.mFedNonTaxable Then FedNonTaxable += el.mAmount
            If el.mStateNonTaxable Then mStateNonTaxableEarnings += el.mAmount
            For Code As Integer = 0 To mStateExcludedAmts.Length - 1
                If el.IsExcluded(CType(Code, pbExclude)) Then
                    If Code < mParent.mExcludedAmts.Length Then
                        mParent.mExcludedAmts(Code) += el.mAmount
                    Else
                        mStateExcludedAmts(Code) += el.mAmount
                    End If
                End If
            Next
            If el.mUseFedFlatRate Then
                mFedFlatRateLines.Add(el)
                FedFlatExcluded += el.mAmount
                el.mFedFlatRateTax = Math.Round(el.mAmount * el.mFedFlatRate, 2, MidpointRounding.AwayFromZero)
                FedFlatTax += el.mFedFlatRateTax
            End If
            If el.mUseStateFlatRate Then
                mStateFlatRateLines.Add(el)
                mStateFlatRateExcluded += el.mAmount
                el.mStateFlatRateTax = Math.Round(el.mAmount * el.mStateFlatRate, 2, MidpointRounding.AwayFromZero)
                mStateFlatRateTax += el.mStateFlatRateTax
            End If
        Next
        mParent.mTotalEarnings = Total
        mParent.mFedNonTaxableEarnings = FedNonTaxable
        mParent.ImputedAmount = Imputed
        mParent.FedFlatRateExcluded = FedFlatExcluded
        mParent.FedFlatRateTax = FedFlatTax
    End Sub

    ''' <summary>
    ''' Takes each state flat-rate line's share of the pre-tax plans out of its flat-rate tax.
    ''' </summary>
    Friend Sub Allocate()
        Array.Clear(mStatePreTaxPlansAllocated, 0, mStatePreTaxPlansAllocated.Length)
        For Each el As alteviaEarningsLine In mStateFlatRateLines
            Dim d As Double = GetStateAllocation(el)
            If d = 0 Then Continue For
            mStateFlatRateTax -= el.mStateFlatRateTax
            el.mStateFlatRateTax = Math.Round((el.Amount - d) * el.StateFlatRate, 2, MidpointRounding.AwayFromZero)
            mStateFlatRateTax += el.mStateFlatRateTax
        Next
    End Sub

    ''' <summary>
    ''' The line's share of the plans the state recognizes and the line does not exclude.
    ''' </summary>
    Friend Function GetStateAllocation(ByVal el As alteviaEarningsLine) As Double
        Dim Percent As Double = el.Amount / mParent.TotalEarnings
        Dim Allocated As Double
        GetStateAllocation = 0
        For x As Integer = 0 To 5
            If (el.mExcludeFlag And alteviaEarningsLine.Flags(x)) <> 0 Then Continue For
            If Not mPreTaxRecognizer.RecognizePreTax(x) Then Continue For
            Allocated = Math.Round(mParent.mPreTaxPlans.PlanAmount(x) * Percent, 2, MidpointRounding.AwayFromZero)
            mStatePreTaxPlansAllocated(x) += Allocated
            GetStateAllocation += Allocated
        Next
    End Function

    Friend Function TaxableEarningsWH() As Double
        Return TaxableEarningsWH(Nothing)
    End Function

    ''' <summary>
    ''' State withholding wages: total less non-taxable, excluded and flat-rate earnings and the
    ''' recognized plans not already allocated to flat-rate lines.
    ''' </summary>
    Friend Function TaxableEarningsWH(ByVal Desc As List(Of String)) As Double
        Dim Amt As Double = mParent.TotalEarnings
        Dim Prev As Double
        If mStateNonTaxableEarnings <> 0 Then
            Prev = Amt : Amt -= mStateNonTaxableEarnings
            Note(Desc, "{0:C} less State non-taxable of {1:C} is {2:C}", Prev, mStateNonTaxableEarnings, Amt)
        End If
        If mStateExcludedAmts(pbExclude.pbTaxTypeFed) <> 0 Then
            Prev = Amt : Amt -= mStateExcludedAmts(pbExclude.pbTaxTypeFed)
            Note(Desc, "{0:C} less excluded of {1:C} is {2:C}", Prev, mStateExcludedAmts(pbExclude.pbTaxTypeFed), Amt)
        End If
        If mStateFlatRateExcluded <> 0 Then
            Prev = Amt : Amt -= mStateFlatRateExcluded
            Note(Desc, "{0:C} less earnings of {1:C}, taxed at flat rate is {2:C}", Prev, mStateFlatRateExcluded, Amt)
        End If
        For Typ As Integer = 0 To 5
            If Not mPreTaxRecognizer.RecognizePreTax(Typ) Then Continue For
            Dim PlanAmt As Double = mParent.mPreTaxPlans.PlanAmount(Typ) - mStatePreTaxPlansAllocated(Typ)
            If PlanAmt = 0 Then Continue For
            Prev = Amt : Amt -= PlanAmt
            Note(Desc, "{0:C} less {1:C}({2}) is {3:C}", Prev, PlanAmt, mParent.Names(Typ), Amt)
        Next
        Return Amt
    End Function

    Friend Function TaxableEarningsOther(ByVal Excluded As pbExclude, ByVal Recognizer As IPreTaxRecognizer) As Double
        Return TaxableEarningsOther(Excluded, Recognizer, Nothing)
    End Function

    ''' <summary>
    ''' Wages of a state tax other than withholding: total less non-taxable and excluded earnings
    ''' and the plans the tax recognizes.
    ''' </summary>
    Friend Function TaxableEarningsOther(ByVal Excluded As pbExclude, ByVal Recognizer As IPreTaxRecognizer, ByVal Desc As List(Of String)) As Double
        Dim Amt As Double = mParent.TotalEarnings
        Dim Prev As Double
        If mStateNonTaxableEarnings <> 0 Then
            Prev = Amt : Amt -= mStateNonTaxableEarnings
            Note(Desc, "{0:C} less State non-taxable of {1:C} is {2:C}", Prev, mStateNonTaxableEarnings, Amt)
        End If
        If mStateExcludedAmts(Excluded) <> 0 Then
            Prev = Amt : Amt -= mStateExcludedAmts(Excluded)
            Note(Desc, "{0:C} less excluded of {1:C} is {2:C}", Prev, mStateExcludedAmts(Excluded), Amt)
        End If
        For Typ As Integer = 0 To 5
            If Not Recognizer.RecognizePreTax(Typ) OrElse mParent.mPreTaxPlans.PlanAmount(Typ) = 0 Then Continue For
            Prev = Amt : Amt -= mParent.mPreTaxPlans.PlanAmount(Typ)
            Note(Desc, "{0:C} less {1:C}({2}) is {3:C}", Prev, mParent.mPreTaxPlans.PlanAmount(Typ), mParent.Names(Typ), Amt)
        Next
        Return Amt
    End Function

    ''' <summary>
    ''' Adds a described step; a calculation without a description formats nothing.
    ''' </summary>
    Private Shared Sub Note(ByVal Desc As List(Of String), ByVal Text As String, ByVal ParamArray Args() As Object)
        If Desc IsNot Nothing Then Desc.Add(String.Format(Text, Args))
    End Sub

    ''' <summary>
    ''' Clears every line's amount and options.
    ''' </summary>
    Friend Sub ZeroAll()
        For Each el As alteviaEarningsLine In mLines
            el.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Copies the lines; the flat-rate lists are rebuilt from the copies by the next SumEarnings.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim c As alteviaEarnings = CType(MemberwiseClone(), alteviaEarnings)
        c.mLines = CType(mLines.Clone, alteviaEarningsLines)
        c.mFedFlatRateLines = New List(Of alteviaEarningsLine)
        c.mStateFlatRateLines = New List(Of alteviaEarningsLine)
        c.mStateExcludedAmts = CType(mStateExcludedAmts.Clone, Double())
        c.mStatePreTaxPlansAllocated = CType(mStatePreTaxPlansAllocated.Clone, Double())
        Return c
    End Function
End Class
