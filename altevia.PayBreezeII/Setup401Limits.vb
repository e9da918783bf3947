' Shows and saves the 401 plan settings held in the global gPayer and gPayee objects, using the
' engine passed to the constructor for the contribution limits. Load copies the stored values into
' the controls, and the CheckedChanged handlers then keep the labels, the tier frames and the
' maximum-contribution box in step. OK writes every control back to the globals and closes with
' DialogResult OK, while Cancel leaves the globals untouched. The apply-limits checkbox changes
' My.Settings and both engines as soon as it is toggled, so that change stays even if the dialog
' is cancelled.
Option Strict On
Option Explicit On
Imports Altevia.TaxEngine.Wrapper
Friend Class Setup401Limits
	Inherits BaseWin
    Private Const T1AmtMsg As String = "Up until a maximum employee contribution of (use annual $ amount):"
    Private Const T2AmtMsg As String = "For the next employee contribution of (use annual $ amount):"
    Private Const T1PercentMsg As String = "Enter percent of employee contribution to be matched:"
    Private Const T2PercentMsg As String = "Enter percent of contribution above the tier 1 limit to be matched:"
    Private mEngine As TaxWrapper

    ''' <summary>
    ''' AddEventHandlers runs after InitializeComponent so the designer's controls exist, and
    ''' FormClosing undoes it with RemoveEventHandlers.
    ''' </summary>
    Friend Sub New(ByVal TheEngine As TaxWrapper)

		MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mEngine = TheEngine
        AddEventHandlers(Me)
        ChangeFont(Me, My.Settings.CurFont)

	End Sub
    Private Sub Setup401Limits_FormClosing( _
            ByVal sender As Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RemoveEventHandlers(Me)
    End Sub

	Private Sub frm401Limits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtMaxEmpRate.Text = gPayer.Max401Rate.ToString
        ' Setting Checked to True fires the CheckedChanged handler when the box was unchecked, and
        ' that handler fills the maximum box; the unchecked path writes the regular limit
        ' directly.
        If gpayee.Catchup401Elegible Then
            CatchupEligibleCheckBox.Checked = True
        Else
            CatchupEligibleCheckBox.Checked = False
            MaxContributionPbNumTextBox.Text = mEngine.Max401RegularContribution.ToString
        End If

        ' Any count above 1 shows as two tiers, and OK then saves it back as 2.
        Select Case gPayer.TiersCount
            Case 0
                NoMatchRadioButton.Checked = True
            Case 1
                SingleMatchRadioButton.Checked = True
            Case Else
                TwoMatchRadioButton.Checked = True
        End Select

        ' Only tier 0's type is read, because one radio pair sets the type of both tiers; checking
        ' a button fires AmountRadioButton_CheckedChanged, which relabels the tier fields.
        If gPayer.Plan401Tiers(0).Type = Plan401TierType.MatchType.MatchAmount Then
            AmountRadioButton.Checked = True
        Else
            PercentRadioButton.Checked = True
        End If
        txtT1Match.Text = gPayer.Plan401Tiers(0).Match.ToString
        txtT2Match.Text = gPayer.Plan401Tiers(1).Match.ToString
        txtT1Max.Text = gPayer.Plan401Tiers(0).MaxMatch.ToString
        txtT2Max.Text = gPayer.Plan401Tiers(1).MaxMatch.ToString
        ' When this changes the box, ApplyLimitsCheckBox_CheckedChanged runs, saves the value back
        ' and recomputes the maximum box.
        ApplyLimitsCheckBox.Checked = My.Settings.Apply401kLimits
    End Sub

    Private Sub CatchupEligibleCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CatchupEligibleCheckBox.CheckedChanged

        ' With limits applied, a catch-up-eligible payee gets the sum of both limits, e.g. a
        ' regular limit of 100 and a catch-up limit of 20 show 120; with limits off the box reads
        ' "None".
        If My.Settings.Apply401kLimits Then
            If CatchupEligibleCheckBox.Checked Then
                MaxContributionPbNumTextBox.Text = (mEngine.Max401CatchupContribution + mEngine.Max401RegularContribution).ToString
            Else
                MaxContributionPbNumTextBox.Text = mEngine.Max401RegularContribution.ToString
            End If
        Else
            MaxContributionPbNumTextBox.Text = "None"
        End If
    End Sub

    ''' <summary>
    ''' Only one handler is needed for the pair, since checking either button changes
    ''' AmountRadioButton's state.
    ''' </summary>
    Private Sub AmountRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountRadioButton.CheckedChanged
        If AmountRadioButton.Checked Then
            'Switch to amounts
            T1MaxMsgLabel.Text = T1AmtMsg
            T2MaxMsgLabel.Text = T2AmtMsg
            T2DollarLabel.Visible = True
            T2PercentLabel.Visible = False
        Else
            'Switch to percentages
            T1MaxMsgLabel.Text = T1PercentMsg
            T2MaxMsgLabel.Text = T2PercentMsg
            T2DollarLabel.Visible = False
            T2PercentLabel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Each tier-count handler acts only on the button that became checked, so the frames are set
    ''' once per switch.
    ''' </summary>
    Private Sub NoMatchRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoMatchRadioButton.CheckedChanged
        If NoMatchRadioButton.Checked Then
            'disable tier 1 and 2
            T1Frame.Enabled = False
            T2Frame.Enabled = False
        End If
    End Sub

    Private Sub SingleMatchRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleMatchRadioButton.CheckedChanged
        If SingleMatchRadioButton.Checked Then
            'enable tier 1, disable tier 2
            T1Frame.Enabled = True
            T2Frame.Enabled = False
        End If
    End Sub

    Private Sub TwoMatchRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoMatchRadioButton.CheckedChanged
        If TwoMatchRadioButton.Checked Then
            'enable tier 1 and 2
            T1Frame.Enabled = True
            T2Frame.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Values in disabled tier frames are still saved, so tier 2's figures are kept when the count
    ''' is set to 1 or 0.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        gPayer.Max401Rate = txtMaxEmpRate.DoubleValue
        gPayee.Catchup401Elegible = CatchupEligibleCheckBox.Checked
        If NoMatchRadioButton.Checked Then
            gPayer.TiersCount = 0
        ElseIf SingleMatchRadioButton.Checked Then
            gPayer.TiersCount = 1
        Else
            gPayer.TiersCount = 2
        End If

        ' Both tiers get the same match type from the single Amount/Percent choice.
        With gPayer.Plan401Tiers(0)
            .Match = txtT1Match.DoubleValue
            .MaxMatch = txtT1Max.DoubleValue
            If AmountRadioButton.Checked Then
                .Type = Plan401TierType.MatchType.MatchAmount
            Else
                .Type = Plan401TierType.MatchType.MatchPercent
            End If
        End With

        With gPayer.Plan401Tiers(1)
            .Match = txtT2Match.DoubleValue
            .MaxMatch = txtT2Max.DoubleValue
            If AmountRadioButton.Checked Then
                .Type = Plan401TierType.MatchType.MatchAmount
            Else
                .Type = Plan401TierType.MatchType.MatchPercent
            End If
        End With

        ' Setting DialogResult before Close lets a caller of ShowDialog see OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

	Private Sub CmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdHelp.Click
        pbGlobal.GiveWarn(pbGlobal.pbWarn.pbNoHelpAvailableYet)
    End Sub

    Private Sub ApplyLimitsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyLimitsCheckBox.CheckedChanged
        ' The designer's Checked = True raises this inside InitializeComponent, before mEngine is set: no change to save.
        If mEngine Is Nothing Then Return
        ' The setting, this form's engine and the global gEngine all get the new value, so both
        ' engines apply the same limit rule.
        My.Settings.Apply401kLimits = ApplyLimitsCheckBox.Checked
        mEngine.Apply401kLimits = ApplyLimitsCheckBox.Checked
        gEngine.Apply401kLimits = ApplyLimitsCheckBox.Checked
        ' The same rule as the catch-up handler runs here, because toggling limits changes which
        ' text the maximum box should show.
        If My.Settings.Apply401kLimits Then
            If CatchupEligibleCheckBox.Checked Then
                MaxContributionPbNumTextBox.Text = (mEngine.Max401CatchupContribution + mEngine.Max401RegularContribution).ToString
            Else
                MaxContributionPbNumTextBox.Text = mEngine.Max401RegularContribution.ToString
            End If
        Else
            MaxContributionPbNumTextBox.Text = "None"
        End If
    End Sub
End Class
