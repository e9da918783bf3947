Option Compare Text
Imports Altevia.TaxEngine

Public Class pbYesNo
    Inherits pbUIUserControl

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal Eng As Wrapper.TaxWrapper, ByVal Prompt As pbInterfaces.IPrompt, ByVal Tax As pbInterfaces.ITax, ByVal fnt As Font)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set these before picking a default: checking Yes raises CheckedChanged, which stores the
        ' answer and recalculates. Checking No fires only No's event, which is skipped.
        mEngine = Eng
        mPrompt = Prompt
        mTax = Tax
        If CBool(mPrompt.DeftValue) Then
            YesRadioButton.Checked = True
        Else
            NoRadioButton.Checked = True
        End If

        YesNoLabel.Text = Prompt.Desc
        ChangeFont(Me.Controls, fnt)

        Using g As Graphics = YesNoLabel.CreateGraphics
            Me.MaxWidth = g.MeasureString(Prompt.Desc, YesNoLabel.Font).ToSize.Width + 10
        End Using

        'One will have to add the widths of both radio buttons. Some more margin
        'appear to be required too.
        Dim radioWidth As Integer = YesRadioButton.Width + NoRadioButton.Width + 5
        ' Label text 80 wide gives 90, against 53 + 47 + 5 = 105 for the buttons, so 105 wins.
        Me.MaxWidth = Math.Max(Me.MaxWidth, radioWidth)

        Me.Width = Me.MaxWidth
    End Sub

    Private Sub NoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoRadioButton.CheckedChanged, YesRadioButton.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)
        ' Both buttons fire on every switch, so only Yes's event is handled, and its Checked state
        ' is the answer.
        If rb.Name = NoRadioButton.Name Then
            'only do once 
            Exit Sub
        End If
        Dim oCurrValue As Object
        mTax.PromptValues(mPrompt.MyIndex) = rb.Checked
        If Not SpecialCallBack Is Nothing Then
            oCurrValue = IIf(rb.Checked, "Yes", "No")
            MyCallBack(Me, oCurrValue)
        End If

        ' Loading is forced True while dependents update visibility; Calculate runs once after.
        Dim bLoading As Boolean = mEngine.Loading
        mEngine.Loading = True
        For Each uic As pbUIUserControl In DependsOnMe
            uic.SetVisibility()
        Next
        gEngine.Loading = bLoading
        mEngine.Calculate()

    End Sub

End Class
