Option Compare Text

Public Class pbCalcDed

    Public Delegate Sub CalcDedChanging(Rate As Double)
    Private CalcDedChangeCallBack As CalcDedChanging
    Private mSkipChange As Boolean = False

    ' Holds the members of field, property and various states.
    Protected mBindingSource As BindingSource
    Protected mAmtBinding As Binding
    Protected mAmtProp As String
    Protected mRateProp As String
    Private mAccounting As Boolean

    ''' <summary>
    ''' Empty constructor, SUPRESS designer warning text
    ''' so please no test
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Accounting = False
    End Sub

    ''' <summary>
    ''' regular Auto complete constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal Acct As Boolean, ByVal MyCallBack As CalcDedChanging, ByVal BS As BindingSource, ByVal AmtProp As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Never writes typed text back to the source, so the amount only changes through the
        ' caller's recalculation; a null value shows as "0.00".
        mAmtBinding = New Binding("Text", BS, AmtProp, True, DataSourceUpdateMode.Never, "0.00", "C")
        AmtPbNumTextBox.DataBindings.Add(mAmtBinding)

        mAmtProp = AmtProp
        mBindingSource = BS
        Accounting = Acct
        CalcDedChangeCallBack = MyCallBack

        RatePbNumTextBox.IsRate = True

        'Setup autoComplete
        DescTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        DescTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource

        DescTextBox.AutoCompleteCustomSource = altevia.PayBreezeII.pbGlobal.gDedTypes.AutoCompleteList

    End Sub

    Public Sub ResetAmt()
        ' Set so clearing the rate doesn't call back with a zero rate.
        mSkipChange = True
        RatePbNumTextBox.Text = ""
        AmtPbNumTextBox.Text = ""
        mSkipChange = False
    End Sub

    Public Property Accounting() As Boolean

        Get

            Return mAccounting

        End Get
        Set(value As Boolean)

            ' Cell (0,0) holds the description; without accounting it spans the hidden account
            ' column too, and the layout is suspended so both changes are laid out once.
            Dim MyCntrl As Control = DedTableLayoutPanel.GetControlFromPosition(0, 0)

            DedTableLayoutPanel.SuspendLayout()
            If value Then
                DedTableLayoutPanel.SetColumnSpan(MyCntrl, 1)
                AcctTextBox.Visible() = True
            Else
                AcctTextBox.Visible() = False
                DedTableLayoutPanel.SetColumnSpan(MyCntrl, 2)
            End If
            DedTableLayoutPanel.ResumeLayout()

            mAccounting = value

        End Set
    End Property

    Private Sub RatePbNumTextBox_Leave(sender As Object, e As EventArgs) Handles RatePbNumTextBox.Leave

        mSkipChange = True
        ' The flag keeps this reformat, e.g. "7.5" to "7.50", from calling back a second time.
        RatePbNumTextBox.Text = Format(Val(RatePbNumTextBox.Text), "#0.00###")
        mSkipChange = False

    End Sub

    Private Sub RatePbNumTextBox_TextChanged(sender As Object, e As EventArgs) Handles RatePbNumTextBox.TextChanged

        Select Case Trim(RatePbNumTextBox.Text)
            Case "."       'let them edit this
            Case "-"
            Case "-."
            Case Else
                If Not mSkipChange Then
                    ' The rate is typed in percent and passed as a fraction, e.g. "7.5" gives
                    ' 0.075; partial entries like "-." are skipped so typing doesn't recompute
                    ' early.
                    CalcDedChangeCallBack(Val(RatePbNumTextBox.Text) / 100)
                End If
        End Select

    End Sub

    Private Sub DescTextBox_LostFocus(sender As Object, e As EventArgs) Handles DescTextBox.LostFocus

        Dim MyText As String = CType(sender, TextBox).Text

        'check the descTextBox for the one time lookup
        MyText = RTrim(MyText)
        Dim Row As UserDataClasses.UserDataSet.DedDescDataTableRow = altevia.PayBreezeII.pbGlobal.gDedTypes.GetRow(MyText)

        ' FOR user Setups, Add New Items typed in to the list
        altevia.PayBreezeII.pbGlobal.gDedTypes.Add(Row)

        ' The box is rewritten with the stored description, after the typed text is added to the
        ' list.
        CType(sender, TextBox).Text = Row.Description

    End Sub


End Class
