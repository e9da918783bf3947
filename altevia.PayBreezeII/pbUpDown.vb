' Shows one numeric tax prompt as a labelled spinner that is limited to the prompt's bounds. Each
' value change, key release or showing of the control writes the rounded value into the tax's
' prompt slot and then recalculates the engine. Focus entering and leaving the spinner raises a
' matching pair of events for the host.
Imports Altevia.TaxEngine

Public Class pbUpDown
    Inherits pbUIUserControl
    Public Event OnNeedArrowKeys()
    Public Event OnDontNeedArrowKeys()
    Public Sub New()


        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal Eng As Wrapper.TaxWrapper, ByVal Prompt As pbInterfaces.IPrompt, ByVal Tax As pbInterfaces.ITax, ByVal fnt As Font)

        InitializeComponent()

        mEngine = Eng
        mPrompt = Prompt
        ' An UpperBound of Nothing converts to 0, so the maximum keeps its designer value.
        Dim i = CInt(mPrompt.UpperBound)
        If i <> 0 Then AllowNumericUpDown.Maximum = CDec(i)
        ChangeFont(Me.Controls, fnt)

        mTax = Tax
        Me.AllowLabel.Text = Prompt.Desc
        Using g = Me.AllowLabel.CreateGraphics
            ' The width is the description's measured pixel width plus a 10-pixel margin.
            Me.MaxWidth = g.MeasureString(Prompt.Desc, Me.AllowLabel.Font).ToSize.Width + 10
        End Using
        Me.Width = Me.MaxWidth
        If Not Prompt.LowerBound Is Nothing Then
            Me.AllowNumericUpDown.Minimum = CDec(DirectCast(Prompt.LowerBound, Integer))
        End If
        If Not Prompt.UpperBound Is Nothing Then
            Me.AllowNumericUpDown.Maximum = CDec(DirectCast(Prompt.UpperBound, Integer))
        End If
    End Sub

    Private Sub AllowNumericUpDown_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.Enter
        RaiseEvent OnNeedArrowKeys()
    End Sub

    Private Sub AllowNumericUpDown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AllowNumericUpDown.KeyUp
        OnAllowancesChanged()
    End Sub

    Private Sub AllowNumericUpDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.Leave
        RaiseEvent OnDontNeedArrowKeys()
    End Sub

    Private Sub AllowNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.ValueChanged
        OnAllowancesChanged()
    End Sub

    Private Sub OnAllowancesChanged()
        ' CInt rounds the decimal spinner value, with halves going to even, before storing it in
        ' this prompt's slot. The value is stored before Calculate runs so that the engine works
        ' with it.
        mTax.PromptValues(Prompt.MyIndex) = CInt(AllowNumericUpDown.Value)
        mEngine.Calculate()
    End Sub

    Private Sub pbAllowances_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only becoming visible, not hiding, sends the displayed value again and recalculates.
        If CType(sender, Control).Visible Then
            Me.OnAllowancesChanged()
        End If
    End Sub


End Class
