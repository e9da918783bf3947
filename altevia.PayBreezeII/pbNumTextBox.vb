Option Compare Text

Imports System.Globalization
Imports System.Text
' This will enable numeric keys and backspace
' It will also enable decimal point
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class pbNumTextBox
    Inherits TextBox

    Private m_allowDecimal As Boolean = True 'What is a decimal point
    Private m_allowSeparator As Boolean = False 'there should not be any group separator
    Private skipEvent As Boolean = False ' Certain keys should bypass the event
    Private mIsRate As Boolean = False


    'The number of decimal point entered for that TextBox
    Private decimalCount As Integer = 0
    'The Current Number of group separator enetred
    Private separatorCount As Integer = 0

    'Holds Number Format as Per Current Culture
    Private numberFormatInfo As NumberFormatInfo

    'Gets The decimal separator used by Curent Culture
    Private decimalSeparator As String

    'Gets The group separator used by Curent Culture
    Private groupSeparator As String

    'Gets Negative Sign used by Current Culture
    Private negativeSign As String

    'Gets the group size used by Current Culture
    Private groupSize() As Integer

    Sub New()
        ' Separators are read once, from the culture current when the control is built.
        numberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
        decimalSeparator = numberFormatInfo.NumberDecimalSeparator
        groupSeparator = numberFormatInfo.NumberGroupSeparator
        groupSize = numberFormatInfo.NumberGroupSizes
        negativeSign = numberFormatInfo.NegativeSign

        Me.TextAlign = HorizontalAlignment.Right
    End Sub

    Public Property IsRate() As Boolean
        Get
            Return mIsRate
        End Get
        Set(ByVal value As Boolean)
            mIsRate = value
        End Set

    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)

        ' A read-only box swallows every key, including "=" and Ctrl+G.
        If Me.ReadOnly Then
            e.Handled = True
            Exit Sub
        End If

        Dim soKeyArgs As String = e.KeyChar.ToString()
        If Char.IsDigit(e.KeyChar) Then
            UpdateText(e.KeyChar)
            ' Handled is set so the base TextBox does not insert the character a second time after
            ' UpdateText.
            e.Handled = True
        ElseIf soKeyArgs.Equals(decimalSeparator) Then
            If m_allowDecimal Then
                'Sets the decimal placed entered by the user
                UpdateText(e.KeyChar)
            End If
            ' The separator is swallowed even when decimals are not allowed.
            e.Handled = True
        ElseIf soKeyArgs.Equals(groupSeparator) Then
            If m_allowSeparator Then
                ' Sets the group separator entered by the user
                UpdateText(e.KeyChar)
            End If
            e.Handled = True
        ElseIf soKeyArgs.Equals(negativeSign) Then
            UpdateText(e.KeyChar)
            e.Handled = True
        ElseIf e.KeyChar = ControlChars.Back Then
            'Processing Delete and Backn Space Key
            Exit Sub
        ElseIf e.KeyChar = ControlChars.Cr Then
            'processing Carriage Return
            UpdateText(e.KeyChar)
        ElseIf e.KeyChar.ToString = "=" Then
            'processing the equals sign for evaluation of the expression
            Dim EvalForm As New EvalForm
            EvalForm.Expr = Me.Text
            ' The text is replaced only when the dialog closes with OK.
            If EvalForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then Me.Text = EvalForm.Expr
            EvalForm.Dispose()
            e.Handled = True
        ElseIf e.KeyChar.ToString = Chr(7) Then
            'processing ctrl-G
            If Not Me.Parent.Parent Is Nothing AndAlso Me.Parent.Parent.Name = "pbEarnLine" Then
                Dim GroupLifeForm As New GroupLife
                If GroupLifeForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Dim gtl As Double = GroupLifeForm.GtlAmount
                    ' The dialog's amount is annualized, so it is turned into a per-period rate
                    ' and hours are set to 1.00.
                    gtl = gEngine.PayPeriodMgr.DeAnnualize(gtl)
                    DirectCast(Me.Parent.Parent, pbEarnLine).RatePbNumTextBox.Text = Format(gtl, "C")
                    DirectCast(Me.Parent.Parent, pbEarnLine).HoursPbNumTextBox.Text = "1.00"
                End If
                ' A form shown with ShowDialog is not disposed on close, so it is released here.
                GroupLifeForm.Dispose()
            Else
                Console.Beep()
            End If
            e.Handled = True

        Else
            Console.Beep()
            e.Handled = True
            Exit Sub
        End If
    End Sub


    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        MyBase.OnKeyUp(e)

        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            ' The empty string arrives as a Nothing char, which means reformat the current text
            ' without inserting anything.
            UpdateText("")
        End If

    End Sub

    Public Property AllowDecimal() As Boolean
        Get
            Return m_allowDecimal
        End Get
        Set(ByVal Value As Boolean)
            m_allowDecimal = Value
        End Set
    End Property

    Public Property AllowSeparator() As Boolean
        Get
            Return m_allowSeparator
        End Get
        Set(ByVal Value As Boolean)
            m_allowSeparator = Value
        End Set
    End Property

    Public ReadOnly Property DoubleValue() As Double
        Get
            ' This would return the current value of the textbox.
            ' The value can contain a decimal separator
            ' and will return a double value.
            '
            ' The FormatException is caught and handled here because in this case
            ' when value is not assignable to type double the property should
            ' return zero, so that there is no exception thrown outside the
            ' control.

            Dim tempDouble As Double
            Try
                ' NumberStyles.Any also accepts currency symbols, group separators and
                ' parentheses, such as the "C" format written by Ctrl+G.
                tempDouble = Double.Parse(Me.Text, NumberStyles.Any)
            Catch fe As FormatException
                ' Reading the value has a side effect: text that does not parse is cleared.
                Me.Text = ""
                tempDouble = 0.0
            End Try
            Return tempDouble
        End Get

    End Property

    Public Sub UpdateText(ByVal newKey As Char)
        Dim curPos As Integer = 0
        decimalCount = 0 ' Current decima separator
        separatorCount = 0 ' Group separator count

        Debug.Print("Sel Start: " & SelectionStart.ToString)

        Dim InsertPos As Integer = 0
        Dim TempTextBox As String
        If newKey <> Nothing Then
            'Add the new Character At the place where user has done the selection
            If SelectionLength > 0 Then
                TempTextBox = Me.Text
                TempTextBox = TempTextBox.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, newKey.ToString)
            ElseIf SelectionStart < TextLength Then
                TempTextBox = Me.Text.Insert(SelectionStart, newKey.ToString)
            Else
                TempTextBox = Me.Text & newKey.ToString
            End If
        Else
            TempTextBox = Me.Text
        End If

        ' Size limits are checked only for digit keys. A rejected key leaves the text unchanged,
        ' and the caller still marks it handled, so the digit is dropped. Example: a rate of 99.9
        ' is refused, while 99.8 is accepted.
        If Char.IsDigit(newKey) Then
            If mIsRate Then
                If Math.Abs(CDbl(TempTextBox.Replace(negativeSign, ""))) >= 99.9 Then
                    pbGlobal.GiveError(pbGlobal.pbError.pbRateToLarge)
                    Exit Sub
                End If
            Else
                If Math.Abs(CDbl(TempTextBox.Replace(negativeSign, ""))) >= 10000000000.0 Then
                    pbGlobal.GiveError(pbGlobal.pbError.pbAmtToLarge)
                    Exit Sub
                End If
            End If
        End If

        If TempTextBox = negativeSign Then
            'if the user enters negative Sign, and then the 
            'textbox text would be negativesign only, insert it in the 
            'texbox and set the selection start to 1.
            Me.Text = TempTextBox
            Me.SelectionStart = 1

            Exit Sub
        End If

        Dim newString As String = ""
        curPos = 0 'Reset the cureent curosr position
        ' Only the first character of the separator is used. Only the first two pieces are kept,
        ' so a second separator and the digits after it are dropped: "1.2.3" becomes "1.2".
        Dim newCh As Char = decimalSeparator.ToCharArray()(0)


        'Split the string beased on the current separator
        Dim tempStr() As String = TempTextBox.Split(newCh)

        'The Get the charcterArray for the whole number part, and 
        'Reverse The array list
        Dim tempIntArr() As Char = tempStr(0).ToCharArray()
        ' The whole-number part is walked right to left, so group separators can be counted from
        ' the decimal point.
        Dim tempseperatorArr() As Char = CType(tempIntArr.Clone, Char())
        Array.Reverse(tempseperatorArr)

        'Now The string will hold the while number followed by number of 
        'separator for a wholenumber and the decimal separator
        Dim tempSB As New StringBuilder()
        Dim parseNum As Boolean = False
        For idx As Integer = 0 To tempseperatorArr.Length() - 1
            If tempseperatorArr(idx).ToString.Equals(groupSeparator) Then
                'Ignore The existing group separator to identify the  entry. 
                'These Group separator will be inserted wherever required.
                Continue For
            ElseIf tempseperatorArr(idx).ToString.Equals(decimalSeparator) Then
                If m_allowDecimal = False Or decimalCount > 0 Then
                    'The user can not set the decimal separtor
                    'Or The decimal Count was already > 0
                    Continue For
                End If
            End If

            ' A minus sign is kept only as the leftmost character. Elsewhere it is dropped, so
            ' "1-2" becomes "12".
            If tempseperatorArr(idx).ToString().Equals(negativeSign) Then
                'if we found the negative sign, then the number should be negative
                If idx < tempseperatorArr.Length - 1 Then
                    Continue For
                End If
                tempSB.Insert(0, tempseperatorArr(idx).ToString())
                idx += 1
            Else
                If (m_allowSeparator) Then
                    ' With separators allowed and a group size of 3, "1234567" becomes
                    ' "1,234,567".
                    If curPos > 0 AndAlso (curPos Mod groupSize(0)) = 0 Then
                        tempSB.Insert(0, groupSeparator)
                        'One group seperator is inserted so update the count
                        'Update separator count
                        separatorCount += 1
                    End If
                End If
                'enters the numeric text in the current textbox
                If Char.IsDigit(tempseperatorArr(idx)) Then
                    curPos += 1
                    parseNum = True
                End If
                If parseNum Then
                    tempSB.Insert(0, tempseperatorArr(idx).ToString())
                End If

                parseNum = False
            End If
        Next

        newString = tempSB.ToString()
        'Now append all the numbers after the decimal separator
        If m_allowDecimal AndAlso tempStr.Length > 1 Then
            Dim tempCharArrAfterDecimal() As Char = tempStr(1).ToCharArray()
            Dim tempStrAfterDecimal As New StringBuilder()
            For Each decimalnum As Char In tempCharArrAfterDecimal
                If (Char.IsDigit(decimalnum)) Then
                    tempStrAfterDecimal.Append(decimalnum)
                End If
            Next
            newString += decimalSeparator + tempStrAfterDecimal.ToString()
        End If


        ' This is computed while Text still holds the old value, so the caret keeps its distance
        ' from the end. Example: old "1234" with the caret at 4, new "12,345" gives 4 + (6 - 4) =
        ' 6.
        Dim insertPosition As Integer = Me.SelectionStart + (newString.Length - (Me.TextLength - Me.SelectionLength))

        If insertPosition < 0 Then
            If Me.SelectionLength > 0 Then
                insertPosition = newString.Length
            Else
                insertPosition = 0
            End If

        End If


        ' A lone "." becomes "0." with the caret placed after it.
        If newString = "." Then
            Me.Text = "0."
            insertPosition = 2
        Else
            Me.Text = newString
        End If

        Debug.Print("Insert = " & insertPosition.ToString)
        'Set the Selection start to specify the insertion position
        Me.SelectionStart = insertPosition

    End Sub


    Private Sub pbNumTextBox_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        If Not Me.ReadOnly Then
            gCurrentpbNumControl = Me
            ' On entry the value is shown with two to five decimals and no grouping: 1234.5
            ' becomes "1234.50". Unparsable text becomes "0.00".
            Me.Text = Format(Me.DoubleValue, "0.00###")
            Me.SelectAll()
        End If
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        If Not Me.ReadOnly Then 'this handles double clicks 
            ' The whole text is selected only when the caret lands at position 0.
            If Me.SelectionStart = 0 Then Me.SelectAll()
        End If
    End Sub

    Private Sub pbNumTextBox_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        If Not Me.ReadOnly Then Me.SelectAll()
    End Sub

    Private Sub pbNumTextBox_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        gCurrentpbNumControl = Nothing
    End Sub

End Class
