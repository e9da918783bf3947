Option Compare Text

Imports System.Windows.Forms
Imports System.Environment
Imports System.Drawing.Color
Imports System.Math
Imports altevia
Imports Altevia.TaxEngine.pbInterfaces

Partial Public Class PayBreeze
  Inherits BaseWin

#Region " Windows Form Designer generated code "

#End Region

#Region "Chk Print Support "

  Private Sub PrintDoc_PrintPage(ByVal sender As Object, _
  ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
  Handles EarnStatementPrintDocument.PrintPage
    ''' Here you print one page of your document

    ' Setup form level variables
    g = e.Graphics
    lm = e.MarginBounds.Left ' left margin of print area
    w = e.MarginBounds.Width ' width of the print area
    x = lm ' current X point
    y = e.MarginBounds.Top ' current Y point
    ' Every row advances y by the height of f, bold rows included, so f must be set before
    ' printing.
    lineH = f.GetHeight(g)

    ' Print the logo draw etc..
    DoHeader()
    ' Print the body

    ' variables
    Dim cnt As Integer
    Dim r As RectangleF

    ' Far alignment right-aligns each amount in its rectangle. MeasureTrailingSpaces keeps the
    ' trailing space that plain amounts get, so their digits line up with amounts ending in "*".
    Dim sf As New StringFormat(StringFormatFlags.MeasureTrailingSpaces Or
                               StringFormatFlags.NoClip)
    sf.Alignment = StringAlignment.Far


    'Leave enough room for the whole number
    Dim maxAmtCW As Single = CSng(e.Graphics.MeasureString("($9,999,999,999.99)*", f).Width) 'the cw of cents needs the star o so leave room for it
    ' Left edge of the amount column, which runs from here to MarginBounds.Right.
    Dim am As Single = e.MarginBounds.Right - maxAmtCW  'amt x marign

    'Earning Detail
    'Temp variables
    Dim em = "[- - - Earnings Description - - -]"
    Dim ecw = e.Graphics.MeasureString(em, fBold).Width
    Dim rt = "[ - - Rate - - ]"
    Dim rtcw = CSng(e.Graphics.MeasureString(rt, fBold).Width)
    'x margins
    Dim rtx = lm + ecw + e.Graphics.MeasureString(" ", fBold).Width
    Dim ht = "[-Hours / Units-]"
    Dim htcw = CSng(e.Graphics.MeasureString(ht, f).Width)
    Dim htx = rtx + rtcw + e.Graphics.MeasureString(" ", fBold).Width

    'Total cw & x for labels
    Dim tlx = htx + htcw

    ' Amount is the running total of the current section and is reset or reassigned as each
    ' section starts. tota carries net pay across all sections.
    Dim Amount As Double = 0.00

    'For totals
    Dim tota As Double = 0.00
    cnt = 0

    Dim impCount As Integer = 0
    ' Leaves a blank line below the header before the column labels.
    y += lineH
    'Draw earnline labels

    g.DrawString(em, fBold, Brushes.Black, lm, y)
    g.DrawString(rt, fBold, Brushes.Black, rtx, y)
    g.DrawString(ht, fBold, Brushes.Black, htx, y)
    y += lineH

    'Draw earn lines
    Select Case pbGlobal.gEarnLines.Count
      ' With no earnings a single "$0.00*" line is printed and Amount stays 0, so net pay starts
      ' at zero.
      Case 0 'Print a single 0.00 line
        line = "Earnings:"
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
        line = "$0.00*"
        r = New RectangleF(am, y, maxAmtCW, lineH)
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
      Case 1
        ' A single earning line prints with its own "*" and no total row, and Amount is taken
        ' directly from it. y is advanced after End Select.
        With gEarnLines(0)
          If .Earnline.IsImputed Then impCount += 1
          'Output the datagrid text box values
          g.DrawString(.DescTextBox.Text, f, Brushes.Black, lm, y)
          r = New RectangleF(rtx, y, rtcw, lineH)
          line = Format(.RatePbNumTextBox.DoubleValue, "#,0.00##")
          g.DrawString(line, f, Brushes.Black, r, sf)
          r = New RectangleF(htx, y, htcw, lineH)
          line = Format(.HoursPbNumTextBox.DoubleValue, "#,0.00##")
          g.DrawString(line, f, Brushes.Black, r, sf)
          'Earn amts
          r = New RectangleF(am, y, maxAmtCW, lineH)
          Amount = .Earnline.Amount
          line = String.Format("{0:C}*", Amount)
          ' Print NOW at the current font from the current point
          g.DrawString(line, f, Brushes.Black, r, sf)
        End With
      Case Else
        ' With two or more lines, Nothing and zero-amount rows are skipped and each printed amount
        ' ends in a space. Only the total row carries the "*".
        For Each pbe In gEarnLines
          With pbe
            'Assume at this point that the earnline datagrid has at least 2 lines so just print the totals line at the end
            If .Earnline Is Nothing Then Continue For
            With .Earnline
              If .Amount = 0 Then Continue For
              If .IsImputed Then impCount += 1
              cnt += 1
              Amount += .Amount
              'Output the datagrid text box values
              g.DrawString(pbe.DescTextBox.Text, f, Brushes.Black, lm, y)
              r = New RectangleF(rtx, y, rtcw, lineH)
              line = Format(pbe.RatePbNumTextBox.DoubleValue, "#,0.00##")
              ' Print NOW at the current font from the current point
              g.DrawString(line, f, Brushes.Black, r, sf)
              r = New RectangleF(htx, y, htcw, lineH)
              line = Format(pbe.HoursPbNumTextBox.DoubleValue, "#,0.00##")
              ' Print NOW at the current font from the current point
              g.DrawString(line, f, Brushes.Black, r, sf)
              'Earn amts
              r = New RectangleF(am, y, maxAmtCW, lineH)
              line = String.Format("{0:N2} ", .Amount)
              ' Print NOW at the current font from the current point
              g.DrawString(line, f, Brushes.Black, r, sf)
              ' descBox, ratePbNumTextBox, HrsPbNumTextBox
              y += lineH
            End With
          End With
        Next

        line = "Total Earnings:"
        ' Print NOW at the current font from the current point
        g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)

        ' Output a total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = String.Format("{0:C}*", Amount)
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)

    End Select
    ' Moves past the single line or the total row of the earnings section.
    y += lineH
    ' Imputed earnings are included here and subtracted again in the imputed section. For example,
    ' 1,000.00 earned with 100.00 imputed starts net pay at 1,000.00 and leaves 900.00 after that
    ' section.
    tota += Amount
    Amount = 0.00
    cnt = 0

    'Reset display variables
    Dim pcnt As Integer = 0

    'Pre Tax Medical 
    If PreTxMedicalPbROResults.ValueTextBox.DoubleValue <> 0 OrElse PreTxRetirePbROResults.ValueTextBox.DoubleValue <> 0 Then
      line = "-PreTax Contributions-"
      ' Print the tax table
      ' Determine the center of the line 
      x = CSng((w - g.MeasureString(line, fBold).Width) / 2 + lm)
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, x, y)
      y += lineH

      Dim pta = pbGlobal.gEngine.PreTaxPlans

      ' The first pass counts every non-zero plan so each printed amount knows whether it is the
      ' only one. A lone amount gets "*" and no total row follows.
      For pti As Integer = 0 To pta.Count - 1
        If pta.Item(pti).Amount = 0D Then Continue For
        cnt += 1
      Next
      ' Plans other than medical and retirement print first; the next loop prints medical and
      ' retirement in collection order.
      For pti As Integer = 0 To pta.Count - 1
        If pta.Item(pti).Amount = 0D Then Continue For
        Dim pt As IPreTaxPlan = pta.Item(pti)
        If pt.Type = pbPreTaxType.Plan125 OrElse pt.Type = pbPreTaxType.Plan401k Then Continue For

        Amount += pt.Amount
        line = pt.Description & "(" & pt.Type.ToString & ")"
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
        ' Output a total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = Format(pt.Amount, "#,0.00")
        If cnt = 1 Then
          line &= "*"
        Else
          line &= " "
        End If
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH
      Next

      'Print medical then retirement
      For pti As Integer = 0 To pta.Count - 1
        If pta.Item(pti).Amount = 0D Then Continue For
        Dim pt As IPreTaxPlan = pta.Item(pti)
        If pt.Type = pbPreTaxType.Plan125 OrElse pt.Type = pbPreTaxType.Plan401k Then
          Amount += pt.Amount
          line = pt.Description & "(" & pt.Type.ToString & ")"
          ' Print NOW at the current font from the current point
          g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
          ' Output a total amt
          r = New RectangleF(am, y, maxAmtCW, lineH)
          line = Format(pt.Amount, "#,0.00")
          If cnt = 1 Then
            line &= "*"
          Else
            line &= " "
          End If
          ' Print NOW at the current font from the current point
          g.DrawString(line, f, Brushes.Black, r, sf)
          y += lineH
        End If
      Next
      pta = Nothing
    End If 'Pre Tax Medical End
    ' Total row only when more than one plan was counted, matching the "*" rule on a single plan
    ' line.
    If cnt > 1 Then
      line = "Total Pre-Tax Deductions:"
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)
      'draw the total
      r = New RectangleF(am, y, maxAmtCW, lineH)
      line = String.Format("{0:C}*", Amount)
      ' Print NOW at the current font from the current point
      g.DrawString(line, f, Brushes.Black, r, sf)
      y += lineH
    End If
    tota -= Amount
    Dim pty As Single
    ' Fed Taxes
    line = "-Federal Taxes-"
    ' Print the tax table
    ' Determine the center of the line 
    x = CSng((w - g.MeasureString(line, fBold).Width) / 2 + lm)
    ' Print NOW at the current font from the current point
    g.DrawString(line, fBold, Brushes.Black, x, y)
    y += lineH
    pty = y
    ' The first control in FedFlowLayoutPanel must be a pbPickListSelector with a status selected;
    ' otherwise the DirectCast or the Desc access throws.
    Dim psc = DirectCast(FedFlowLayoutPanel.Controls(0), pbPickListSelector)
    Dim stats = DirectCast(psc.StatusComboBox.SelectedItem, ICodeDescPair).Desc

    line = "Status: " & stats
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, lm, y)

    'Print the withholding but need to check for added wh
    line = "Withholding"
    If pbGlobal.gEngine.FedAddedWH <> 0 Then
      line &= String.Format("(Added = {0:C})", pbGlobal.gEngine.FedAddedWH)
    End If
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)

    ' Output a total amt
    r = New RectangleF(am, y, maxAmtCW, lineH)
    line = Format(pbGlobal.gEngine.FedWH, "#,0.00 ")
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, r, sf)
    y += lineH

    ' Amount restarts here as the tax total; the pre-tax sum was already taken off tota.
    Amount = pbGlobal.gEngine.FedWH

    ' Display the withholding rate
    If stats.Contains("%") Then
      ' Format "Percent" multiplies by 100, e.g. 0.05 prints as "5.00%". String.Contains is
      ' ordinal and case-sensitive, since Option Compare Text does not apply to it. y is not
      ' advanced after this text, so it shares its row with the next tax line or the federal
      ' total.
      line = "Rate = " & Format(pbGlobal.gEngine.FedFlatRate, "Percent")
    ElseIf stats.Contains("Exempt") Then
      line = ""
    Else
      line = "Allowances: " & pbGlobal.gEngine.FedAllowances.ToString
    End If
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, lm, y)
    'Draw early taxes if any
    For Each pt As ITax In pbGlobal.gEngine.FedTaxObj.EmployeeTaxes
      ' Regular taxes are not listed here. Deduction taxes are skipped when zero and subtracted;
      ' every other type is added and printed even when zero.
      If pt.TaxDescription.TaxType = pbTaxType.Regular Then Continue For
      If pt.TaxDescription.TaxType = pbTaxType.Deduction Then
        If pt.Tax = 0D Then Continue For
        Amount -= pt.Tax
      Else
        Amount += pt.Tax
      End If
      line = pt.TaxDescription.LongName
      If pt.SelectedDefinition.TaxRateType = pbTaxRateType.FlatRate OrElse
         pt.SelectedDefinition.TaxRateType = pbTaxRateType.FlatRateWithLimit Then

        ' Flat-rate taxes show the rate of the last row in their first table, so that table needs
        ' at least one row. 0.062 becomes "(Rate=6.20%)"; a zero rate adds nothing.
        Dim tr = pt.SelectedDefinition.TaxTables(0)(pt.SelectedDefinition.TaxTables(0).Count() - 1).TaxRate * 100
        If tr <> 0 Then
          line &= String.Format("(Rate={0:F}%)", tr)
        End If

      End If

      ' Print NOW at the current font from the current point
      g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)

      ' Output another total amt
      r = New RectangleF(am, y, maxAmtCW, lineH)
      line = Format(pt.Tax, "#,0.00 ")

      ' Print NOW at the current font from the current point
      g.DrawString(line, f, Brushes.Black, r, sf)
      y += lineH

    Next pt
    'Assign the federal title and draw total fed task
    Dim tft As Double = Amount ' assign the total federal tax
    line = "Total Federal Taxes:"
    ' Print NOW at the current font from the current point
    g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)
    'show the total fed taxes
    r = New RectangleF(am, y, maxAmtCW, lineH)
    line = String.Format("{0:C}*", Amount)
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, r, sf)
    y += lineH
    ' Skipped entirely for NoTaxTax; Amount then holds the federal taxes only.
    If pbGlobal.gEngine.StateTaxObj.TaxObjId <> pbTaxObjId.NoTaxTax Then 'if not set to no taxes
      'State Taxes
      Dim si = DirectCast(StateComboBox.SelectedItem, ITaxObjInfo)
      If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() = 0 Then
        line = si.Name & "-*No State Employee Taxes"
      Else
        line = "-" & si.Name & " Taxes-"
      End If
      ' Print the tax table
      ' Determine the center of the line 
      x = CSng((w - g.MeasureString(line, fBold).Width) / 2 + lm)
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, x, y)
      y += lineH
      pty = y

      'Actually Print the Withholding info
      If pbGlobal.gEngine.StateTaxObj.HasWHTax Then
        psc = DirectCast(StateFlowLayoutPanel.Controls(0), pbPickListSelector)
        stats = DirectCast(psc.StatusComboBox.SelectedItem, ICodeDescPair).Desc

        'Deal with california
        If pbGlobal.gEngine.StateTaxObj.TaxObjId = pbTaxObjId.California Then
          ' For California the status Code is shown instead of its description. Code "L" switches
          ' to the second selector in StateFlowLayoutPanel, which must then exist. Option Compare
          ' Text makes the "L" test case-insensitive.
          stats = DirectCast(psc.StatusComboBox.SelectedItem, ICodeDescPair).Code
          If stats = "L" Then 'if cal and has single allowance change to use selection from level selector
            psc = DirectCast(StateFlowLayoutPanel.Controls(1), pbPickListSelector)
            stats = DirectCast(psc.StatusComboBox.SelectedItem, ICodeDescPair).Code
          End If
        End If

        'Print the label
        line = "Status: " & stats
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, lm, y)

        'Print the withholding but need to check for added wh
        line = "Withholding"
        If pbGlobal.gEngine.StAddedWH <> 0 Then
          line &= String.Format("(Added = {0:C})", pbGlobal.gEngine.StAddedWH)
        End If
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)

        ' Output a total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = Format(pbGlobal.gEngine.StWH, "#,0.00")
        'See if it's the last 
        If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() = 1 Then
          line &= "*"
        Else
          line &= " "
        End If


        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH
        ' add the state WH to the total
        Amount += pbGlobal.gEngine.StWH

        ' Display the withholding rate
        If stats.Contains("%") Then
          line = "Rate = " & Format(pbGlobal.gEngine.StFlatRate, "Percent")
        ElseIf stats.Contains("Exempt") Then
          line = ""
        Else
          ' Zero, one or two allowance fields are shown, according to StAllowFieldCount.
          Select Case pbGlobal.gEngine.StAllowFieldCount()
            Case 0
              line = ""
            Case 1
              line = pbGlobal.gEngine.StAllow1Name & ": " & pbGlobal.gEngine.StAllow1.ToString
            Case Else
              line = pbGlobal.gEngine.StAllow1Name & ": " & pbGlobal.gEngine.StAllow1 & " / " &
              pbGlobal.gEngine.StAllow2Name & ": " & pbGlobal.gEngine.StAllow2.ToString
          End Select
        End If
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, lm, y)
      End If

      'Draw early taxes if any
      For Each pt As ITax In pbGlobal.gEngine.StateTaxObj.EmployeeTaxes
        If pt.TaxDescription.TaxType = pbTaxType.Regular Then Continue For
        If pt.TaxDescription.TaxType = pbTaxType.Deduction Then
          If pt.Tax = 0D Then Continue For
          Amount -= pt.Tax
        Else
          Amount += pt.Tax
        End If
        line = pt.TaxDescription.LongName
        If pt.SelectedDefinition.TaxRateType = pbTaxRateType.FlatRate OrElse
           pt.SelectedDefinition.TaxRateType = pbTaxRateType.FlatRateWithLimit Then

          Dim tr = pt.SelectedDefinition.TaxTables(0)(pt.SelectedDefinition.TaxTables(0).Count() - 1).TaxRate * 100
          If tr <> 0 Then
            line &= String.Format("(Rate={0:F}%)", tr)
          End If

        End If

        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)

        ' Output another total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = Format(pt.Tax, "#,0.00")
        'See if it's the last 
        If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() = 1 Then
          line &= "*"
        Else
          line &= " "
        End If

        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH

      Next pt
    End If

    ' The state total row depends only on the EmployeeTaxes count, matching the "*" rule on single
    ' state lines.
    If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() > 1 Then
      line = "Total State Taxes:"
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)
      r = New RectangleF(am, y, maxAmtCW, lineH)
      line = String.Format("{0:C}*", Amount - tft)
      ' Print NOW at the current font from the current point
      g.DrawString(line, f, Brushes.Black, r, sf)
      y += lineH
    End If

    'draw the grand total
    line = "Total Taxes:"
    ' Print NOW at the current font from the current point
    g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)
    'draw the total total
    r = New RectangleF(am, y, maxAmtCW, lineH)
    line = String.Format("{0:C}*", Amount)
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, r, sf)
    y += lineH
    ' Amount here is federal plus state taxes.
    tota -= Amount


    'Print anything imputed
    If impCount > 0 Then
      Amount = 0.00
      line = "-Imputed Amounts-"
      x = CSng((w - g.MeasureString(line, fBold).Width) / 2 + lm)
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, x, y)
      y += lineH

      For Each pe In gEarnLines
        With pe
          'Assume at this point that the earnline datagrid has at least 2 lines so just print the totals line at the end
          If .Earnline Is Nothing Then Continue For
          With .Earnline
            If .Amount = 0 Then Continue For
            If .IsImputed Then
              Amount += .Amount
              'Output the datagrid text box values
              line = pe.DescTextBox.Text
              g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
              r = New RectangleF(am, y, maxAmtCW, lineH)
              line = Format(.Amount, "#,0.00")
              ' As in the other sections, a lone imputed amount gets "*" and the total row appears
              ' only when impCount is above 1.
              If impCount = 1 Then
                line &= "*"
              Else
                line &= " "
              End If
              ' Print NOW at the current font from the current point
              g.DrawString(line, f, Brushes.Black, r, sf)
              ' descBox, ratePbNumTextBox, HrsPbNumTextBox
              y += lineH

            End If
          End With
        End With
      Next

      If impCount > 1 Then
        line = "Total Imputed Earnings:"
        ' Print NOW at the current font from the current point
        g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)

        ' Output a total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = String.Format("{0:C}*", Amount)
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH
      End If
      ' Removes imputed amounts from net pay; they were included in the earnings total.
      tota -= Amount
    End If

    Amount = 0.00
    cnt = 0
    'Count non-zero deductions
    For Each dl In pbGlobal.gDedLines
      If dl.AmtPbNumTextBox.DoubleValue <> 0D Then cnt += 1
    Next
    For Each cdl In pbGlobal.gCalcDedLines
      If cdl.AmtPbNumTextBox.DoubleValue <> 0D Then cnt += 1
    Next

    'print the regular deduction lines
    If cnt > 0 Then
      line = "-Other Deductions-"
      x = CSng((w - g.MeasureString(line, fBold).Width) / 2 + lm)
      ' Print NOW at the current font from the current point
      g.DrawString(line, fBold, Brushes.Black, x, y)
      y += lineH
      'Print the total calcded lines
      For Each dl In pbGlobal.gCalcDedLines
        If dl.AmtPbNumTextBox.DoubleValue = 0D Then Continue For
        Amount += dl.AmtPbNumTextBox.DoubleValue
        'Output the datagrid text box values
        line = dl.DescTextBox.Text
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = Format(dl.AmtPbNumTextBox.DoubleValue, "#,0.00")
        If cnt = 1 Then
          line &= "*"
        Else
          line &= " "
        End If
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH

      Next dl
      'Print the regular deduction lines
      For Each dl In pbGlobal.gDedLines
        If dl.AmtPbNumTextBox.DoubleValue = 0D Then Continue For
        Amount += dl.AmtPbNumTextBox.DoubleValue
        'Output the datagrid text box values
        line = dl.DescTextBox.Text
        g.DrawString(line, f, Brushes.Black, tlx - g.MeasureString(line, f).Width, y)
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = Format(dl.AmtPbNumTextBox.DoubleValue, "#,0.00")
        If cnt = 1 Then
          line &= "*"
        Else
          line &= " "
        End If
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH
      Next dl

      If cnt > 1 Then
        line = "Total Other Deductions:"
        ' Print NOW at the current font from the current point
        g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)

        ' Output a total amt
        r = New RectangleF(am, y, maxAmtCW, lineH)
        line = String.Format("{0:C}*", Amount)
        ' Print NOW at the current font from the current point
        g.DrawString(line, f, Brushes.Black, r, sf)
        y += lineH
      End If
      tota -= Amount
    End If 'regular deductions

    line = "Net Pay:"
    ' Print NOW at the current font from the current point
    g.DrawString(line, fBold, Brushes.Black, tlx - g.MeasureString(line, fBold).Width, y)

    ' Output a total amt
    r = New RectangleF(am, y, maxAmtCW, lineH)
    ' Net pay is earnings minus pre-tax plans, taxes, imputed amounts and other deductions.
    line = String.Format("{0:C}*", tota)
    ' Print NOW at the current font from the current point
    g.DrawString(line, f, Brushes.Black, r, sf)
    y += lineH

    'Print memo if any
    '*** Draw the memo
    ' print memo
    x = lm
    ' In VB, Nothing compares equal to "", so a memo of Nothing is skipped as well.
    If pbGlobal.gPayee.Memo <> "" Then
      Dim rtbm As New RichTextBox
      ' The memo holds RTF. The RichTextBox only parses it for RichTextBoxPrint, which prints from
      ' the current y.
      rtbm.SelectedRtf = pbGlobal.gPayee.Memo
      RTFSupport.RichTextBoxPrint(rtbm, 0, rtbm.TextLength, e, y)
      rtbm.Dispose()
    End If
    y += lineH
    sf.Dispose()
  End Sub


#End Region

End Class
