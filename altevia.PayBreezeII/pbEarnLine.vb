' Each instance is one earnings row with description, optional account, hours, rate and gross
' boxes, tied to an earnings line inside a shared TaxWrapper engine. Editing hours or rate
' multiplies the two, stores the rounded product as the line's amount (creating the line on first
' edit) and asks the engine to recalculate. The description is resolved to an earn-type row
' through gEarnTypes, and that row's federal and state flat-rate settings are mapped onto the
' line. The mSkipChange flag must wrap every text write made by code, or TextChanged would
' recompute and recalculate. As the engine's gross-up line, the row shows the engine's computed
' amount after each calculation instead of taking input.
Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper
Imports Altevia.PayBreezeII.UserDataClasses

Public Class pbEarnLine

    ''' <summary>
    ''' Assigned in the constructor; CalcCompleted is attached and detached by hand through
    ''' GrossUpLine rather than by a Handles clause.
    ''' </summary>
    Private WithEvents mEngine As TaxWrapper

    Private mEarnLine As IEarningsLine
    ''' <summary>
    ''' Changed only through the GrossUpLine property, whose early exit on an unchanged value keeps
    ''' the CalcCompleted and KeyPress handlers from being added twice.
    ''' </summary>
    Private mIamGrossUpLine As Boolean = False
    Private GrossUpChangeingCallBack As GrossUpDescChanging
    ''' <summary>
    ''' While True, AmountTextBox_TextChanged returns at once, so text written by code neither
    ''' changes the amount nor triggers another Calculate.
    ''' </summary>
    Private mSkipChange As Boolean = False
    Private mIsSelected As Boolean = False
    Private mHasFocus As Boolean
    ''' <summary>
    ''' May hold a detached row; the Earnline setter and pbEarnLine_Leave add such a row to
    ''' gEarnTypes before using it.
    ''' </summary>
    Private mEarnTypeDataRow As UserDataSet.EarnTypesDataTableRow
    Private mAccounting As Boolean

    Public Delegate Sub GrossUpDescChanging(ByVal EarnLine As pbEarnLine)

    Public Property IsSelected() As Boolean
        Get
            Return mIsSelected
        End Get
        Set(ByVal value As Boolean)
            ' Setting the current value again is a no-op; the gross box is never recolored.
            If value = mIsSelected Then Exit Property

            Dim newClr As System.Drawing.Color

            If value = False Then
                newClr = Color.White
            Else
                newClr = Color.Aqua
            End If

            Me.DescTextBox.BackColor = newClr
            Me.AcctTextBox.BackColor = newClr
            Me.RatePbNumTextBox.BackColor = newClr
            Me.HoursPbNumTextBox.BackColor = newClr
            mIsSelected = value
        End Set
    End Property

    Public Sub New(ByVal TheEngine As TaxWrapper, ByVal Acct As Boolean, ByVal GrossUpChanged As GrossUpDescChanging)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mEngine = TheEngine
        ' Assigned through the property, not the field, so the layout columns are adjusted at
        ' construction.
        Accounting = Acct
        GrossUpChangeingCallBack = GrossUpChanged

        ' Hours and rate share handlers; AmountTextBox_TextChanged tells them apart by control
        ' name.
        AddHandler HoursPbNumTextBox.TextChanged, AddressOf AmountTextBox_TextChanged
        AddHandler HoursPbNumTextBox.GotFocus, AddressOf AmtTextBox_GotFocus
        AddHandler RatePbNumTextBox.TextChanged, AddressOf AmountTextBox_TextChanged
        AddHandler RatePbNumTextBox.GotFocus, AddressOf AmtTextBox_GotFocus

        Me.DescTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.DescTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.DescTextBox.AutoCompleteCustomSource = gEarnTypes.AutoCompleteList

    End Sub
    Public Property Accounting() As Boolean
        Get
            Return mAccounting
        End Get
        Set(ByVal Value As Boolean)
            ' The cell at column 0, row 0 spans one column while the account box is visible and
            ' two when it is hidden, so it fills the freed space; Suspend/ResumeLayout apply both
            ' changes as one layout pass.
            Dim ctl As Control = EarnTableLayoutPanel.GetControlFromPosition(0, 0)
            EarnTableLayoutPanel.SuspendLayout()
            If Value Then
                EarnTableLayoutPanel.SetColumnSpan(ctl, 1)
                Me.AcctTextBox.Visible = True
            Else
                Me.AcctTextBox.Visible = False
                EarnTableLayoutPanel.SetColumnSpan(ctl, 2)
            End If
            EarnTableLayoutPanel.ResumeLayout()
            mAccounting = Value
        End Set
    End Property

    ''' <summary>
    ''' Attached only while this row is the gross-up line. The engine's amount goes to gross, and
    ''' the same currency text goes to rate with hours set to 1.00, so hours times rate equals
    ''' gross; for an amount of 1234.5 the gross and rate both show 1234.50 in the currency format.
    ''' The mSkipChange guard stops these writes from calling Calculate again.
    ''' </summary>
    Private Sub TheEngine_CalcComplete()

        Me.GrossTextBox.Text = Format(mEarnLine.Amount, "C")
        mSkipChange = True
        Me.RatePbNumTextBox.Text = (Me.GrossTextBox.Text)
        Me.HoursPbNumTextBox.Text = "1.00"
        mSkipChange = False
    End Sub

    ''' <summary>
    ''' Clears the chosen parts; passing all three first detaches the line from the engine. Clearing
    ''' hours or rate zeroes the amount, and a zero amount then detaches the line and blanks gross,
    ''' otherwise gross shows the remaining amount.
    ''' </summary>
    Public Sub Reset(ByVal DoDesc As Boolean, ByVal DoHrs As Boolean, ByVal DoRate As Boolean)
        If DoDesc AndAlso DoHrs AndAlso DoRate Then
            Me.Earnline = Nothing
        End If
        If DoDesc Then
            Me.DescTextBox.Text = ""
            mEarnTypeDataRow = Nothing
            Me.OptLabel.Text = "No"
        End If
        ' Keeps the emptied boxes from firing TextChanged, which would add a new line back to the
        ' engine.
        mSkipChange = True
        If DoHrs Then
            HoursPbNumTextBox.Text = ""
            If Not Me.mEarnLine Is Nothing Then Me.mEarnLine.Amount = 0.0
        End If
        If DoRate Then
            Me.RatePbNumTextBox.Text = ""
            If Not Me.mEarnLine Is Nothing Then Me.mEarnLine.Amount = 0.0
        End If
        If Not Me.Earnline Is Nothing Then
            If Earnline.Amount = 0.0 Then
                Me.Earnline = Nothing
                Me.GrossTextBox.Text = ""
            Else
                Me.GrossTextBox.Text = Format(mEarnLine.Amount, "C")
            End If
        Else
            Me.GrossTextBox.Text = ""
        End If
        mSkipChange = False
    End Sub
    Public Property Earnline() As IEarningsLine
        Get
            Return mEarnLine
        End Get
        Set(ByVal value As IEarningsLine)
            ' The old line is removed from the engine; if it was the gross-up line, its handler is
            ' dropped and the engine's gross-up index is reset to -1.
            If Not mEarnLine Is Nothing Then
                If mIamGrossUpLine Then
                    RemoveHandler mEngine.CalcCompleted, AddressOf TheEngine_CalcComplete
                    Me.GrossUpLine = False
                    mEngine.Earnings.GrossUpLine = -1
                End If
                mEngine.Earnings.RemoveLine(mEarnLine)
                mSkipChange = True
                Me.HoursPbNumTextBox.Text = ""
                Me.HoursPbNumTextBox.Text = ""
                mSkipChange = False
            End If
            mEarnLine = value
            ' Assigning Nothing only detaches; no earn-type mapping or recalculation follows.
            If value Is Nothing Then Exit Property

            ' The new line is the gross-up line only if it is the same object as the entry at the
            ' engine's gross-up index; an index of -1 leaves the flag as it was.
            Dim i As Integer = mEngine.Earnings.GrossUpLine
            If Not i = -1 Then
                If mEarnLine Is mEngine.Earnings.EarningLines.Item(i) Then
                    GrossUpLine = True
                Else
                    GrossUpLine = False
                End If
            End If

            If mEarnTypeDataRow Is Nothing Then
                mEarnTypeDataRow = gEarnTypes.GetRow(Me.DescTextBox.Text)
                gEarnTypes.Add(mEarnTypeDataRow)
            ElseIf mEarnTypeDataRow.RowState = DataRowState.Detached Then
                gEarnTypes.Add(mEarnTypeDataRow)
            End If
            ' Going through CurrentDataRow maps the earn type's flags onto the new line and runs
            ' Calculate.
            CurrentDataRow = mEarnTypeDataRow
        End Set
    End Property

    Public Property GrossUpLine() As Boolean
        Get
            Return mIamGrossUpLine
        End Get
        Set(ByVal value As Boolean)

            ' Nothing changes here about the engine's own gross-up index; callers set that
            ' separately.
            If value = mIamGrossUpLine Then
                Exit Property
            Else
                mIamGrossUpLine = value

                ' As gross-up line, hours become read-only and are skipped by Tab, and every key
                ' press in the description invokes the callback passed to the constructor.
                If value Then
                    AddHandler mEngine.CalcCompleted, AddressOf TheEngine_CalcComplete
                    Me.HoursPbNumTextBox.ReadOnly = True
                    Me.HoursPbNumTextBox.ReadOnly = True
                    AddHandler DescTextBox.KeyPress, AddressOf DescTextBox_KeyPress
                    Me.HoursPbNumTextBox.TabStop = False
                    Me.HoursPbNumTextBox.TabStop = False
                Else
                    RemoveHandler mEngine.CalcCompleted, AddressOf TheEngine_CalcComplete
                    Me.HoursPbNumTextBox.ReadOnly = False
                    Me.HoursPbNumTextBox.ReadOnly = False
                    RemoveHandler DescTextBox.KeyPress, AddressOf DescTextBox_KeyPress
                    Me.HoursPbNumTextBox.TabStop = True
                    Me.HoursPbNumTextBox.TabStop = True
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Click, Enter and GotFocus all hand focus to the next tab-stop control, wrapping around, so
    ''' the gross box cannot be edited.
    ''' </summary>
    Private Sub GrossTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossTextBox.Click
        GrossTextBox.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub GrossTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossTextBox.Enter
        GrossTextBox.SelectNextControl(sender, True, True, True, True)
    End Sub
    Private Sub GrossTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossTextBox.GotFocus
        GrossTextBox.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub DescTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        GrossUpChangeingCallBack.Invoke(Me)
    End Sub

    ''' <summary>
    ''' Gross is the changed box times the other box, rounded to two decimals away from zero, e.g.
    ''' hours 37.5 and rate 12.345 give 462.9375, shown as 462.94.
    ''' </summary>
    Private Sub AmountTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mSkipChange Then Exit Sub

        Dim ChangedTextBox As pbNumTextBox
        Dim OtherTextBox As pbNumTextBox
        Dim NewAmt As Double

        ChangedTextBox = sender
        ' A lone minus sign is the start of a negative number, so nothing is computed yet.
        If ChangedTextBox.Text = "-" Then Exit Sub

        OtherTextBox = Me.HoursPbNumTextBox
        ' Option Compare Text makes this comparison ignore case, so it matches the hours box
        ' whatever the case of its name.
        If ChangedTextBox.Name = "HourspbNumTextBox" Then
            OtherTextBox = Me.RatePbNumTextBox
        End If

        ' An empty partner defaults to 1.00, so typing only a rate yields that rate as the amount.
        If OtherTextBox.Text = "" Then
            mSkipChange = True
            OtherTextBox.Text = "1.00"
            mSkipChange = False
        End If

        NewAmt = ChangedTextBox.DoubleValue * OtherTextBox.DoubleValue
        NewAmt = Math.Round(NewAmt, 2, MidpointRounding.AwayFromZero)

        If mEarnLine Is Nothing Then
            ' The first edit creates the line through the Earnline setter, which also attaches the
            ' earn-type mapping.
            Me.Earnline = mEngine.Earnings.Add(NewAmt)
        Else
            mEarnLine.Amount = NewAmt
        End If

        Me.GrossTextBox.Text = Format(NewAmt, "C")

        ' For a gross-up line, CalcCompleted then overwrites these boxes with the engine's result.
        mEngine.Calculate()

    End Sub

    ''' <summary>
    ''' Thousands separators are stripped so the user edits a plain number, and the whole text is
    ''' selected unless a selection already exists; the guard keeps the comma removal from
    ''' recalculating.
    ''' </summary>
    Private Sub AmtTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        mSkipChange = True
        Dim tb As TextBox
        tb = CType(sender, pbNumTextBox)
        tb.Text = tb.Text.Replace(",", "")
        If tb.SelectedText = "" Then
            tb.SelectionStart = 0
            tb.SelectionLength = CType(sender, pbNumTextBox).Text.Length
        End If
        mSkipChange = False
    End Sub

    ''' <summary>
    ''' Reformats with the configured hours format only once a line exists; the guard stops the
    ''' rewrite from recalculating.
    ''' </summary>
    Private Sub HrsTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoursPbNumTextBox.LostFocus
        If mEarnLine Is Nothing Then Exit Sub
        Dim tb As pbNumTextBox
        Dim NewValue As Double

        mSkipChange = True
        tb = sender
        NewValue = tb.DoubleValue
        tb.Text = Format(NewValue, My.Settings.ElHrsFormat)
        mSkipChange = False
    End Sub
    ''' <summary>
    ''' Same as the hours handler but with the configured rate format.
    ''' </summary>
    Private Sub RateTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RatePbNumTextBox.LostFocus
        If mEarnLine Is Nothing Then Exit Sub
        Dim tb As pbNumTextBox
        Dim NewValue As Double

        mSkipChange = True
        tb = sender
        NewValue = tb.DoubleValue
        tb.Text = Format(NewValue, My.Settings.ElRateFormat)
        mSkipChange = False
    End Sub

    Private Sub DescTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescTextBox.Leave


        Dim tt As String = CType(sender, TextBox).Text

        ' Trailing spaces are dropped before the lookup; an unknown description puts focus back in
        ' the box, a match replaces the text with the row's stored description.
        tt = RTrim(tt)
        CurrentDataRow = gEarnTypes.GetRow(tt)

        If CurrentDataRow Is Nothing Then
            Me.DescTextBox.Focus()
            Exit Sub
        Else
            CType(sender, TextBox).Text = CurrentDataRow.Description
        End If

    End Sub

    Private Sub SetFlags()
        If mEarnLine Is Nothing Then Exit Sub

    End Sub

    ''' <summary>
    ''' Tracks whether focus is inside this row, exposed through HasFocus.
    ''' </summary>
    Private Sub pbEarnLine_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        mHasFocus = True

    End Sub
    Private Sub pbEarnLine_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        mHasFocus = False
        ' With an empty description no earn-type row is resolved; otherwise the same
        ' resolve-and-add steps as the Earnline setter run.
        If String.IsNullOrEmpty(DescTextBox.Text) Then Exit Sub

        If mEarnTypeDataRow Is Nothing Then
            mEarnTypeDataRow = gEarnTypes.GetRow(Me.DescTextBox.Text)
            gEarnTypes.Add(mEarnTypeDataRow)
        ElseIf mEarnTypeDataRow.RowState = DataRowState.Detached Then
            gEarnTypes.Add(mEarnTypeDataRow)
        End If
        CurrentDataRow = mEarnTypeDataRow
    End Sub

    Public ReadOnly Property HasFocus() As Boolean
        Get
            Return mHasFocus
        End Get
    End Property

    Public Property CurrentDataRow() As UserDataSet.EarnTypesDataTableRow
        Get
            Return mEarnTypeDataRow
        End Get
        Set(ByVal value As UserDataSet.EarnTypesDataTableRow)
            mEarnTypeDataRow = value

            ' OptLabel shows Yes when gEarnTypes reports flags for the row.
            If gEarnTypes.HasFlags(value) Then
                OptLabel.Text = "Yes"
            Else
                OptLabel.Text = "No"
            End If

            If Not mEarnLine Is Nothing Then
                ' Method codes choose the flat rate source from gEngine: 0 the default
                ' supplemental rate, 1 the bonus rate, 2 the highest bracket rate, and 3 leaves
                ' the rate already stored in the row; e.g. method 1 copies BonusRate into
                ' FedFlatRate.
                If value.FedUseFlatRate Then
                    Select Case value.FedFlatRateMethod
                        Case 0 'use supp
                            value.FedFlatRate = gEngine.FedTaxObj.DeftSupRate
                        Case 1 'use bonus
                            value.FedFlatRate = gEngine.FedTaxObj.BonusRate
                        Case 2 'use top bracket
                            value.FedFlatRate = gEngine.FedTaxObj.HighestBracketRate
                        Case 3 'use Override
                    End Select
                End If
                ' State rates are filled only when gEngine has a state tax object.
                If Not gEngine.StateTaxObj Is Nothing Then
                    If value.StateUseFlatRate Then
                        Select Case value.StateFlatRateMethod
                            Case 0 'use supp
                                value.StateFlatRate = gEngine.StateTaxObj.DeftSupRate
                            Case 1 'use bonus
                                value.StateFlatRate = gEngine.StateTaxObj.BonusRate
                            Case 2 'use top bracket
                                value.StateFlatRate = gEngine.StateTaxObj.HighestBracketRate
                            Case 3 'use Override
                        End Select
                    End If
                End If
                ' The row's settings are copied onto the line, then the engine recalculates.
                gEarnTypes.MapDataRowToEarnings(value, mEarnLine)
                mEngine.Calculate()
            End If
        End Set
    End Property

End Class
