Option Compare Text

Imports System.Text.RegularExpressions

''' <summary>
''' Eval returns its result as a string. An empty string means the expression could not be reduced
''' to a number, and "0" means the input was empty.
''' </summary>
Friend Class pbEval
    '-------------------------------------------------------------------------
    ' Evaluates an expression
    '
    ' Requires three regex expressions to implement the follwing grammar
    '   Numbers are double format
    '       exponents and comma seperators are not allowed
    '       multiples are handled only by * and / math signs
    '
    '#3  AddSubExpr: = [NUM] OPSIGN [NUM]
    '                 NOTE: + or - sign must be present
    '#2  MultDivExpr := NUM *or/ NUM
    '#1  ParExpr := ( MultDivExpr )
    ' Loop #1 until no parenthesis exists
    ' Loop #2 until no more * or / signs exist
    ' Loop #3 until sign are explicit

    Private Const Num As String = "(\-?(?=\.?\d)\d*\.?\d*)" ' an optional sign plus a number with at least one digit

    ''' <summary>
    ''' Num's optional leading "-" lets a negative right operand be taken whole, so "5 - -2" pairs
    ''' 5 with -2.
    ''' </summary>
    Private reAddSub As Regex = New Regex(Num & "\s*([-+])" &
                                          "\s*" & Num)
    Private reMulDiv As Regex = New Regex(Num & "\s*([*/])" &
                                          "\s*" & Num)

    ''' <summary>
    ''' This drops a "+" that follows any operator, so "4*+2" becomes "4*2" and "3++1" becomes
    ''' "3+1".
    ''' </summary>
    Private reSign1 As Regex = New Regex("([-+/*^])\s*\+")
    ''' <summary>
    ''' A double minus becomes a plus, so "5--2" becomes "5+2".
    ''' </summary>
    Private reSign2 As Regex = New Regex("\-\s*\-")
    ''' <summary>
    ''' The lookbehind keeps parentheses that directly follow a letter or digit from being
    ''' unwrapped.
    ''' </summary>
    Private rePar As Regex = New Regex("(?<![A-Za-z0-9])" &
                                       "\(\s*([-+]?\d*.?\d*)\s*\)")
    ''' <summary>
    ''' The outer loop stops once the whole text is a single signed number.
    ''' </summary>
    Private reNum As Regex = New Regex("^\s*[-+]?\d+\.?\d*" &
                                       "\s*$")

    ''' <summary>
    ''' The \b boundaries stop a match inside a longer word. \d{1,2} admits 0 and 21-99, which the
    ''' handlers then reject by range check.
    ''' </summary>
    Private reGross As Regex = New Regex("\b[gG]\d{1,2}\b")
    Private reHours As Regex = New Regex("\b[hH]\d{1,2}\b")
    Private reRates As Regex = New Regex("\b[rR]\d{1,2}\b")
    Private reDeductions As Regex = New Regex("\b[dD]\d{1,2}\b")
    Private rePreTax As Regex = New Regex("\b[pP]\d{1,2}\b")
    ''' <summary>
    ''' Only one digit is matched, so SL0 and SL5-SL9 reach DoStateOther and throw there.
    ''' </summary>
    Private reStateOther As Regex = New Regex("\bSL\d{1}\b", RegexOptions.IgnoreCase)

    ''' <summary>
    ''' Every name added here needs a matching Case in DoPbAmts, or it evaluates to 0.00.
    ''' </summary>
    Private PbAmts As String = "(TG|NP|YTD|FWH|SS|MC|SWH|PREMED|PRERET|TPRE|SPG)"
    Private rePbAmts As New Regex("\b" & PbAmts & "\b", RegexOptions.IgnoreCase)

    Private SaveExpr As String

    Public Function Eval(ByVal Expr As String) As String
        ' What I do here is to extract parenthesis until I run out
        ' Then I do the multiplication and division until I run out
        ' Then I do the addition and subtraction until i run out

        ' Before that of course we need to handle the special cases
        ' of portions of the expression that should not go through the math engine

        If String.IsNullOrEmpty(Expr) Then Return "0"

        ' Pay-line references become numbers before any arithmetic, because the math regexes only
        ' know digits, signs and operators. A line number out of range throws ArgumentException,
        ' which is not caught here and leaves Eval.
        Expr = reGross.Replace(Expr, AddressOf DoGross)
        Expr = reHours.Replace(Expr, AddressOf DoHours)
        Expr = reRates.Replace(Expr, AddressOf DoRates)
        Expr = reDeductions.Replace(Expr, AddressOf DoDeductiuons)
        Expr = rePreTax.Replace(Expr, AddressOf DoPreTax)
        Expr = reStateOther.Replace(Expr, AddressOf DoStateOther)
        Expr = rePbAmts.Replace(Expr, AddressOf DoPbAmts)


        While Not reNum.IsMatch(Expr)
            ' This pass is compared with SaveExpr below. A pass that changes nothing means no rule
            ' applies any more.
            SaveExpr = Expr

            While reMulDiv.IsMatch(Expr)
                ' Only the leftmost match is replaced each time, so the order is left to right:
                ' "8/4/2" becomes "2/2", then "1".
                Expr = reMulDiv.Replace(Expr, AddressOf DoMultDiv, 1)
            End While

            ' If only * and / were present, the answer is already complete. Example: "1+2*3" has
            ' become "1+6" at this point.
            If reNum.IsMatch(Expr) Then Return Expr

            Expr = reSign1.Replace(Expr, "$1")
            Expr = reSign2.Replace(Expr, "+")

            While reAddSub.IsMatch(Expr)
                ' Replacing one match per pass keeps subtraction left to right: "10-3-2" becomes
                ' "7-2", then "5".
                Expr = reAddSub.Replace(Expr, AddressOf DoAddSub, 1)
            End While

            Expr = rePar.Replace(Expr, "$1")
            ' Nothing changed in this pass. One last direct conversion is tried before giving up.
            If Expr = SaveExpr Then
                Try
                    Dim Result As Double = CDbl(Expr)
                    Return Result.ToString
                Catch ex As Exception
                    MsgBox("Could not convert expression past: " & Expr)
                    Return ""
                End Try
            End If

        End While

        Return Expr
    End Function

    Private Function FixLeading(ByVal m As Match) As String
        Dim lead As String = m.Groups(1).Value
        Dim save As String = m.Groups(2).Value
        Return lead & "0" & save
    End Function

    Private Function DoAddSub(ByVal m As Match) As String

        If String.IsNullOrEmpty(m.Groups(1).Value) Then
            Return ""
        End If
        If String.IsNullOrEmpty(m.Groups(3).Value) Then
            Return ""
        End If

        ' Operands are parsed and results formatted with the current culture. The patterns only
        ' accept "." as the decimal point.
        Dim x As Double = CDbl(m.Groups(1).Value)
        Dim y As Double = CDbl(m.Groups(3).Value)
        Dim z As String = m.Groups(2).Value
        Dim w As Double
        If z = "+" Then
            w = x + y
            Return w.ToString
        ElseIf z = "-" Then
            w = x - y
            Return w.ToString
        Else
            Return m.Value
        End If
    End Function

    Private Function DoMultDiv(ByVal m As Match) As String

        If String.IsNullOrEmpty(m.Groups(1).Value) Then
            Return ""
        End If
        If String.IsNullOrEmpty(m.Groups(3).Value) Then
            Return ""
        End If

        Dim x As Double = CDbl(m.Groups(1).Value)
        Dim y As Double = CDbl(m.Groups(3).Value)
        Dim z As String = m.Groups(2).Value
        Dim w As Double
        If z = "*" Then
            w = x * y
            Return w.ToString
        ElseIf z = "/" Then
            ' Dividing by zero gives infinity or NaN rather than an exception.
            w = x / y
            Return w.ToString
        Else
            Return m.Value
        End If
    End Function

    Private Function DoGross(ByVal m As Match) As String
        ' Mid drops the one-letter prefix, so "G12" yields 12, which maps to index 11.
        Dim stringAmount As String = Mid(m.Value, 2)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 20) Then
            Throw New ArgumentException("Line number must be between 1 and 20:" + m.Value)
        End If
        cur -= 1 ' Zero based
        stringAmount = pbGlobal.gEarnLines(cur).GrossTextBox.Text
        ' An empty gross box counts as 0 so the formula still parses.
        If stringAmount = "" Then
            Return "0"
        End If
        ' The gross box shows currency ("$1,000.00"), which the math patterns cannot read.
        Return CDbl(stringAmount).ToString
    End Function

    Private Function DoHours(ByVal m As Match) As String
        Dim stringAmount As String = Mid(m.Value, 2)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 20) Then
            Throw New ArgumentException("Line number must be between 1 and 20:" + m.Value)
        End If
        cur -= 1 ' Zero based
        Return gEarnLines(cur).HoursPbNumTextBox.DoubleValue.ToString
    End Function

    Private Function DoRates(ByVal m As Match) As String
        Dim stringAmount As String = Mid(m.Value, 2)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 20) Then
            Throw New ArgumentException("Line number must be between 1 and 20:" + m.Value)
        End If
        cur -= 1 ' Zero based
        Return gEarnLines(cur).RatePbNumTextBox.DoubleValue.ToString
    End Function

    ''' <summary>
    ''' Returns the amount from the specified deduction line
    ''' </summary>
    ''' <param name="m"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DoDeductiuons(ByVal m As Match) As String
        Dim stringAmount As String = Mid(m.Value, 2)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 20) Then
            Throw New ArgumentException("Line number must be between 1 and 20:" + m.Value)
        End If
        cur -= 1 ' Zero based
        Return gDedLines(cur).AmtPbNumTextBox.DoubleValue.ToString
    End Function

    Private Function DoPreTax(ByVal m As Match) As String
        Dim stringAmount As String = Mid(m.Value, 2)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 6) Then
            Throw New ArgumentException("Line number must be between 1 and 6:" + m.Value)
        End If
        cur -= 1 ' Zero based
        ' A plan number within 1-6 but beyond the configured plans evaluates to zero instead of
        ' indexing past the list.
        If cur > gEngine.PreTaxPlans.Count() - 1 Then
            Return "0.00"
        End If

        Dim Amt As Double = gEngine.PreTaxPlans(cur).Amount
        Return Amt.ToString
    End Function

    Private Function DoStateOther(ByVal m As Match) As String
        ' Position 3 skips the two-letter "SL" prefix.
        Dim stringAmount As String = Mid(m.Value, 3)
        Dim cur As Integer = CInt(stringAmount)
        If (cur < 1 Or cur > 4) Then
            Throw New ArgumentException("Line number must be between 1 and 4:" + m.Value)
        End If
        cur -= 1 ' Zero based
        If cur > gEngine.StLocalTaxes.Count() - 1 Then
            Return "0"
        End If

        Dim Amt As Double = gEngine.StLocalTaxes(cur).Tax
        Return Amt.ToString
    End Function


    Private Function DoPbAmts(ByVal m As Match) As String
        ' The regex ignores case, so the name is uppercased to match the Case labels.
        Dim Name As String = m.Value.ToUpper
        Select Case Name
            Case "TG"
                Dim val As Double = gEngine.Earnings.TotalEarnings
                Return val.ToString
            Case "NP"
                Dim val As Double = gEngine.NetPay
                Return val.ToString
            Case "YTD"
                Dim val As Double = gEngine.FedWHTaxableEarn
                Return val.ToString
            Case "FWH"
                Dim val As Double = gEngine.FedWH
                Return val.ToString
            Case "SS"
                Dim val As Double = gEngine.FedSSTax
                Return val.ToString
            Case "MC"
                Dim val As Double = gEngine.FedMediCareTax
                Return val.ToString
            Case "PREMED"
                Dim val As Double = gEngine.PreTaxMedicalTotal
                Return val.ToString
            Case "PRERET"
                Dim val As Double = gEngine.PreTaxRetirementTotal
                Return val.ToString
            Case "TPRE"
                Dim Medical As Double = 0.0
                Dim val As Double = gEngine.PreTaxMedicalTotal + gEngine.PreTaxRetirementTotal
                Return val.ToString
            Case "SPG" 'State Piblic Generilization (Only State without a flat rate tax)
                Dim PubGen As Double = 0.00
                Dim idx As Integer
                ' Amounts are summed only for earn lines above the focused one. The loop stops at
                ' the line that has focus, and lines without an EarnLine are skipped.
                For idx = 0 To pbGlobal.gEarnLines.Count - 1
                    Dim el = pbGlobal.gEarnLines(idx)
                    If el.HasFocus Then Exit For
                    If el.EarnLine IsNot Nothing Then
                        PubGen += el.EarnLine.Amount
                    End If
                    el = Nothing
                Next
                Return PubGen.ToString
            Case Else
                Return "0.00"
        End Select

    End Function

End Class
