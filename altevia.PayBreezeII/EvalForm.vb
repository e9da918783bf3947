' Evaluates a typed expression through pbGlobal.gEval.Eval: pressing "=" replaces the box text
' with the result in place, OK evaluates once more and closes, Cancel clears and closes.
Option Compare Text

Public Class EvalForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The result is set before evaluating, so the caller gets OK and can read the evaluated
        ' text through Expr.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim expr As String = Me.EvalTextBox.Text
        Me.EvalTextBox.Text = pbGlobal.gEval.Eval(expr)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' After a cancel, Expr returns an empty string.
        Me.EvalTextBox.Text = ""
        Me.Close()
    End Sub
    Public Property Expr() As String
        Get
            Return Me.EvalTextBox.Text
        End Get
        Set(ByVal value As String)
            Me.EvalTextBox.Text = value
        End Set
    End Property

    Private Sub EvalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EvalTextBox.KeyPress

        If (e.KeyChar.ToString = "=") Then
            ' Marking the key handled keeps "=" itself out of the box.
            e.Handled = True
            Dim expr As String = Me.EvalTextBox.Text
            Me.EvalTextBox.Text = pbGlobal.gEval.Eval(expr)
        End If
    End Sub
End Class
