Option Compare Text
Imports Altevia.TaxEngine.Wrapper
Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' The 401(k) assistant: for each contribution rate from 0 up to the company's maximum, the
''' employee's contribution per check and per year, the company's match and the net pay.
''' </summary>
Friend Class Analyse401

    ''' <summary>
    ''' A copy of the caller's engine, so the main window's paycheck is not changed. Its own
    ''' 401(k) plans are replaced by the one plan whose rate each row sets.
    ''' </summary>
    Private Engine As TaxWrapper
    Private Plan As IPreTaxPlan

    Friend Sub New(ByVal TheEngine As TaxWrapper)
        InitializeComponent()
        Engine = CType(TheEngine.Clone, TaxWrapper)
        Dim Plans401k As New List(Of IPreTaxPlan)
        For Each P As IPreTaxPlan In Engine.PreTaxPlans
            If P.Type = pbPreTaxType.Plan401k Then Plans401k.Add(P)
        Next
        For Each P As IPreTaxPlan In Plans401k
            Engine.PreTaxPlans.RemovePlan(P)
        Next
        Plan = Engine.PreTaxPlans.AddPlan("401(k) Plan", 0, 0, pbPreTaxType.Plan401k)
        AddEventHandlers(Me)
        ChangeFont(Me, My.Settings.CurFont)
    End Sub

    Private Sub Analyse401_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RemoveEventHandlers(Me)
    End Sub

    Private Sub Analyse401_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillTable()
    End Sub

    ''' <summary>
    ''' One row per whole percent from 0 to gPayer.Max401Rate. The year's contribution is the
    ''' check's times the checks in a year, up to the regular limit, plus the catch-up limit when
    ''' the payee is eligible.
    ''' </summary>
    Private Sub FillTable()
        Dim Checks As Double = Engine.PayPeriodMgr.AnnualizationFactor
        Dim Limit As Double = Engine.Max401RegularContribution
        If gPayee.Catchup401Elegible Then Limit += Engine.Max401CatchupContribution
        Dim YearPay As Double = Engine.Earnings.TotalEarnings * Checks
        ResultsListView.BeginUpdate()
        ResultsListView.Items.Clear()
        For Rate As Double = 0 To gPayer.Max401Rate
            Plan.Rate = Rate / 100
            Engine.Calculate()
            Dim PerYear As Double = Math.Min(Plan.Amount * Checks, Limit)
            Dim Row As ListViewItem = ResultsListView.Items.Add(Format(Rate, "0") & "%")
            Row.SubItems.Add(Format(Plan.Amount, "Standard"))
            Row.SubItems.Add(Format(PerYear, "Standard"))
            Row.SubItems.Add(Format(CompanyMatch(PerYear, YearPay), "Standard"))
            Row.SubItems.Add(Format(Engine.NetPay, "Standard"))
        Next
        ResultsListView.EndUpdate()
    End Sub

    ''' <summary>
    ''' The company's match for a year's contribution by gPayer's first TiersCount tiers, each
    ''' matching the part of the contribution left by the tiers before it. A percent tier matches
    ''' Match percent of up to MaxMatch percent of the year's pay; an amount tier matches Match
    ''' dollars per dollar of up to MaxMatch dollars. A MatchNone tier ends the plan.
    ''' </summary>
    Private Function CompanyMatch(ByVal Contribution As Double, ByVal YearPay As Double) As Double
        Dim Total As Double = 0
        Dim Matched As Double
        For I As Integer = 0 To Math.Min(gPayer.TiersCount, gPayer.Plan401Tiers.Length) - 1
            With gPayer.Plan401Tiers(I)
                Select Case .Type
                    Case Plan401TierType.MatchType.MatchPercent
                        Matched = Math.Min(Contribution, .MaxMatch / 100 * YearPay)
                        Total += Matched * .Match / 100
                    Case Plan401TierType.MatchType.MatchAmount
                        Matched = Math.Min(Contribution, .MaxMatch)
                        Total += Matched * .Match
                    Case Else
                        Exit For
                End Select
            End With
            Contribution -= Matched
        Next
        Return Math.Round(Total, 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Setup401Limits saves to gPayer, gPayee and both engines, and a Cancel still keeps its
    ''' Apply 401(k) Limits choice, so the table is refilled however it closes.
    ''' </summary>
    Private Sub SetupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupButton.Click
        Dim Setup As New Setup401Limits(Engine)
        Setup.ShowDialog()
        Setup.Dispose()
        FillTable()
    End Sub
End Class
