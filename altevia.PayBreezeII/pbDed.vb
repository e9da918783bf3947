' A deduction line control pairs a description box (auto-completed from gDedTypes), an optional
' accounting box and an amount box. Amount edits call the DedChanging callback given to the
' constructor with the previous and new amounts, so the owner can apply the difference. mOldValue
' keeps that previous amount, and mSkipChange mutes reports while the control rewrites the amount
' text itself.
Option Compare Text

Public Class pbDed

    Public Delegate Sub DedChanging(ByVal OldAmt As Double, ByVal NewAmt As Double)
    Private DedChangeCallBack As DedChanging


    ''' <summary>
    ''' Amount from the last report; for example typing 5 and then 12 gives calls (0, 5) and (5,
    ''' 12).
    ''' </summary>
    Private mOldValue As Double = 0
    Private mSkipChange As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Accounting = False
        Me.AmtPbNumTextBox.AllowSeparator = True
        Me.AmtPbNumTextBox.AllowDecimal = True
    End Sub
    Public Sub New(ByVal Acct As Boolean, ByVal ChangeAmtCallBack As DedChanging)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Accounting = Acct
        DedChangeCallBack = ChangeAmtCallBack
        Me.AmtPbNumTextBox.AllowSeparator = True
        Me.AmtPbNumTextBox.AllowDecimal = True
        DescTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend 'Turns on Auto-Complete
        DescTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        DescTextBox.AutoCompleteCustomSource = gDedTypes.AutoCompleteList
    End Sub
    Private mAccounting As Boolean
    Public Property Accounting() As Boolean

        Get
            Return mAccounting
        End Get
        Set(ByVal value As Boolean)
            ' The control in cell (0,0) spans one column when the accounting box shows, and three
            ' columns to fill its space when it is hidden.
            Dim DescCtl As Control = Me.DedTableLayoutPanel.GetControlFromPosition(0, 0)
            Me.DedTableLayoutPanel.SuspendLayout()
            If value Then
                Me.DedTableLayoutPanel.SetColumnSpan(DescCtl, 1)
                AcctTextBox.Visible = True
            Else
                AcctTextBox.Visible = False
                Me.DedTableLayoutPanel.SetColumnSpan(DescCtl, 3)
            End If
            Me.DedTableLayoutPanel.ResumeLayout()
            mAccounting = value
        End Set
    End Property
    Public Sub ResetAmt()
        ' The callback is not told of this reset, so the owner must handle the removed amount
        ' itself.
        mSkipChange = True
        AmtPbNumTextBox.Text = ""
        mOldValue = 0
        mSkipChange = False
    End Sub
    Private Sub AmtPbNumTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.Leave
        mSkipChange = True
        ' Reformats as currency; muted so the same value is not reported twice.
        AmtPbNumTextBox.Text = Format(AmtPbNumTextBox.DoubleValue, "C")
        mSkipChange = False
    End Sub

    Private Sub AmtPbNumTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AmtPbNumTextBox.TextChanged
        If mSkipChange Then Exit Sub
        ' A lone minus is partial input, so mOldValue waits for a number.
        If AmtPbNumTextBox.Text = "-" Then Exit Sub

        Dim newValue As Double = AmtPbNumTextBox.DoubleValue
        Me.DedChangeCallBack.Invoke(mOldValue, newValue)
        mOldValue = newValue
    End Sub

    Private Sub DescTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescTextBox.LostFocus
        Dim desc As String
        desc = CType(sender, TextBox).Text
        desc = RTrim(desc)
        Dim row As UserDataClasses.UserDataSet.DedDescDataTableRow
        row = gDedTypes.GetRow(desc)
        gDedTypes.Add(row)
        ' Shows the description as held in the looked-up row.
        CType(sender, TextBox).Text = row.Description
    End Sub


End Class
