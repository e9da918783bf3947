' Puts a spin box in front of one tax prompt and keeps the prompt's stored value in step with it.
' The constructor sizes the control to the prompt text and applies the prompt's bounds. Every
' value change, key release and showing of the control passes through OnAllowancesChanged, which
' stores the number and recalculates. Entering and leaving the box raise a matched pair of events
' so the host can give arrow keys to the spin box while it has focus.
Imports Altevia.TaxEngine

Public Class pbAllowances
    Inherits pbUIUserControl

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Public Sub New(ByVal Eng As Wrapper.TaxWrapper, ByVal Prompt As pbInterfaces.IPrompt, ByVal Tax As pbInterfaces.ITax, ByVal fnt As Font)
        Me.InitializeComponent()
        mEngine = Eng
        mPrompt = Prompt
        ChangeFont(Me.Controls, fnt)
        mTax = Tax

        ' The control is sized to the measured label text plus a 10 pixel margin.
        Me.AllowLabel.Text = Prompt.Desc
        Using g As Graphics = AllowLabel.CreateGraphics
            MaxWidth = g.MeasureString(Prompt.Desc, AllowLabel.Font).ToSize.Width + 10
        End Using
        Me.Width = MaxWidth

        ' A bound that is Nothing leaves the designer's limit in place; Minimum is set before
        ' Maximum.
        If Prompt.LowerBound IsNot Nothing Then Me.AllowNumericUpDown.Minimum = Prompt.LowerBound
        If Prompt.UpperBound IsNot Nothing Then Me.AllowNumericUpDown.Maximum = Prompt.UpperBound
    End Sub

    Private Sub AllowNumericUpDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.Click
        Dim Ctrl As System.Windows.Forms.NumericUpDown
        Dim MyString As String
        Ctrl = CType(sender, NumericUpDown)
        MyString = Ctrl.ToString
        Ctrl.Select(0, Len(MyString))
    End Sub

    ''' <summary>
    ''' Raised first so the host can hand arrow keys over before the text is selected.
    ''' </summary>
    Private Sub AllowNumericUpDown_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.Enter
        RaiseEvent OnNeedArrowKeys()
        Dim Ctrl As System.Windows.Forms.NumericUpDown
        Dim MyString As String
        Ctrl = CType(sender, NumericUpDown)
        MyString = Ctrl.ToString
        Ctrl.Select(0, Len(MyString))
    End Sub

    Private Sub AllowNumericUpDown_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.GotFocus
        Dim Ctrl As System.Windows.Forms.NumericUpDown
        Dim MyString As String
        Ctrl = CType(sender, NumericUpDown)
        MyString = Ctrl.ToString
        Ctrl.Select(0, Len(MyString))
    End Sub

    ''' <summary>
    ''' Key releases recalculate as well, so typed digits take effect without waiting for
    ''' ValueChanged.
    ''' </summary>
    Private Sub AllowNumericUpDown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AllowNumericUpDown.KeyUp
        OnAllowancesChanged()
    End Sub

    Private Sub AllowNumericUpDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.Leave
        ' Mono's NumericUpDown can leave the first number typed after a start or a change made in
        ' code unread, and raises no KeyUp, so the typed text is taken here, within the bounds.
        AllowNumericUpDown.Value = Math.Min(Math.Max(CDec(Val(AllowNumericUpDown.Text)), AllowNumericUpDown.Minimum), AllowNumericUpDown.Maximum)
        RaiseEvent OnDontNeedArrowKeys()
    End Sub

    Private Sub AllowNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowNumericUpDown.ValueChanged
        OnAllowancesChanged()
    End Sub

    ''' <summary>
    ''' The value is stored at the prompt's index before Calculate is called.
    ''' </summary>
    Private Sub OnAllowancesChanged()
        mTax.PromptValues(Prompt.MyIndex) = AllowNumericUpDown.Value
        mEngine.Calculate()
    End Sub

    ''' <summary>
    ''' Showing the control pushes its current value again, since the stored value may have changed
    ''' while it was hidden.
    ''' </summary>
    Private Sub pbAllowances_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If CType(sender, Control).Visible Then OnAllowancesChanged()
    End Sub

    Public Event OnNeedArrowKeys()
    Public Event OnDontNeedArrowKeys()
End Class
