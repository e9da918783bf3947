' Prints a one-page earnings statement from the computed pay summary. It draws a header with payee
' and payer details, then sections for earnings, pre-tax contributions, federal and state taxes,
' imputed amounts and other deductions, then net pay and an optional rich-text memo. The PrintPage
' handler sets the shared drawing fields (g, lm, w, x, y, lineH) before calling DoHeader, which
' draws from and moves the same y and x, so that order must hold. A running Deductions value
' starts at gross earnings and has each later section's total subtracted, ending as net pay. The
' amount that closes a section is marked with an asterisk.
Option Compare Text

Imports Altevia.TaxEngine
Imports Altevia.TaxEngine.pbInterfaces
Imports altevia.PayBreezeII.pbGlobal

Partial Public Class PayBreeze
    Inherits BaseWin

#Region "Print Summary Statement"
    ''' <summary>
    ''' Draws everything in one call and never sets e.HasMorePages, so the statement is always one
    ''' page and rows are placed only by advancing y one lineH at a time.
    ''' </summary>
    Private Sub SummaryPrintDoc_PrintPage(ByVal sender As System.Object, _
           ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles SummaryEarnStatementPrintDocument.PrintPage

        ' These class-level fields are read by DoHeader, so they must be set before it runs;
        ' DoHeader returns with y at the row of its last left-column line (the YTD row), which the
        ' step below moves past.
        g = e.Graphics
        lm = e.MarginBounds.Left
        w = e.MarginBounds.Width
        x = lm
        y = e.MarginBounds.Top
        lineH = f.GetHeight(g)
        DoHeader()

        ' Far alignment right-justifies each amount inside its rectangle, and
        ' MeasureTrailingSpaces makes the trailing space count like the asterisk, so marked and
        ' unmarked amounts end their digits at the same x.
        Dim fmt As New StringFormat(StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoClip) With {.Alignment = StringAlignment.Far}
        ' The amount column is as wide as a ten-digit parenthesized currency value plus its marker
        ' and is anchored to the right margin.
        Dim AmtWd As Single = g.MeasureString("($9,999,999,999.99)*", f).Width
        Dim AmtX As Single = e.MarginBounds.Right - AmtWd
        Dim ColHead As String = "[- - - Earnings Description - - -]"
        Dim ColHeadWd As Single = g.MeasureString(ColHead, fBold).Width
        Dim RateColHead As String = "[ - - Rate - - ]"
        Dim RateWd As Single = g.MeasureString(RateColHead, fBold).Width
        Dim MidColHead As String = "[-Hours / Units-]"
        Dim MidWd As Single = g.MeasureString(MidColHead, fBold).Width
        ' Rate and hours columns follow the description header, each one space apart; MaxX, the
        ' right edge of the hours column, is where every section label is right-aligned so labels
        ' end just left of the amounts.
        Dim RateColX As Single = lm + ColHeadWd + g.MeasureString(" ", fBold).Width
        Dim MidColX As Single = RateColX + RateWd + g.MeasureString(" ", fBold).Width
        Dim MaxX As Single = MidColX + MidWd

        ' Total is reused as each section's subtotal; Deductions becomes gross earnings and ends
        ' as net pay.
        Dim Total As Double = 0
        Dim Deductions As Double = 0
        Dim EarnCount As Integer = 0
        Dim PreTaxCount As Integer = 0
        Dim ImputedCount As Integer = 0

        y += lineH
        g.DrawString(ColHead, fBold, Brushes.Black, lm, y)
        g.DrawString(RateColHead, fBold, Brushes.Black, RateColX, y)
        g.DrawString(MidColHead, fBold, Brushes.Black, MidColX, y)

        y += lineH
        ' No earnings prints a $0.00* line; one earning prints a single row whose currency amount
        ' carries the asterisk; more print plain N2 rows, each advancing y, then a bold currency
        ' total; all three leave the final row's y to the shared advance below.
        Select Case gSummary.EarnList.Count
            Case 0
                line = "Earnings:"
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)
                line = "$0.00*"
                Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                g.DrawString(line, f, Brushes.Black, rect, fmt)
            Case 1
                Dim earn As Summary.EarnAmts = gSummary.EarnList(0)

                If earn.Imputed Then ImputedCount += 1

                g.DrawString(earn.Desc, f, Brushes.Black, lm, y)
                Dim rect As New RectangleF(RateColX, y, RateWd, lineH)
                ' "#,0.00##" shows two to four decimals, e.g. 12.5 prints 12.50 and 12.34567
                ' prints 12.3457.
                line = Format(earn.Rate, "#,0.00##")
                g.DrawString(line, f, Brushes.Black, rect, fmt)
                rect = New RectangleF(MidColX, y, MidWd, lineH)
                line = Format(earn.Hrs, "#,0.00##")
                g.DrawString(line, f, Brushes.Black, rect, fmt)
                rect = New RectangleF(AmtX, y, AmtWd, lineH)
                Total = earn.Amt
                line = String.Format("{0:C}*", earn.Amt)
                g.DrawString(line, f, Brushes.Black, rect, fmt)

            Case Else
                For Each earn As Summary.EarnAmts In gSummary.EarnList

                    If earn.Imputed Then ImputedCount += 1

                    EarnCount += 1
                    Total += earn.Amt
                    g.DrawString(earn.Desc, f, Brushes.Black, lm, y)
                    Dim rect As New RectangleF(RateColX, y, RateWd, lineH)
                    line = Format(earn.Rate, "#,0.00##")
                    g.DrawString(line, f, Brushes.Black, rect, fmt)
                    rect = New RectangleF(MidColX, y, MidWd, lineH)
                    line = Format(earn.Hrs, "#,0.00##")
                    g.DrawString(line, f, Brushes.Black, rect, fmt)
                    rect = New RectangleF(AmtX, y, AmtWd, lineH)
                    line = String.Format("{0:N2} ", earn.Amt)
                    g.DrawString(line, f, Brushes.Black, rect, fmt)

                    y += lineH
                Next
                line = "Total Earnings:"
                g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
                Dim rectTotal As New RectangleF(AmtX, y, AmtWd, lineH)
                line = String.Format("{0:C}*", Total)
                g.DrawString(line, f, Brushes.Black, rectTotal, fmt)
        End Select
        y += lineH
        ' Gross earnings, imputed ones included, seed Deductions; Total and EarnCount are reset
        ' because the pre-tax section reuses them, with EarnCount now counting pre-tax rows.
        Deductions += Total
        Total = 0
        EarnCount = 0

        'print Pre-Tax Deductions
        If gSummary.PreTaxList.Count > 0 Then
            line = "-PreTax Contributions-"
            x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
            g.DrawString(line, fBold, Brushes.Black, x, y)
            y += lineH
        End If
        ' Two passes over the same list print every type other than DP_HSA and DP_CaftPlan first
        ' and those two last, while both add to the same subtotal.
        For Each ded As Summary.PreTaxAmts In gSummary.PreTaxList
            If ded.Type <> pbPreTaxType.DP_HSA And ded.Type <> pbPreTaxType.DP_CaftPlan Then
                EarnCount += 1
                Total += ded.Amt
                line = ded.Desc + "(" + ded.Type.ToString + ")"
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)

                Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                line = Format(ded.Amt, "#,0.00")
                ' The asterisk goes on a row only when the list has exactly one entry; otherwise a
                ' trailing space keeps alignment and the total row carries the asterisk.
                If gSummary.PreTaxList.Count = 1 Then
                    line &= "*"
                Else : line &= " "
                End If
                g.DrawString(line, f, Brushes.Black, rect, fmt)

                y += lineH
            End If
        Next
        For Each ded As Summary.PreTaxAmts In gSummary.PreTaxList
            If ded.Type = pbPreTaxType.DP_HSA Or ded.Type = pbPreTaxType.DP_CaftPlan Then
                EarnCount += 1
                Total += ded.Amt
                line = ded.Desc + "(" + ded.Type.ToString + ")"
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)

                Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                line = Format(ded.Amt, "#,0.00")
                If gSummary.PreTaxList.Count = 1 Then
                    line &= "*"
                Else : line &= " "
                End If
                g.DrawString(line, f, Brushes.Black, rect, fmt)

                y += lineH
            End If
        Next
        ' The subtotal row appears only for two or more pre-tax rows, matching the single-entry
        ' asterisk rule above.
        If EarnCount > 1 Then
            line = "Total Pre-Tax Deductions:"
            g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)

            Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
            line = String.Format("{0:C}*", Total)
            g.DrawString(line, f, Brushes.Black, rect, fmt)

            y += lineH
        End If

        Deductions -= Total

        line = "-Federal Taxes-"
        x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
        g.DrawString(line, fBold, Brushes.Black, x, y)
        y += lineH
        Dim yStart As Single = y

        ' Assumes FedFlowLayoutPanel's first control is a pbPickListSelector with a selected
        ' status item; its Desc text chooses what the second federal line shows.
        Dim cbo As pbPickListSelector = FedFlowLayoutPanel.Controls(0)
        Dim Status As String = DirectCast(cbo.StatusComboBox.SelectedItem, pbInterfaces.ICodeDescPair).Desc
        line = "Status: " & Status
        g.DrawString(line, f, Brushes.Black, lm, y)
        line = "Withholding"
        If gEngine.FedAddedWH <> 0 Then line &= String.Format("(Added = {0:C})", gEngine.FedAddedWH)
        g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)
        Dim rec As New RectangleF(AmtX, y, AmtWd, lineH)
        ' FedTaxes(0) is taken as withholding and seeds the federal Total, so FedTaxes must not be
        ' empty.
        line = Format(gSummary.FedTaxes(0).Amt, "#,0.00 ")
        g.DrawString(line, f, Brushes.Black, rec, fmt)
        y += lineH
        Total = gSummary.FedTaxes(0).Amt

        ' A status containing "%" shows the flat rate in Percent format (0.22 prints 22.00%),
        ' "Exempt" shows nothing, any other status shows allowances; y is not advanced, so this
        ' shares a row with the first tax printed by the loop.
        If Status.Contains("%") Then
            line = "Rate = " & Format(gEngine.FedFlatRate, "Percent")
        ElseIf Status.Contains("Exempt") Then
            line = ""
        Else
            line = "Allowances: " & gEngine.FedAllowances.ToString
        End If
        g.DrawString(line, f, Brushes.Black, lm, y)
        ' Wage entries are skipped, CR_ entries are skipped when zero and otherwise subtracted,
        ' and all other types are added; e.g. a Total of 100 with a CR_ of 20 becomes 80.
        For Each tax As Summary.Amts In gSummary.FedTaxes
            If tax.Type = pbInterfaces.pbTaxType.Wage Then
                Continue For
            ElseIf tax.Type = pbInterfaces.pbTaxType.CR_ Then
                If tax.Amt = 0 Then Continue For
                Total -= tax.Amt
            Else : Total += tax.Amt
            End If
            line = tax.Desc
            ' The F format shows the rate with the culture's default decimals, e.g. 6.2 gives
            ' "(Rate=6.20%)" where that default is two.
            If tax.Rate <> 0 Then line &= String.Format("(Rate={0:F}%)", tax.Rate)
            g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)
            Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
            line = Format(tax.Amt, "#,0.00 ")
            g.DrawString(line, f, Brushes.Black, rect, fmt)
            y += lineH
        Next

        ' ttl keeps the federal total because Total goes on accumulating state amounts, and the
        ' state subtotal is later found as Total - ttl.
        Dim ttl As Double = Total
        line = "Total Federal Taxes:"
        g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
        Dim rect2 As New RectangleF(AmtX, y, AmtWd, lineH)
        line = String.Format("{0:C}*", Total)
        g.DrawString(line, f, Brushes.Black, rect2, fmt)
        y += lineH
        Dim TObjInfo As pbInterfaces.ITaxObjInfo
        ' A TaxObjId of zero skips the whole state section.
        If gEngine.StateTaxObj.TaxObjId = 0 Then
            'NEVER PRINT State ZONE
        Else
            TObjInfo = DirectCast(StateComboBox.SelectedItem, pbInterfaces.ITaxObjInfo)
            ' With no state tax entries the heading itself states that there are no employee
            ' taxes, and no rows follow.
            If gSummary.StateTaxes.Count = 0 Then
                line = TObjInfo.Name & "-" & "*No Employee Taxes"
            Else
                line = "-" & TObjInfo.Name & " Taxes-"
            End If

            x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
            g.DrawString(line, fBold, Brushes.Black, x, y)

            y += lineH
            yStart = y

            ' Without withholding the status and withholding rows are skipped and only the loop's
            ' entries print.
            If Not gEngine.StateTaxObj.HasWHTax Then
            Else
                cbo = DirectCast(StateFlowLayoutPanel.Controls(0), pbPickListSelector)
                Status = DirectCast(cbo.StatusComboBox.SelectedItem, pbInterfaces.ICodeDescPair).Desc
                line = "Status: " & Status
                g.DrawString(line, f, Brushes.Black, lm, y)
                line = "Withholding"
                If gEngine.StAddedWH <> 0 Then line &= String.Format("(Added = {0:C})", gEngine.StAddedWH)
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)
                Dim rec2 As New RectangleF(AmtX, y, AmtWd, lineH)
                ' StateTaxes(0) is the state withholding row, and its amount is added to the
                ' running Total of all taxes.
                line = Format(gSummary.StateTaxes(0).Amt, "#,0.00")
                If gSummary.StateTaxes.Count = 1 Then
                    line &= "*"
                Else : line &= " "
                End If
                g.DrawString(line, f, Brushes.Black, rec2, fmt)
                y += lineH

                Total += gSummary.StateTaxes(0).Amt

                If Status.Contains("%") Then
                    line = "Rate = " & Format(gEngine.StFlatRate, "Percent")
                ElseIf Status.Contains("Exempt") Then
                    line = ""
                Else
                    ' The number of allowance fields chooses the text: none gives a blank line,
                    ' one gives its name and value, and two or more show the first two joined by "
                    ' / ".
                    Select Case gEngine.StAllowFieldCount()
                        Case 0
                            line = ""
                        Case 1
                            line = gEngine.StAllow1Name & ": " & gEngine.StAllow1.ToString
                        Case Else
                            line = gEngine.StAllow1Name & ": " & gEngine.StAllow1 & " / " & gEngine.StAllow2Name & ": " & gEngine.StAllow2.ToString
                    End Select
                End If
                g.DrawString(line, f, Brushes.Black, lm, y)
            End If

            ' The same Wage, CR_ and addition rules as the federal loop apply, and the asterisk
            ' follows the single-entry rule.
            For Each tax As Summary.Amts In gSummary.StateTaxes
                If tax.Type = pbInterfaces.pbTaxType.Wage Then
                    Continue For
                ElseIf tax.Type = pbInterfaces.pbTaxType.CR_ Then
                    If tax.Amt = 0 Then Continue For
                    Total -= tax.Amt
                Else : Total += tax.Amt
                End If

                line = tax.Desc
                If tax.Rate <> 0 Then line &= String.Format("(Rate={0:F}%)", tax.Rate)
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)

                Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                line = Format(tax.Amt, "#,0.00")
                If gSummary.StateTaxes.Count = 1 Then
                    line &= "*"
                Else : line &= " "
                End If
                g.DrawString(line, f, Brushes.Black, rect, fmt)
                y += lineH

            Next
        End If

        ' This check sits outside the state block; with federal 150 and a running Total of 190 the
        ' state subtotal prints as $40.00*.
        If gSummary.StateTaxes.Count > 1 Then
            line = "Total State Taxes:"
            g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
            Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
            line = String.Format("{0:C}*", Total - ttl)
            g.DrawString(line, f, Brushes.Black, rect, fmt)

            y += lineH
        End If

        ' Total now holds federal plus state taxes, and it is subtracted from the running net
        ' once.
        line = "Total Taxes:"
        g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)

        Dim rect3 As New RectangleF(AmtX, y, AmtWd, lineH)
        line = String.Format("{0:C}*", Total)
        g.DrawString(line, f, Brushes.Black, rect3, fmt)
        y += lineH
        Deductions -= Total

        ' Imputed earnings were counted while earnings printed and are part of gross, so they are
        ' listed again here and their total is subtracted from net pay.
        If ImputedCount > 0 Then
            Total = 0
            line = "-Imputed Amounts-"
            x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
            g.DrawString(line, fBold, Brushes.Black, x, y)
            y += lineH
            For Each earn As Summary.EarnAmts In gSummary.EarnList
                If earn.Imputed Then
                    Total += earn.Amt
                    line = earn.Desc
                    g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)

                    Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                    line = Format(earn.Amt, "#,0.00")
                    If ImputedCount = 1 Then
                        line &= "*"
                    Else : line &= " "
                    End If
                    g.DrawString(line, f, Brushes.Black, rect, fmt)

                    y += lineH
                End If
            Next
            If ImputedCount > 1 Then
                line = "Total Imputed Earnings:"
                g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
                Dim rect0 As New RectangleF(AmtX, y, AmtWd, lineH)
                line = String.Format("{0:C}*", Total)
                g.DrawString(line, f, Brushes.Black, rect0, fmt)

                y += lineH
            End If

            Deductions -= Total
        End If
        ' Other deductions follow the same pattern: rows, a subtotal only when there are two or
        ' more, and the section total subtracted from the running net.
        If gSummary.DedList.Count > 0 Then
            Total = 0
            line = "-Other Deductions-"
            x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
            g.DrawString(line, fBold, Brushes.Black, x, y)
            y += lineH
            For Each ded As Summary.Amts In gSummary.DedList
                Total += ded.Amt
                line = ded.Desc
                g.DrawString(line, f, Brushes.Black, MaxX - g.MeasureString(line, f).Width, y)

                Dim rect As New RectangleF(AmtX, y, AmtWd, lineH)
                line = Format(ded.Amt, "#,0.00")
                If gSummary.DedList.Count = 1 Then
                    line &= "*"
                Else : line &= " "
                End If
                g.DrawString(line, f, Brushes.Black, rect, fmt)

                y += lineH

            Next
            If gSummary.DedList.Count > 1 Then
                line = "Total Other Deductions:"
                g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
                Dim rect0 As New RectangleF(AmtX, y, AmtWd, lineH)
                line = String.Format("{0:C}*", Total)
                g.DrawString(line, f, Brushes.Black, rect0, fmt)

                y += lineH
            End If
            Deductions -= Total
        End If

        'print total line
        line = "Net Pay:"
        ' Deductions is now gross minus pre-tax, taxes, imputed and other deductions; e.g. 1000
        ' gross, 50 pre-tax and 190 taxes with nothing else prints $760.00*.
        g.DrawString(line, fBold, Brushes.Black, MaxX - g.MeasureString(line, fBold).Width, y)
        Dim rect1 As New RectangleF(AmtX, y, AmtWd, lineH)
        line = String.Format("{0:C}*", Deductions)
        g.DrawString(line, f, Brushes.Black, rect1, fmt)
        y += lineH
        x = lm


        'print memo
        If gPayee.Memo <> "" Then
            ' The memo holds RTF, so it is loaded into a throwaway RichTextBox and all its text is
            ' printed starting at the current y; Using disposes the box afterwards.
            Using rt As New RichTextBox
                rt.SelectedRtf = gPayee.Memo
                RTFSupport.RichTextBoxPrint(rt, 0, rt.TextLength, e, y)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Draws a top row with the check number at left, a centered title and the print date at right,
    ''' then a payee column at the left margin and a payer column from mid-page, both starting at
    ''' the same ySave.
    ''' </summary>
    Private Sub DoHeader()
        line = "Check Number: "
        ' The check number, with its prefix and suffix, is appended only when nonzero; otherwise
        ' the label prints alone.
        If gPayee.CkNum <> 0 Then
            line &= gPayee.CkPrefix & gPayee.CkNum.ToString & gPayee.CkSuffix
        End If
        g.DrawString(line, f, Brushes.Black, x, y)
        line = "Earnings Statement"
        x = (w - g.MeasureString(line, fBold).Width) / 2 + lm
        g.DrawString(line, fBold, Brushes.Black, x, y)
        ' The date is today's date in the current culture's long format.
        line = Now.Date.ToLongDateString
        x = w - g.MeasureString(line, f).Width + lm
        g.DrawString(line, f, Brushes.Black, x, y)
        ' Leaves a gap of half a line between the top row and the address columns.
        y += lineH * 1.5
        Dim ySave As Single = y

        x = lm
        ' Each payee row advances y even when its field is blank, so the left column always has
        ' the same layout, with YTD on the sixth row.
        If gPayee.Name <> "" Then
            line = gPayee.Name
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        If gPayee.Addr <> "" Then
            line = gPayee.Addr
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        If gPayee.City <> "" Then
            line = gPayee.City + ", " + gPayee.State + " " + gPayee.Zip
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        If gPayee.SSN <> "" Then
            ' Only the last four characters of the SSN print; Right returns the whole string when
            ' it is shorter than four.
            line = "***-**-" + Microsoft.VisualBasic.Right(gPayee.SSN, 4)
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        If gPayee.Id <> "" Then
            line = gPayee.Id
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        ' YTD prints only when its value is nonzero, using the box's displayed text rather than
        ' reformatting the number.
        If Me.YTDTextBox.DoubleValue <> 0 Then
            line = "YTD Earnings: " + YTDTextBox.Text
            g.DrawString(line, f, Brushes.Black, x, y)
        End If

        ' y2 keeps the left column's last row so the header can return there after drawing the
        ' right column.
        Dim y2 As Single = y

        y = ySave

        x = lm + w / 2
        If gPayer.Name <> "" Then
            line = gPayer.Name
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        If gPayer.Addr1 <> "" Then
            line = gPayer.Addr1
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        ' Unlike the other payer rows, Addr2 advances y only when present, so a missing second
        ' address line leaves no gap.
        If gPayer.Addr2 <> "" Then
            line = gPayer.Addr2
            g.DrawString(line, f, Brushes.Black, x, y)
            y += lineH
        End If

        If gPayer.City <> "" Then
            line = gPayer.City + ", " + gPayer.State + " " + gPayer.Zip
            g.DrawString(line, f, Brushes.Black, x, y)
        End If
        y += lineH

        line = "Pay Period: " & gEngine.PayPeriodMgr.ToString
        g.DrawString(line, f, Brushes.Black, x, y)
        y += lineH

        ' Rmks prints on its row even when empty.
        line = gPayee.Rmks
        g.DrawString(line, f, Brushes.Black, x, y)
        y += lineH

        ' The right column's last row falls at most five lines below ySave, the same as the YTD
        ' row, so returning the left column's position leaves no overlap once the caller adds its
        ' line.
        y = y2
    End Sub

#End Region

End Class
