Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

Public Class OutputTests
    ''' <summary>
    ''' This is the program's shared settings object. Tests that change it save the old values first
    ''' and restore them in Finally, so later tests see the usual settings.
    ''' </summary>
    Private Shared ReadOnly Settings As altevia.PayBreezeII.My.MySettings = altevia.PayBreezeII.My.MySettings.Default
    ''' <summary>
    ''' The folder where each printed job shows up as a PDF, as described for AssertPrinted; its
    ''' file count is how the tests detect printing.
    ''' </summary>
    Private Shared ReadOnly PdfFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>
    ''' Mono's common dialogs show a CommonDialog.DialogForm and return OK only from their own OK,
    ''' Open or Save button, the form's AcceptButton.
    ''' </summary>
    Private Shared Sub AcceptDialog(ByVal Opener As Action)
        ' The answer presses the dialog's AcceptButton, the only button that makes the dialog
        ' return OK.
        Dim Answer As Action(Of Form) = Sub(Open) Open.AcceptButton.PerformClick()
        ' DialogForm is non-public and cannot be named in code, so it is found by reflection.
        ' WhenShown is a private static method on ProgramStart, so it is fetched by reflection and
        ' made generic over that type at run time.
        Dim DialogForm As Type = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)
        GetType(ProgramStart).GetMethod("WhenShown", BindingFlags.NonPublic Or BindingFlags.Static).MakeGenericMethod(DialogForm).Invoke(Nothing, New Object() {Answer, Opener})
    End Sub

    ''' <summary>
    ''' A file dialog opens on the file name it holds.
    ''' </summary>
    Private Shared Sub AnswerFileDialog(ByVal Dialog As FileDialog, ByVal FileName As String, ByVal Opener As Action)
        ' The file name is set before the opener runs, so the dialog opens on it and accepting
        ' returns it.
        Dialog.FileName = FileName
        AcceptDialog(Opener)
    End Sub

    Private Shared Function PdfCount() As Integer
        ' A missing folder counts as zero PDFs, so a count taken before the first print is still
        ' valid.
        Return If(IO.Directory.Exists(PdfFolder), IO.Directory.GetFiles(PdfFolder, "*.pdf").Length, 0)
    End Function

    ''' <summary>
    ''' CUPS-PDF, the printer's stand-in, writes each printed job as a PDF in ~/PDF.
    ''' </summary>
    Private Shared Sub AssertPrinted(ByVal Before As Integer, ByVal Jobs As Integer)
        ' Polls every 250 ms for up to 60 seconds, because the PDFs can appear after the print
        ' call has returned. The exact compare afterwards also fails if more jobs than expected
        ' were printed.
        Dim Until As Date = Now.AddSeconds(60)
        Do While PdfCount() < Before + Jobs AndAlso Now < Until
            Threading.Thread.Sleep(250)
        Loop
        Assert.Equal(Before + Jobs, PdfCount())
    End Sub

    Private Shared Sub SetPaycheck(ByVal Name As String, ByVal Hours As String, ByVal DedDesc As String, ByVal DedAmt As String)
        pbGlobal.gPayee.Name = Name
        ' The SSN is fixed so that AssertPaycheck can check it after a paycheck is imported.
        pbGlobal.gPayee.SSN = "123-45-6789"
        With pbGlobal.gEarnLines(0)
            .DescTextBox.Text = "Regular"
            .RatePbNumTextBox.Text = "25.00"
            .HoursPbNumTextBox.Text = Hours
        End With
        pbGlobal.gDedLines(0).DescTextBox.Text = DedDesc
        pbGlobal.gDedLines(0).AmtPbNumTextBox.Text = DedAmt
        ' Lets queued window messages be handled, so anything that reacts to the text changes has
        ' run before the caller reads the net pay.
        Application.DoEvents()
    End Sub

    Private Shared Sub AssertPaycheck(ByVal Main As altevia.PayBreezeII.PayBreeze, ByVal Name As String, ByVal Hours As Double, ByVal DedDesc As String, ByVal DedAmt As Double, ByVal NetPay As Double)
        Assert.Equal(Name, pbGlobal.gPayee.Name)
        Assert.Equal("123-45-6789", pbGlobal.gPayee.SSN)
        Assert.Equal("Regular", pbGlobal.gEarnLines(0).DescTextBox.Text)
        Assert.Equal(25.0, pbGlobal.gEarnLines(0).RatePbNumTextBox.DoubleValue)
        Assert.Equal(Hours, pbGlobal.gEarnLines(0).HoursPbNumTextBox.DoubleValue)
        Assert.Equal(DedDesc, pbGlobal.gDedLines(0).DescTextBox.Text)
        Assert.Equal(DedAmt, pbGlobal.gDedLines(0).AmtPbNumTextBox.DoubleValue)
        Assert.Equal(NetPay, Main.NetPayPbRWResults.ValueTextBox.DoubleValue)
        ' The skip button's caption names the paycheck that is loaded, as "Skip:" followed by the
        ' name.
        Assert.Equal("Skip:" & Name, Main.SkipToolStripButton.Text)
    End Sub

    ''' <summary>
    ''' Prints the paycheck on the printer and appends it to the file, in an output session of its
    ''' own: choosing printer-only output closes the file.
    ''' </summary>
    Private Shared Sub PrintAndAppend(ByVal Main As altevia.PayBreezeII.PayBreeze, ByVal Path As String)
        ' Output goes to both the printer and the file, in append mode, so a second call adds to
        ' the same file rather than replacing it.
        Settings.OutputMode = pbGlobal.OutputOptions.pbBoth
        Settings.FileMode = pbGlobal.FileOptions.pbAppend
        ' Printing opens the save dialog, which is answered with Path.
        AnswerFileDialog(Main.FileOutSaveFileDialog, Path, Sub() Main.PrintEarningsStatementToolStripMenuItem.PerformClick())
        Dim PrinterOnly As New pbSetOutput
        PrinterOnly.OutputRadioButtons(pbGlobal.OutputOptions.pbPrinterOnly).Checked = True
        ' VisitedOutput is private, so it is called by reflection with a fresh output page set to
        ' printer-only, the step that ends the file session.
        GetType(altevia.PayBreezeII.PayBreeze).GetMethod("VisitedOutput", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, New Object() {PrinterOnly})
    End Sub

    <Fact>
    Public Sub PrintFilesAndPrintsEachStatementAndImportLoadsThemBackInTurn()
        ' The three settings this test changes are saved here and restored in Finally.
        Dim Mode As Integer = Settings.OutputMode, FileMode As Integer = Settings.FileMode, ResetOnPrint As Boolean = Settings.ResetOnPrint
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Path As String = IO.Path.GetTempFileName()
        ' GetTempFileName creates the file; deleting it leaves a unique path that does not exist
        ' yet, so the first append starts a new file.
        IO.File.Delete(Path)
        Dim Pdfs As Integer = PdfCount()
        Try
            ' With ResetOnPrint on, printing clears the paycheck and moves the check number on,
            ' from 100 to 101, as the asserts check.
            Settings.ResetOnPrint = True
            pbGlobal.gPayee.CkNum = 100
            SetPaycheck("Jane Doe", "40", "Dues", "12.50")
            Dim JaneNet As Double = Main.NetPayPbRWResults.ValueTextBox.DoubleValue
            PrintAndAppend(Main, Path)
            Assert.Equal("", pbGlobal.gPayee.Name)
            Assert.Equal(0.0, pbGlobal.gEarnLines(0).HoursPbNumTextBox.DoubleValue)
            Assert.Equal(101, pbGlobal.gPayee.CkNum)
            SetPaycheck("John Roe", "30", "Union", "5.00")
            Dim JohnNet As Double = Main.NetPayPbRWResults.ValueTextBox.DoubleValue
            PrintAndAppend(Main, Path)

            ' Importing reads the file back and loads its first record, Jane's paycheck.
            AnswerFileDialog(Main.InFileDialog, Path, Sub() Main.ImportFileToolStripMenuItem.PerformClick())
            AssertPaycheck(Main, "Jane Doe", 40, "Dues", 12.5, JaneNet)
            ' Printing an imported paycheck loads the next one.
            Main.PrintEarningsStatementToolStripMenuItem.PerformClick()
            AssertPaycheck(Main, "John Roe", 30, "Union", 5, JohnNet)
            ' Three jobs in all: Jane's and John's first prints, and the print of Jane's imported
            ' paycheck.
            AssertPrinted(Pdfs, 3)
        Finally
            Settings.OutputMode = Mode
            Settings.FileMode = FileMode
            Settings.ResetOnPrint = ResetOnPrint
            Main.Close()
            IO.File.Delete(Path)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the statement page with PrintDoc_PrintPage on a letter page at 100 dpi with the
    ''' document's half-inch side margins, and returns its pixels, 850 to a row.
    ''' </summary>
    Private Shared Function RenderStatement(ByVal Main As altevia.PayBreezeII.PayBreeze) As Integer()
        Using Page As New Bitmap(850, 1100)
            ' At 100 dpi the 850 by 1100 bitmap is a letter page of 8.5 by 11 inches, and the
            ' margin bounds run from 50 to 800 across the page.
            Page.SetResolution(100, 100)
            Using G As Graphics = Graphics.FromImage(Page)
                G.Clear(Color.White)
                Dim Args As New PrintPageEventArgs(G, New Rectangle(50, 100, 750, 900), New Rectangle(0, 0, 850, 1100), Main.EarnStatementPrintDocument.DefaultPageSettings)
                GetType(altevia.PayBreezeII.PayBreeze).GetMethod("PrintDoc_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, New Object() {Main.EarnStatementPrintDocument, Args})
            End Using
            ' At 32 bits per pixel an 850-pixel row takes 3,400 bytes, so the rows sit end to end
            ' and pixel (x, y) is at index y * 850 + x.
            Dim Bits As Imaging.BitmapData = Page.LockBits(New Rectangle(0, 0, 850, 1100), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
            Dim Pixels(850 * 1100 - 1) As Integer
            Runtime.InteropServices.Marshal.Copy(Bits.Scan0, Pixels, 0, Pixels.Length)
            Page.UnlockBits(Bits)
            Return Pixels
        End Using
    End Function

    ''' <summary>
    ''' The positions of the dark pixels in rows Top to Bottom.
    ''' </summary>
    Private Shared Function Ink(ByVal Pixels As Integer(), ByVal Top As Integer, ByVal Bottom As Integer) As String
        Dim Found As New System.Text.StringBuilder
        ' Covers whole rows from Top through Bottom. The found positions are absolute indices, so
        ' two equal strings mean the same ink in the same places.
        For P As Integer = Top * 850 To Bottom * 850 + 849
            ' In a 32bpp ARGB integer the low byte is blue; a value below 128 counts as dark.
            If (Pixels(P) And &HFF) < 128 Then Found.Append(P).Append(" "c)
        Next
        Return Found.ToString
    End Function

    <Fact>
    Public Sub StatementPageShowsThePayeeAndTheNetPay()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            SetPaycheck("Jane Doe", "40", "Dues", "12.50")
            Dim Named As Integer() = RenderStatement(Main)
            ' Three renders: with a name, without one, and without one at 30 hours, which changes
            ' only the pay.
            pbGlobal.gPayee.Name = ""
            Dim Unnamed As Integer() = RenderStatement(Main)
            SetPaycheck("", "30", "Dues", "12.50")
            Dim LessPaid As Integer() = RenderStatement(Main)
            Assert.NotEqual(Ink(Named, 0, 1099), Ink(Unnamed, 0, 1099))
            ' Net pay is the last line printed: it ends on the same row and differs with the pay.
            Dim Last As Integer = 1099
            ' Walks up from the bottom row to the lowest inked row of the unnamed page; this
            ' assumes the page has some ink.
            Do While Ink(Unnamed, Last, Last) = ""
                Last -= 1
            Loop
            ' The lower-paid page ends on that same row, while its last 13 rows differ, which fits
            ' net pay being the last line.
            Assert.Equal("", Ink(LessPaid, Last + 1, 1099))
            Assert.NotEqual("", Ink(LessPaid, Last, Last))
            Assert.NotEqual(Ink(Unnamed, Last - 12, Last), Ink(LessPaid, Last - 12, Last))
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MemAddSumsThePaychecksAndMemDisplayPrintsTheSummary()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Pdfs As Integer = PdfCount()
        Dim Taxes As New List(Of Double)
        Dim AddTaxes As Action = Sub()
                                     Dim i As Integer = 0
                                     ' Both lists are cast to Object so they can be joined. Each
                                     ' tax is added into the slot at its position, federal taxes
                                     ' first and then state taxes, and the list grows on the first
                                     ' call.
                                     For Each Tax As Altevia.TaxEngine.pbInterfaces.ITax In pbGlobal.gEngine.FedTaxObj.EmployeeTaxes.Cast(Of Object).Concat(pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Cast(Of Object))
                                         If Taxes.Count = i Then Taxes.Add(0)
                                         Taxes(i) += Tax.Tax
                                         i += 1
                                     Next
                                 End Sub
        Try
            ' Clearing the global summary makes the first MemAdd start a new one.
            pbGlobal.gSummary = Nothing
            SetPaycheck("Jane Doe", "40", "Dues", "12.50")
            AddTaxes()
            Main.MemAddToolStripButton.PerformClick()
            SetPaycheck("Jane Doe", "30", "Dues", "10.00")
            AddTaxes()
            ' The second paycheck is added through the menu item, so both ways of adding are
            ' exercised.
            Main.MemAddToolStripMenuItem.PerformClick()
            With pbGlobal.gSummary
                Assert.Equal(2, .Count)
                Assert.Equal("Regular", .EarnList.Single.Desc)
                ' 40 and 30 hours at 25 give 1,750 over 70 hours, and the dues add up to 12.50 +
                ' 10.00 = 22.50. Each list has a single line because both paychecks use the same
                ' descriptions.
                Assert.Equal(1750.0, .EarnList.Single.Amt)
                Assert.Equal(70.0, .EarnList.Single.Hrs)
                Assert.Equal(25.0, .EarnList.Single.Rate)
                Assert.Equal("Dues", .DedList.Single.Desc)
                Assert.Equal(22.5, .DedList.Single.Amt)
                ' The summary's federal and state tax amounts must equal, in order, the per-tax
                ' sums collected from the engine after each paycheck.
                Assert.Equal(Taxes, .FedTaxes.Concat(.StateTaxes).Select(Function(t) t.Amt))
            End With
            Dim Shown As String = Nothing
            WhenShown(Of SummaryForm)(Sub(F)
                                          Shown = F.CountToolStripLabel.Text
                                          F.PrintToolStripButton.PerformClick()
                                          F.ContinueToolStripButton.PerformClick()
                                      End Sub, Sub() Main.MemDisplayToolStripButton.PerformClick())
            Assert.Equal("2", Shown)
            ' The summary form printed once, so exactly one new PDF is expected.
            AssertPrinted(Pdfs, 1)
        Finally
            pbGlobal.gSummary = Nothing
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MemDisplayPreviewsTheSummaryEachTimeAndPrintsOnlyWhenAsked()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Pages As New List(Of Integer)
        ' The preview control keeps its pages in the non-public page_infos field, which is read by
        ' reflection after Refresh.
        Dim PageInfos As FieldInfo = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            pbGlobal.gSummary = Nothing
            SetPaycheck("Jane Doe", "40", "Dues", "12.50")
            Main.MemAddToolStripButton.PerformClick()
            ' Opened, opened and printed, opened after the print: each preview holds the page.
            For Each PrintIt As Boolean In {False, True, False}
                WhenShown(Of SummaryForm)(Sub(F)
                                              F.PrintPreviewControl1.Refresh()
                                              Pages.Add(DirectCast(PageInfos.GetValue(F.PrintPreviewControl1), Array).Length)
                                              If PrintIt Then F.PrintToolStripButton.PerformClick()
                                              F.ContinueToolStripButton.PerformClick()
                                          End Sub, Sub() Main.MemDisplayToolStripButton.PerformClick())
            Next
            ' Each of the three showings holds exactly one page, including the one after a print.
            Assert.Equal({1, 1, 1}, Pages)
        Finally
            pbGlobal.gSummary = Nothing
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrintPrintsTheCopiesSetOnTheOutputPage()
        Dim Mode As Integer = Settings.OutputMode, Copies As Integer = Settings.CopyCount
        Dim Main As altevia.PayBreezeII.PayBreeze = StartWithPaycheck()
        Dim Pdfs As Integer = PdfCount()
        Try
            WhenShown(Of SettingsDialog)(Sub(D)
                                             ' The output settings sit on tab 4. There the test
                                             ' picks printer-only output and 2 copies, then
                                             ' confirms the dialog.
                                             D.PagesTabControl.SelectedIndex = 4
                                             D.SetOutput.OutputRadioButtons(pbGlobal.OutputOptions.pbPrinterOnly).Checked = True
                                             D.SetOutput.CopiesNumericUpDown.Value = 2
                                             D.OK_Button.PerformClick()
                                         End Sub, Sub() Main.SettingsToolStripMenuItem.PerformClick())
            Main.PrintEarningsStatementToolStripMenuItem.PerformClick()
            AssertPrinted(Pdfs, 1)
            ' Takes the newest PDF and counts its page objects. The \b after Page leaves out
            ' "/Pages", so 2 copies give 2 matches.
            Dim Pdf As String = IO.Directory.GetFiles(PdfFolder, "*.pdf").OrderBy(Function(F) IO.File.GetLastWriteTime(F)).Last
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(Pdf), "/Type\s*/Page\b").Count)
        Finally
            Settings.OutputMode = Mode
            Settings.CopyCount = Copies
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FileOutputFilesEachMemoLineAsOneMemoRecord()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Path As String = IO.Path.GetTempFileName()
        IO.File.Delete(Path)
        Try
            SetPaycheck("Jane Doe", "40", "Dues", "12.50")
            Dim Editor As New pbRichTextBox
            Editor.rtb.Text = "First line" & vbLf & "Second line"
            ' The memo is the editor's Text, two lines split by a line feed.
            pbGlobal.gPayee.Memo = Editor.Text
            PrintAndAppend(Main, Path)
            ' Each memo line is written as its own tab-separated record with the first field "8",
            ' the SSN and "Memo". Only records starting with "8" are compared.
            Assert.Equal({"8" & vbTab & "123-45-6789" & vbTab & "Memo" & vbTab & "First line", "8" & vbTab & "123-45-6789" & vbTab & "Memo" & vbTab & "Second line"},
                         IO.File.ReadAllLines(Path).Where(Function(L) L.StartsWith("8")))
        Finally
            Main.Close()
            IO.File.Delete(Path)
        End Try
    End Sub

    <Fact>
    Public Sub ImportOfAnEmptyFileSaysTheFileIsEmpty()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        ' The temp file is left in place with nothing in it, so the import finds an empty file.
        Dim Path As String = IO.Path.GetTempFileName()
        Dim Shown As String = Nothing
        ' The message box form and its text field are non-public, so both are reached by
        ' reflection. The answer reads the message and then closes the box.
        Dim Box As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Dim Answer As Action(Of Form) = Sub(F)
                                            Shown = CStr(Box.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F))
                                            F.Close()
                                        End Sub
        Try
            Dim Opener As Action = Sub() AnswerFileDialog(Main.InFileDialog, Path, Sub() Main.ImportFileToolStripMenuItem.PerformClick())
            ' The opener answers the file dialog, and the import then shows the message box that
            ' the answer handles.
            GetType(ProgramStart).GetMethod("WhenShown", BindingFlags.NonPublic Or BindingFlags.Static).MakeGenericMethod(Box).Invoke(Nothing, New Object() {Answer, Opener})
            Assert.Equal("The import file you selected is empty.", Shown)
        Finally
            Main.Close()
            IO.File.Delete(Path)
        End Try
    End Sub

    <Fact>
    Public Sub PrintFormPrintsTheWindowAndCaptureFormCopiesIt()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Dim Pdfs As Integer = PdfCount()
        Try
            ' The page-setup dialog for the window printout is accepted, and its Document must be
            ' the form's print document.
            AcceptDialog(Sub() Main.FormPageToolStripMenuItem.PerformClick())
            Assert.Same(Main.FormPrintDocument, Main.PageSetupDialog1.Document)
            Main.PrintFormToolStripMenuItem.PerformClick()
            AssertPrinted(Pdfs, 1)
            Main.CaptureFormToolStripMenuItem.PerformClick()
            ' Capturing the window puts its image on the clipboard.
            Assert.True(Clipboard.ContainsImage())
        Finally
            Main.Close()
        End Try
    End Sub
End Class
