' Computes an annual group term life amount from coverage, an age-band rate, a key-employee flag
' and employee contributions. The constructor builds the rate list, and the Load handler shows it
' in the age list box. DoCalculation then reruns whenever coverage, age band, key-employee flag or
' either contribution box changes, writing the result that GtlAmount exposes. The paycheck and
' annual contribution boxes mirror each other through the pay period manager.
Option Compare Text

Partial Public Class GroupLife
    Inherits BaseWin

    ''' <summary>
    ''' Read by the caller after the dialog closes; parses the formatted result box back into a
    ''' number.
    ''' </summary>
    Public ReadOnly Property GtlAmount() As Double
        Get
            Return Me.GTLAmtPbNumTextBox.DoubleValue
        End Get
    End Property

    Structure Tuple
        Dim Rate As Double
        Dim Desc As String

        Sub New(ByVal r As Double, ByVal d As String)
            Me.Rate = r
            Me.Desc = d
        End Sub
    End Structure
    ''' <summary>
    ''' Order matters, because DoCalculation indexes this list by AgeListBox.SelectedIndex, so
    ''' entries must stay aligned with the list box rows built in Load.
    ''' </summary>
    Public Rates As New List(Of Tuple)

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        pbGlobal.ChangeFont(Me, pbGlobal.gCurrentFont)

        ' Add any initialization after the InitializeComponent() call.
        Me.AgeListBox.Items.Clear()
        ' Each rate is applied per 1000 of coverage and multiplied by 12 in DoCalculation.
        Rates.Add(New Tuple(0.05, "Under 25"))
        Rates.Add(New Tuple(0.06, "25 through 29"))
        Rates.Add(New Tuple(0.08, "30 through 34"))
        Rates.Add(New Tuple(0.09, "35 through 39"))
        Rates.Add(New Tuple(0.1, "40 through 44"))
        Rates.Add(New Tuple(0.15, "45 through 49"))
        Rates.Add(New Tuple(0.23, "50 through 54"))
        Rates.Add(New Tuple(0.43, "55 through 59"))
        Rates.Add(New Tuple(0.66, "60 through 64"))
        Rates.Add(New Tuple(1.27, "65 through 69"))
        Rates.Add(New Tuple(2.06, "70 and older"))
    End Sub

    Private Sub GroupLife_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strText As String = ""

        Me.KeyEmployeeCheckBox.Checked = False
        For Each rate As Tuple In Me.Rates
            strText = rate.Desc
            ' Pads with dots to 16 characters before the rate is appended; "Under 25" has 8
            ' characters, so it gets 8 dots.
            While strText.Length < 16
                strText &= "."
            End While
            strText &= " "
            strText &= Format(rate.Rate, "C")
            Me.AgeListBox.Items.Add(strText)
        Next
        ' Raises SelectedIndexChanged, which runs DoCalculation; that exits at once while coverage
        ' is still zero.
        Me.AgeListBox.SelectedIndex = 0

        AddEventHandlers(Me)
    End Sub

    Private Sub DoCalculation()
        '
        'Annual GTL  = [(CoverageAmount-50000) / 1000] * rate * 12 - AnnualContribution
        '

        If Me.CoveragePbNumTextBox.DoubleValue = 0R Then
            Exit Sub
        End If

        Dim rateTuple As Tuple = Me.Rates(Me.AgeListBox.SelectedIndex)
        Dim dblRate As Double = rateTuple.Rate
        Dim dblCoverageAmount As Double = Me.CoveragePbNumTextBox.DoubleValue
        ' Only non-key employees get the first 50000 of coverage excluded; key employees are
        ' charged on the full amount.
        If Me.KeyEmployeeCheckBox.Checked = False Then ' special rule
            dblCoverageAmount -= 50000
        End If

        If dblCoverageAmount <= 0R Then
            Me.GTLAmtPbNumTextBox.Text = "0.00"
            Exit Sub
        End If

        ' Example: coverage 100000, band 40 through 44 (0.10), not key: 50000 / 1000 = 50, 50 *
        ' 0.10 * 12 = 60, less an annual contribution of 24 gives 36, and negatives clamp to 0.
        dblCoverageAmount = dblCoverageAmount / 1000
        Dim dblA As Double = dblCoverageAmount * dblRate * 12
        dblA -= Me.AnnualContributionPbNumTextBox.DoubleValue
        If dblA < 0R Then
            dblA = 0
        End If
        Me.GTLAmtPbNumTextBox.Text = Format(dblA, "C")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PaycheckContributionPbNumTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaycheckContributionPbNumTextBox.TextChanged
        ' The Focused check limits this to user typing, so setting the annual box below doesn't
        ' bounce back through its own TextChanged handler.
        If Me.PaycheckContributionPbNumTextBox.Focused = False Then Exit Sub

        ' Update annual when paycheck is changed

        Dim dbl As Double = CType(sender, pbNumTextBox).DoubleValue
        dbl = pbGlobal.gEngine.PayPeriodMgr.Annualize(dbl)
        Me.AnnualContributionPbNumTextBox.Text = Format(dbl, "C")
        DoCalculation()
    End Sub

    Private Sub AnnualContributionPbNumTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnualContributionPbNumTextBox.TextChanged
        If Me.AnnualContributionPbNumTextBox.Focused = False Then Exit Sub

        ' Update paycheck when annual is changed

        Dim dbl As Double = CType(sender, pbNumTextBox).DoubleValue
        dbl = pbGlobal.gEngine.PayPeriodMgr.DeAnnualize(dbl)
        Me.PaycheckContributionPbNumTextBox.Text = Format(dbl, "C")
        DoCalculation()
    End Sub

    Private Sub LostFocus_pbNumTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoveragePbNumTextBox.LostFocus, PaycheckContributionPbNumTextBox.LostFocus, AnnualContributionPbNumTextBox.LostFocus
        Dim txtbox As pbNumTextBox = CType(sender, pbNumTextBox)
        ' Reformats the entry as currency once the user leaves the box.
        txtbox.Text = Format(txtbox.DoubleValue, "C")
    End Sub

    ''' <summary>
    ''' One handler for age band, coverage text and key-employee changes, since each one alters the
    ''' result.
    ''' </summary>
    Private Sub AgeListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AgeListBox.SelectedIndexChanged, CoveragePbNumTextBox.TextChanged, KeyEmployeeCheckBox.CheckedChanged
        Me.DoCalculation()
    End Sub

End Class
