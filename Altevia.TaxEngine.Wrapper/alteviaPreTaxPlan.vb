Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

Partial Friend Class alteviaPreTaxPlans
    Friend mParent As alteviaEarningsWrapper
    Private mYTDPlan401kContribution As Double
    Private mYTDPlan401kCatchUpContribution As Double

    ''' <summary>
    ''' This is the 401(k) amount plus the catch-up amount, each read from mPlanAmounts by its plan
    ''' type.
    ''' </summary>
    Friend ReadOnly Property PreTaxRetirement() As Double
        Get
            Return mPlanAmounts(pbPreTaxType.Plan401k) + mPlanAmounts(pbPreTaxType.Plan401kCatchUp)
        End Get
    End Property

    Friend ReadOnly Property PreTaxMedical() As Double
        Get
            Return mPlanAmounts(pbPreTaxType.Plan125)
        End Get
    End Property

    Friend ReadOnly Property PreTaxMed2() As Double
        Get
            Return mPlanAmounts(pbPreTaxType.PlanHSA)
        End Get
    End Property

    Friend ReadOnly Property PreTaxDental() As Double
        Get
            Return mPlanAmounts(pbPreTaxType.DP_HSA)
        End Get
    End Property

    Friend ReadOnly Property PreTaxDep() As Double
        Get
            Return mPlanAmounts(pbPreTaxType.DP_CaftPlan)
        End Get
    End Property
End Class

Partial Friend Class alteviaPreTaxPlan
    Friend mParent As alteviaPreTaxPlans

    ''' <summary>
    ''' The fixed amount, else the rate of the plan's earnings; a 401(k) contribution stops at the
    ''' year's limit less what was contributed so far. The amount adds to its type's total.
    ''' </summary>
    Friend Sub Calculate()
        ' A fixed amount of exactly 0 counts as "no fixed amount" and falls through to the rate
        ' calculation.
        If mFixedAmt <> 0 Then
            mAmt = mFixedAmt
        Else
            ' A rate of .05 on plan earnings of 1234.57 gives 61.7285, which rounds to 61.73.
            mAmt = Math.Round(mRate * mParent.PlanEarnings(mType), 2, MidpointRounding.AwayFromZero)
        End If
        Select Case mType
            Case pbPreTaxType.Plan401k
                ' With a limit of 20000 and 19950 contributed so far, the amount is capped at 50.
                ' Math.Max keeps the cap at 0 once the year-to-date total passes the limit, so the
                ' amount can never go negative.
                mAmt = Math.Min(mAmt, Math.Max(0, mParent.Plan401kContributionLimit - mParent.YTDPlan401kContribution))
            Case pbPreTaxType.Plan401kCatchUp
                mAmt = Math.Min(mAmt, Math.Max(0, mParent.Plan401kCatchUpContributionLimit - mParent.YTDPlan401kCatchUpContribution))
        End Select
        ' Each call adds mAmt to its type's total again, so the totals reflect one addition for
        ' every call.
        mParent.ContributionAmount(mType) += mAmt
    End Sub
End Class
