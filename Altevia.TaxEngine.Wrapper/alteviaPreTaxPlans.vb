' Keeps a list of pre-tax deduction plans and a six-slot array of contribution totals indexed by
' plan type, and exposes both through the IPreTaxPlans interface. Calculate resets every total to
' zero and then runs each plan's own Calculate in list order. Each plan receives a reference to
' this collection when AddPlan creates it. The 401k limits, total earnings and excluded amounts
' are read from mParent. Clone deep-copies the totals and the plans, so a copy can be recalculated
' without touching the original.
Option Compare Text
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Partial Friend Class alteviaPreTaxPlans
    Implements pbInterfaces.IPreTaxPlans
    Implements System.ICloneable

    ''' <summary>
    ''' The array bound 5 gives slots 0 to 5, indexed by the numeric value of pbPreTaxType; a type
    ''' value outside that range throws IndexOutOfRangeException in every indexed member here.
    ''' </summary>
    Private mPlanAmounts(5) As Double
    Private mPlans As New List(Of alteviaPreTaxPlan)
    Friend Property ContributionAmount(ByVal Index As pbInterfaces.pbPreTaxType) As Double
        Get
            Return mPlanAmounts(Index)
        End Get
        Set(ByVal Value As Double)
            mPlanAmounts(Index) = Value
        End Set
    End Property

    Friend Function AddPlan(ByVal Desc As String, ByVal Rate As Double, ByVal FixedAmt As Double, ByVal PlanType As pbInterfaces.pbPreTaxType) As pbInterfaces.IPreTaxPlan Implements pbInterfaces.IPreTaxPlans.AddPlan
        Dim lPlan As alteviaPreTaxPlan = New alteviaPreTaxPlan(Me, PlanType)
        lPlan.Description = Desc
        ' A nonzero fixed amount is rounded to cents with midpoints going away from zero, so
        ' 10.125 becomes 10.13. A zero amount or zero rate skips its setter and leaves the plan's
        ' own default.
        If FixedAmt <> 0 Then lPlan.FixedAmt = Math.Round(FixedAmt, 2, MidpointRounding.AwayFromZero)
        If Rate <> 0 Then lPlan.Rate = Rate
        mPlans.Add(lPlan)
        Return lPlan
    End Function
    Friend Sub Calculate()
        ' The totals are cleared on every pass before any plan runs.
        For J As Integer = 0 To mPlanAmounts.Length - 1
            mPlanAmounts(J) = 0
        Next
        For Each P As alteviaPreTaxPlan In mPlans
            P.Calculate()
        Next
    End Sub
    Friend Function Count() As Integer Implements pbInterfaces.IPreTaxPlans.Count
        Return mPlans.Count
    End Function

    Friend Function GetEnumerator() As IEnumerator Implements pbInterfaces.IPreTaxPlans.GetEnumerator
        Return mPlans.GetEnumerator
    End Function

    Friend Function IndexOf(ByVal Plan As pbInterfaces.IPreTaxPlan) As Integer Implements pbInterfaces.IPreTaxPlans.IndexOf
        Return mPlans.IndexOf(Plan)
    End Function

    Friend Default ReadOnly Property Item(ByVal Index As Integer) As pbInterfaces.IPreTaxPlan Implements pbInterfaces.IPreTaxPlans.Item
        Get
            Return mPlans(Index)
        End Get
    End Property

    Friend ReadOnly Property Plan401kCatchUpContributionLimit() As Double
        Get
            Return mParent.Plan401kCatchUpContributionLimit
        End Get
    End Property

    Friend ReadOnly Property Plan401kContributionLimit() As Double
        Get
            Return mParent.Plan401kContributionLimit
        End Get
    End Property

    Friend ReadOnly Property PlanAmount(ByVal PlanType As pbInterfaces.pbPreTaxType) As Double
        Get
            Return mPlanAmounts(PlanType)
        End Get
    End Property

    Public Sub RemovePlan(ByVal Plan As pbInterfaces.IPreTaxPlan) Implements pbInterfaces.IPreTaxPlans.RemovePlan
        ' The amount and rate are cleared before the plan leaves the list. If the plan is not in
        ' the list, Remove does nothing, but the clearing still happens.
        If Plan.FixedAmt <> 0 Then
            Plan.FixedAmt = 0
        End If
        If Plan.Rate <> 0 Then
            Plan.Rate = 0
        End If
        mPlans.Remove(Plan)
    End Sub

    Public Property YTDPlan401kCatchUpContribution() As Double Implements pbInterfaces.IPreTaxPlans.YTDPlan401kCatchUpContribution
        Get
            Return mYTDPlan401kCatchUpContribution
        End Get
        Set(ByVal Value As Double)
            mYTDPlan401kCatchUpContribution = Value
        End Set
    End Property

    Public Property YTDPlan401kContribution() As Double Implements pbInterfaces.IPreTaxPlans.YTDPlan401kContribution
        Get
            Return mYTDPlan401kContribution
        End Get
        Set(ByVal Value As Double)
            mYTDPlan401kContribution = Value
        End Set
    End Property

    ''' <summary>
    ''' Clears every plan's amount and rate but, unlike RemovePlan, keeps the plans in the list.
    ''' </summary>
    Friend Sub ZeroPlans() Implements pbInterfaces.IPreTaxPlans.ZeroPlans
        For Each P As alteviaPreTaxPlan In mPlans
            If P.FixedAmt <> 0 Then P.FixedAmt = 0
            If P.Rate <> 0 Then P.Rate = 0
        Next
    End Sub

    Friend Function PlanEarnings(ByVal Index As pbInterfaces.pbPreTaxType) As Double
        System.Diagnostics.Debug.Print("total earnings =" & mParent.TotalEarnings.ToString)
        System.Diagnostics.Debug.Print("excluded amts = " & mParent.mExcludedAmts(Index))
        ' Earnings for a plan type are total earnings less that type's excluded amount. With 2000
        ' earned and 150 excluded, the result is 1850.
        Return mParent.TotalEarnings - mParent.mExcludedAmts(Index)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies the array and list references rather than their contents, so both
        ' are replaced below; the YTD values and mParent are copied as they stand.
        Dim c As alteviaPreTaxPlans = MemberwiseClone()
        c.mPlanAmounts = CType(mPlanAmounts.Clone, Double())
        c.mPlans = New List(Of alteviaPreTaxPlan)
        For Each P As alteviaPreTaxPlan In mPlans
            Dim Plan As alteviaPreTaxPlan = CType(P.Clone, alteviaPreTaxPlan)
            ' Each copied plan points at the new collection rather than the original.
            Plan.mParent = c
            c.mPlans.Add(Plan)
        Next
        Return c
    End Function
End Class
