' Writes payees to a tab-delimited text file and reads them back into the form, one payee block
' per call. FilePut opens the output file through GetFile on first use, keeps its number in
' mOutFileNum and appends records typed by a leading code: 0 header, 1 payee, 2 pre-tax plans, 3
' earnings, 4 federal taxes, 5 state taxes, 6 and 7 deductions, and 8 memo lines, ending with a
' blank line. LoadData opens the import file on first use, keeps it open in mInFileNum and carries
' one line of lookahead between calls. It fills the controls from the next block, then runs the
' engine calculation. Option Compare Text makes the = and <> string tests in LoadData
' case-insensitive, but not Array.IndexOf.
Option Compare Text

Imports Microsoft.Win32
Imports Altevia.TaxEngine
Imports Altevia.TaxEngine.Wrapper
Imports System.IO
Imports altevia.PayBreezeII.pbGlobal
Imports altevia.PayBreezeII.PayeeType
Imports System.Text

Partial Public Class PayBreeze

    Inherits BaseWin
#Region " Windows Form Designer generated code "

#End Region

#Region "Fixed Code"

#End Region

#Region "FilePut"

    ''' <summary>
    ''' Appends the current payee and its results to the output file as one block, opening the file
    ''' first if needed; nothing is written when the user cancels the file choice.
    ''' </summary>
    Private Sub FilePut()
        ' sb is reused for every record and cleared after each PrintLine, so every output line is
        ' built from empty.
        Dim sb As New StringBuilder(256), delim As String = vbTab, values As String = "", fmtAmt As String = "#,##0.00"
        If mOutFileNum = 0 Then
            mOutFileNum = GetFile()
            If mOutFileNum = 0 Then Exit Sub
            ' The header with a timestamp is written only when the file is first opened in this
            ' session, so a file kept open across several payees gets one header; LoadData skips
            ' header lines.
            PrintLine(mOutFileNum, "0" & delim & Format(Now, "MM-dd-yyyy hh:mm:ss tt"))
        End If

        With gPayee
            sb.Append("1" & delim & .SSN & delim & .Name & delim & .Addr & delim & .City & delim & .State & delim & .Zip)
            sb.Append(delim & .Rmks & delim & .Id & delim & .CheckNumber)
        End With

        ' Total compensation is year-to-date plus this pay's total earnings; LoadData reads this
        ' field back into the year-to-date box, so importing a file rolls the year-to-date
        ' forward.
        sb.Append(delim & Format(YTDTextBox.DoubleValue + TotEarnPbROResults.ValueTextBox.DoubleValue, fmtAmt))        'total Compensations

        ' The pay period text is written as the manager's ToString; LoadData looks it up in
        ' PeriodNames, or parses it as a count and a unit when it is not there.
        sb.Append(delim & gEngine.PayPeriodMgr.ToString & delim & Format(NetPayPbRWResults.ValueTextBox.DoubleValue, fmtAmt))

        sb.Append(delim & Format(gEngine.Earnings.TotalEarnings, fmtAmt))                             'total earnings
        sb.Append(delim & Format(Now, "MM-dd-yyyy hh:mm:ss tt"))

        PrintLine(mOutFileNum, sb.ToString)
        sb.Remove(0, sb.Length)

        ' Pre-tax plan fields are SSN, amount, description, type name and rate, read by LoadData
        ' at indexes 2 to 5; plans with a zero amount are skipped.
        values = "2" & delim & gPayee.SSN & delim
        For Each preTaxPlan As pbInterfaces.IPreTaxPlan In gEngine.PreTaxPlans
            If preTaxPlan.Amount <> 0 Then
                sb.Append(values & Format(preTaxPlan.Amount, fmtAmt) & delim & preTaxPlan.Description & delim & pbPreTaxPlan.Names(preTaxPlan.Type) & delim & preTaxPlan.Rate.ToString)
                PrintLine(mOutFileNum, sb.ToString)
                sb.Remove(0, sb.Length)
            End If
        Next

        ' Earning line fields are description, amount, rate, hours and the imputed flag; lines
        ' with no engine earn line or a zero amount are left out.
        values = "3" & delim & gPayee.SSN & delim
        For Each pbEarnLine As pbEarnLine In gEarnLines
            With pbEarnLine
                If Not .Earnline Is Nothing Then
                    If Not .Earnline.Amount = 0 Then
                        sb.Append(values & pbEarnLine.DescTextBox.Text & delim & Format(.Earnline.Amount, fmtAmt) & delim & .RatePbNumTextBox.DoubleValue.ToString & delim & .HoursPbNumTextBox.DoubleValue.ToString & delim & .Earnline.IsImputed.ToString)
                        PrintLine(mOutFileNum, sb.ToString)
                        sb.Remove(0, sb.Length)
                    End If
                End If
            End With
        Next

        ' The "XX" in the state position keeps the tax short name at field 3 for both federal and
        ' state records, which LoadData depends on.
        values = "4" & delim & gPayee.SSN & delim & "XX" & delim
        Dim tax As pbInterfaces.ITax
        Dim taxes As pbInterfaces.ITaxes = gEngine.FedTaxObj.EmployeeTaxes
        For taxCtr As Integer = 0 To taxes.Count() - 1
            tax = taxes(taxCtr)
            sb.Append(values & tax.TaxDescription.ShortName & delim & Format(tax.Tax, fmtAmt))
            ' For taxes that have prompts, each visible prompt control whose TaxIndex equals this
            ' tax's position in the collection adds a description and value pair after the amount.
            If tax.TaxDescription.UIPrompts.Count() > 0 Then
                Dim UI As pbUIUserControl
                For Each UI In FedFlowLayoutPanel.Controls
                    If UI.Visible Then
                        If UI.TaxIndex = taxCtr Then sb.Append(delim & UI.Description() & delim & UI.Value())
                    End If
                Next
            End If
            PrintLine(mOutFileNum, sb.ToString)
            sb.Remove(0, sb.Length)
        Next

        Dim sttaxes As pbInterfaces.ITaxes
        values = "5" & delim & gPayee.SSN & delim & pbGlobal.GetStAbr(gEngine.StateTaxObj.TaxObjId)
        sttaxes = gEngine.StateTaxObj.EmployeeTaxes
        ' With no state taxes a bare record holding only the state abbreviation is still written,
        ' so the chosen state is kept in the file.
        If sttaxes.Count = 0 Then
            PrintLine(mOutFileNum, values)
        Else
            values = values & delim
            For taxCtr As Integer = 0 To sttaxes.Count() - 1
                tax = sttaxes(taxCtr)
                sb.Append(values & tax.TaxDescription.ShortName & delim & Format(tax.Tax, fmtAmt))
                If tax.TaxDescription.UIPrompts.Count() > 0 Then
                    Dim UI As pbUIUserControl
                    For Each UI In StateFlowLayoutPanel.Controls
                        If UI.Visible Then
                            If UI.TaxIndex = taxCtr Then sb.Append(delim & UI.Description() & delim & UI.Value())
                        End If
                    Next
                End If
                PrintLine(mOutFileNum, sb.ToString)
                sb.Remove(0, sb.Length)
            Next
        End If

        ' Fixed deductions give description and amount, and calculated deductions also give the
        ' rate; zero amounts are skipped in both.
        values = "6" & delim & gPayee.SSN & delim
        For Each pbDedLine As pbDed In pbGlobal.gDedLines
            If pbDedLine.AmtPbNumTextBox.DoubleValue <> 0 Then
                sb.Append(values & pbDedLine.DescTextBox.Text & delim & Format(pbDedLine.AmtPbNumTextBox.DoubleValue, fmtAmt))
                PrintLine(mOutFileNum, sb.ToString)
                sb.Remove(0, sb.Length)
            End If
        Next
        values = "7" & delim & gPayee.SSN & delim
        For Each pbDedLine As pbCalcDed In pbGlobal.gCalcDedLines
            If pbDedLine.AmtPbNumTextBox.DoubleValue <> 0 Then
                sb.Append(values & pbDedLine.DescTextBox.Text & delim & Format(pbDedLine.AmtPbNumTextBox.DoubleValue, fmtAmt) & delim & pbDedLine.RatePbNumTextBox.DoubleValue.ToString)
                PrintLine(mOutFileNum, sb.ToString)
                sb.Remove(0, sb.Length)
            End If
        Next

        If gPayee.Memo <> "" Then
            ' The memo holds RTF; its text, as the memo editor shows it, is filed.
            Dim s As String = New pbRichTextBox With {.Text = gPayee.Memo}.rtb.Text
            Dim sa() As String
            values = "8" & delim & gPayee.SSN & delim & "Memo" & delim
            ' Splitting on line feed gives one record per memo line; a memo ending in a line break
            ' yields a final empty memo record.
            sa = s.Split(Chr(10))
            For nctr As Integer = 0 To sa.Length - 1                                 'any line, empty or not, gets a line break in the output
                sb.Append(values & sa(nctr))
                PrintLine(mOutFileNum, sb.ToString)
                sb.Remove(0, sb.Length)
            Next
        End If
        ' The blank line ends the payee block, and LoadData stops reading the block when it
        ' reaches it.
        PrintLine(mOutFileNum, "")
    End Sub

#End Region

#Region "Input Routines"

    ''' <summary>
    ''' Asks for an output file and returns its open file number, or 0 when the user cancels or the
    ''' file cannot be opened.
    ''' </summary>
    Private Function GetFile() As Integer
        Dim fNumber As Integer, fMode As OpenMode = OpenMode.Output
        fNumber = 0
        FileOutSaveFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(Application.UserAppDataPath)
        FileOutSaveFileDialog.CheckFileExists = False

        ' The overwrite prompt is off because the FileMode setting decides what happens to an
        ' existing file.
        FileOutSaveFileDialog.OverwritePrompt = False
        FileOutSaveFileDialog.AddExtension = True
        FileOutSaveFileDialog.DefaultExt = "txt"
        FileOutSaveFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' The dialog is shown again until a file is accepted; a FileMode value outside 0 to 2
        ' matches no case, so an existing file reopens the dialog.
        Do
            If FileOutSaveFileDialog.ShowDialog = DialogResult.Cancel Then Return 0
            If File.Exists(FileOutSaveFileDialog.FileName) Then
                Select Case My.Settings.FileMode
                    Case 0 'mbSettings_Error
                        MsgBox("The output file exists and you have selected to give an error in such cases.", MsgBoxStyle.Exclamation, "File Selection Error")
                        Continue Do
                    Case 1 'mbSettings_Append
                        fMode = OpenMode.Append : Exit Do
                    Case 2 'mbSettings_New
                        ' Output mode truncates an existing file, while Append keeps its earlier
                        ' blocks.
                        fMode = OpenMode.Output : Exit Do 'File is opened -- if the file already exists then it is "rewritten"
                End Select
            Else
                Exit Do
            End If
        Loop
        ' FreeFile is taken just before opening so the number is not in use when FileOpen claims
        ' it.
        fNumber = FreeFile()
        Try : FileOpen(fNumber, FileOutSaveFileDialog.FileName, fMode, OpenAccess.Write)
        Catch e As Exception : MsgBox(e.Message, MsgBoxStyle.Information, "File Open Error") : Return 0 : End Try
        Return fNumber
    End Function

    ''' <summary>
    ''' Loads the next payee block from the import file into the form and recalculates, returning
    ''' True; it returns False when no file is chosen, the file is empty or the end is reached.
    ''' </summary>
    Private Function LoadData() As Boolean
        ' mPrevLine is static so the first line of the next payee block, read ahead to detect the
        ' end of this one, is kept for the next call.
        Static mPrevLine As String = ""
        Dim earnLinesLoaded As Integer = 0, preTaxPlansLoaded As Integer = 0, calcDedLinesLoaded As Integer = 0, dedLinesLoaded As Integer = 0
        Dim periodSelected As Integer = 0
        Dim prevSt As String = ""
        Dim fmtHrs As String = My.Settings.ElHrsFormat, fmtRate As String = My.Settings.ElRateFormat
        If mInFileNum = 0 Then
            mInFileNum = GetImportFile()
            If mInFileNum = 0 Then Return False
            ' An empty file is closed at once and reported, and the function exits with its
            ' default result of False.
            If EOF(mInFileNum) Then
                FileClose(mInFileNum) : mInFileNum = 0
                GiveError(pbError.pbEmptyInFile)
                Exit Function
            End If
            mPrevLine = LineInput(mInFileNum)
        End If
        ' At end of file the file is closed and mInFileNum reset, so the next call asks for a new
        ' file.
        If EOF(mInFileNum) = True Then
            FileClose(mInFileNum) : mInFileNum = 0
            GiveWarn(pbWarn.pbInFileEOF)
            Return False
        Else
            ' The form is reset before the block is read, so fields the file does not restore stay
            ' at their reset values.
            DoReset()
            ' Leading blank and header lines are skipped so the loop starts on the payee record.
            Do While mPrevLine = "" OrElse mPrevLine(0) = "0" : mPrevLine = LineInput(mInFileNum) : Loop
            Do While mPrevLine <> ""
                Dim arr() As String, amt As Double
                arr = mPrevLine.Split(vbTab)
                Select Case arr(0)
                    Case "0" 'header record
                    Case "1" 'Payee record
                        With gPayee
                            .SSN = arr(1)
                            .Name = arr(2)
                            .Addr = arr(3)
                            .City = arr(4)
                            .State = arr(5)
                            .Zip = arr(6)
                            .Rmks = arr(7)
                            .Id = arr(8)
                            ' arr(9), the check number written by FilePut, is not read; CkNum is
                            ' only advanced by one when it is already nonzero.
                            If .CkNum <> 0 Then .CkNum += 1
                        End With

                        amt = 0
                        amt = Val(arr(10).Replace(",", ""))
                        YTDTextBox.Text = Format(amt, "C")

                        ' The index found in PeriodNames is used directly as the combo index.
                        periodSelected = Array.IndexOf(mEngine.PayPeriodMgr.PeriodNames, arr(11))
                        If periodSelected = -1 Then
                            Dim so() As String, um As Double, unit As pbInterfaces.pbOtherPeriodUnits
                            ' A period not in the list is parsed as count and unit; for example "2
                            ' Weeks" gives um = 2 and unit Week, and a non-numeric first word
                            ' leaves um at 1.
                            so = arr(11).Split(New String() {" "}, StringSplitOptions.None)
                            um = 1
                            If IsNumeric(so(0)) Then um = Val(so(0))
                            Select Case so(1)
                                Case "Day", "Days" : unit = pbInterfaces.pbOtherPeriodUnits.Day
                                Case "Week", "Weeks" : unit = pbInterfaces.pbOtherPeriodUnits.Week
                                Case "Month", "Months" : unit = pbInterfaces.pbOtherPeriodUnits.Month
                            End Select
                            mEngine.PayPeriodMgr.SetOtherPeriod(um, unit)
                            ' The custom period is added as a new combo item and selected as the
                            ' last item.
                            PeriodComboBox.Items.Add(mEngine.PayPeriodMgr.ToString)
                            periodSelected = PeriodComboBox.Items.Count - 1
                        End If
                        PeriodComboBox.SelectedIndex = periodSelected
                    Case "2" 'Pre Tax Plans
                        ' Plans beyond the number of pre-tax plan controls are ignored.
                        If preTaxPlansLoaded + 1 <= gPreTaxPlans.Count Then
                            With gPreTaxPlans(preTaxPlansLoaded)
                                .DescTextBox.Text = arr(3)
                                amt = Val(arr(5).Replace(",", ""))
                                ' A nonzero rate is shown as a percentage with HowComboBox index
                                ' 1, so a rate of 0.05 shows as "5.00"; otherwise the amount in
                                ' arr(2) is shown as currency with index 0.
                                If amt <> 0 Then
                                    .AmtPbNumTextBox.Text = Format(amt * 100, "#0.00###")
                                    .HowComboBox.SelectedIndex = 1
                                Else
                                    amt = Val(arr(2).Replace(",", ""))
                                    .AmtPbNumTextBox.Text = Format(amt, "C")
                                    .HowComboBox.SelectedIndex = 0
                                End If
                                .TypeComboBox.SelectedIndex = Array.IndexOf(pbPreTaxPlan.Names, arr(4))
                            End With
                            preTaxPlansLoaded += 1
                        End If
                    Case "3" 'Earnline
                        ' Earning lines fill controls in file order; the amount and imputed flag
                        ' are not restored, only description, rate and hours, formatted with the
                        ' user's settings.
                        With gEarnLines(earnLinesLoaded)
                            .DescTextBox.Text = arr(2)
                            .RatePbNumTextBox.Text = Format(Val(arr(4)), fmtRate)
                            .HoursPbNumTextBox.Text = Format(Val(arr(5)), fmtHrs)
                        End With
                        earnLinesLoaded += 1

                    Case "4" 'Federal Tax plans
                        Dim tax As pbInterfaces.ITax, taxes As pbInterfaces.ITaxes = gEngine.FedTaxObj.EmployeeTaxes
                        For taxCtr As Integer = 0 To taxes.Count() - 1
                            tax = taxes(taxCtr)
                            If tax.TaxDescription.ShortName = arr(3) Then
                                If tax.TaxDescription.UIPrompts.Count() > 0 Then
                                    ' ctr steps by two, the For increment plus the ctr += 1 below,
                                    ' walking description and value pairs; with 9 fields it reads
                                    ' pairs (5,6) and (7,8), then stops.
                                    For ctr As Integer = 5 To arr.Length() - 2
                                        Dim UI As pbUIUserControl
                                        For Each UI In FedFlowLayoutPanel.Controls()
                                            If UI.TaxIndex <> taxCtr Then Continue For
                                            If arr(ctr) = UI.Description() Then UI.Value = arr(ctr + 1) : Exit For
                                        Next
                                        ctr += 1
                                    Next
                                    ' Only the first tax with this short name that has prompts is
                                    ' used.
                                    Exit For
                                End If
                            End If
                        Next
                    Case "5" 'State tax Plans
                        ' prevSt is local, so the state combo is set on the first state record of
                        ' each block and again only when the abbreviation changes.
                        If arr(2) <> prevSt Then
                            prevSt = arr(2)
                            If gValidStates.ContainsKey(prevSt) Then StateComboBox.SelectedIndex = StateComboBox.FindString(gValidStates(prevSt).Name)
                        End If
                        Dim tax As pbInterfaces.ITax, taxes As pbInterfaces.ITaxes = gEngine.StateTaxObj.EmployeeTaxes
                        For taxCtr As Integer = 0 To taxes.Count() - 1
                            tax = taxes(taxCtr)
                            If tax.TaxDescription.ShortName = arr(3) Then
                                If tax.TaxDescription.UIPrompts.Count() > 0 Then
                                    For ctr As Integer = 5 To arr.Length() - 2
                                        Dim UI As pbUIUserControl
                                        For Each UI In StateFlowLayoutPanel.Controls()
                                            If UI.TaxIndex <> taxCtr Then Continue For
                                            If arr(ctr) = UI.Description() Then UI.Value = arr(ctr + 1) : Exit For
                                        Next
                                        ctr += 1
                                    Next
                                    Exit For
                                End If
                            End If
                        Next
                    Case "6" 'Deduction line
                        ' Deduction amounts are copied as text, with the thousands separators
                        ' FilePut wrote.
                        With gDedLines(dedLinesLoaded)
                            .DescTextBox.Text = arr(2)
                            .AmtPbNumTextBox.Text = arr(3)
                        End With
                        dedLinesLoaded += 1
                    Case "7" 'Calculated deduction line
                        ' Only the description and rate are restored for calculated deductions;
                        ' the amount in arr(3) is not read.
                        With gCalcDedLines(calcDedLinesLoaded)
                            .DescTextBox.Text = arr(2)
                            .RatePbNumTextBox.Text = arr(4)
                        End With

                        calcDedLinesLoaded += 1
                    Case "8" 'memo and other info
                        ' totally ignore this line of data
                    Case Else
                        ' also ignore this and return with success
                End Select

                ' Reading stops at a blank line or at the next payee record, which stays in
                ' mPrevLine for the next call; at end of file mPrevLine is emptied to end the
                ' loop.
                If Not EOF(mInFileNum) Then
                    mPrevLine = LineInput(mInFileNum)
                    If mPrevLine <> "" Then
                        If mPrevLine(0) = "1" Then Exit Do
                    Else
                        mPrevLine = ""
                    End If
                Else
                    mPrevLine = ""
                End If
            Loop
            ' The engine recalculates once after all the fields of the block are loaded.
            mEngine.Calculate()
        End If
        Return True
    End Function

#End Region

End Class
