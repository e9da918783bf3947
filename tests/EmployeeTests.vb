Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports altevia.PayBreezeII
Imports Xunit

Public Class EmployeeTests
    ''' <summary>
    ''' Turns plain text into the RTF markup a RichTextBox produces, so a test can store a memo the
    ''' way the memo editor holds it; the box is disposed once its Rtf has been read.
    ''' </summary>
    Private Shared Function RtfOf(ByVal Text As String) As String
        Using Box As New RichTextBox With {.Text = Text}
            Return Box.Rtf
        End Using
    End Function

    <Fact>
    Public Sub EmployeeOkStoresNameAndCheckNumberForTheStatement()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            ' The first action fills in and confirms the Employee dialog; the second opens it from
            ' the main window's menu.
            WhenShown(Of Employee)(Sub(Dialog)
                                       Dialog.NameTextBox.Text = "Pat Doe"
                                       Dialog.PrefixTextBox.Text = "A"
                                       Dialog.CheckNumNumericUpDown.Value = 1024
                                       Dialog.SuffixTextBox.Text = "X"
                                       Dialog.OkButton.PerformClick()
                                   End Sub, Sub() Main.EmployeeInfoToolStripMenuItem.PerformClick())
            Assert.Equal("Pat Doe", pbGlobal.gPayee.Name)
            ' The stored check number joins the prefix, the spinner value and the suffix with no
            ' separators: "A", 1024 and "X" give "A1024X".
            Assert.Equal("A1024X", pbGlobal.gPayee.CheckNumber)
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MemoDefaultsPutsBackTheMemoItOpenedWith()
        Dim Main As altevia.PayBreezeII.PayBreeze = StartMainWindow()
        Try
            ' The memo is set before the Employee dialog opens, so it is the memo the memo form
            ' starts with and the one Defaults should bring back.
            pbGlobal.gPayee.Memo = RtfOf("Paid on Friday")
            Dim AfterDefaults As String = ""
            WhenShown(Of Employee)(Sub(Dialog)
                                       ' The MemoForm appears only when the Employee dialog's Memo
                                       ' button is clicked, so its handler is set up inside the
                                       ' Employee dialog's handler.
                                       WhenShown(Of MemoForm)(Sub(Memo)
                                                                  Memo.MemoPbRichTextBox.rtb.Text = "Changed"
                                                                  Memo.DefaultsButton.PerformClick()
                                                                  ' Read right after Defaults and before "Kept" is
                                                                  ' typed, so it holds what Defaults restored.
                                                                  AfterDefaults = Memo.MemoPbRichTextBox.rtb.Text
                                                                  Memo.MemoPbRichTextBox.rtb.Text = "Kept"
                                                                  Memo.OkButton.PerformClick()
                                                              End Sub, Sub() Dialog.MemoButton.PerformClick())
                                       Dialog.OkButton.PerformClick()
                                   End Sub, Sub() Main.EmployeeInfoToolStripMenuItem.PerformClick())
            Assert.Equal("Paid on Friday", AfterDefaults)
            ' The memo is stored as RTF; loading it into a box gives back its plain text, and
            ' TrimEnd drops any trailing line break before the compare.
            Using Box As New RichTextBox With {.Rtf = pbGlobal.gPayee.Memo}
                Assert.Equal("Kept", Box.Text.TrimEnd())
            End Using
        Finally
            Main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RichTextBoxPrintDrawsTheMemoBelowY()
        Using Page As New Bitmap(850, 1100), G As Graphics = Graphics.FromImage(Page), Box As New RichTextBox
            G.Clear(Color.White)
            Box.SelectedRtf = RtfOf("Paid on Friday")
            ' Drawing starts at row 300; the asserts that follow rely on RichTextBoxPrint updating
            ' Y to the row below what it drew.
            Dim Y As Single = 300
            RTFSupport.RichTextBoxPrint(Box, 0, Box.TextLength, New PrintPageEventArgs(G, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing), Y)
            Assert.True(Y > 300)
            ' A row counts as inked when any of its 850 pixels has a red value below 128, which is
            ' dark on the white page; rows are checked from Top up to Bottom - 1.
            Dim Inked = Function(Top As Integer, Bottom As Integer) Enumerable.Range(Top, Bottom - Top).Any(
                Function(Row) Enumerable.Range(0, 850).Any(Function(Col) Page.GetPixel(Col, Row).R < 128))
            ' No ink above row 300 and none below the new Y: the memo fills exactly the band from
            ' the start row to the Y the method reports.
            Assert.False(Inked(0, 300))
            Assert.True(Inked(300, CInt(Y)))
            Assert.False(Inked(CInt(Y) + 1, 1100))
        End Using
    End Sub
End Class
