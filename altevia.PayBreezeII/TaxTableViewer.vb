Option Compare Text

''' <summary>
''' Displays the tax tables
''' </summary>
Public Class TaxTableViewer
    Inherits PayBreezeII.BaseWin

#Region " Declarations "
    'Printer variables.
    Private DeftFont As New Font("Courier New", 8, FontStyle.Regular)
    Private MyFont As Font = CType(DeftFont.Clone, Font)
    Private mResults As New List(Of String)
    Private mListofResults As List(Of String())
    Private mIndex As Integer = 0
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Displays the results
    ''' </summary>
    ''' <param name="TheResults"></param>
    Public Sub New(ByVal TheResults As String())

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Keeps the raw lines for printing. A null array throws here, before any text is shown.
        mResults.AddRange(TheResults)

        Dim D As New Font(ResultsRichTextBox.Font.Name, My.Settings.CurFont.Size)

        ' Two points larger than the saved size, for example 8 becomes 10.
        Dim BoldFont As New Font(D.Name, CSng(D.Size + 2), FontStyle.Bold)
        ResultsRichTextBox.Font = BoldFont

        'Add each item to the text box
        For Each Str As String In TheResults
            If Str.StartsWith("**") Then
                ResultsRichTextBox.SelectionFont = BoldFont
                ResultsRichTextBox.SelectionColor = Color.Green
                ResultsRichTextBox.AppendText(Str + vbCrLf)
            Else
                ' Appending at the end uses the current selection colour, so black must be reset
                ' or the green carries over.
                ResultsRichTextBox.SelectionColor = Color.Black
                ResultsRichTextBox.AppendText(Str + vbCrLf)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Call this With a list of results. Each line of results can be For different tax tables.
    ''' </summary>
    ''' <param name="TheResults"></param>
    Public Sub New(ByVal TheResults As List(Of String()))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim D As New Font(ResultsRichTextBox.Font.Name, My.Settings.CurFont.Size)

        Dim BoldFont As New Font(D.Name, CSng(D.Size + 2), FontStyle.Bold)
        ResultsRichTextBox.Font = BoldFont

        'Add each item to the text box
        For Each Row As String() In TheResults
            ' Rows are flattened in order into one print list.
            mResults.AddRange(Row)
        For Each Str As String In Row
            If Str.StartsWith("**") Then
                    ResultsRichTextBox.SelectionFont = BoldFont
                    ResultsRichTextBox.SelectionColor = Color.Green
                    ResultsRichTextBox.AppendText(Str + vbCrLf)
            Else
                    ResultsRichTextBox.SelectionColor = Color.Black
                    ResultsRichTextBox.AppendText(Str + vbCrLf)
            End If
        Next
        Next
    End Sub
#End Region

#Region " Toolbar "

    Private Sub CopyToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        'Copy the output to the clipboard.
        ResultsRichTextBox.Select(0, ResultsRichTextBox.TextLength)
        ResultsRichTextBox.Copy()
        ' Clears the select-all so the text is not left highlighted.
        ResultsRichTextBox.Select(0, 0)
    End Sub

#End Region

#Region " Printing "

    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        'If the user has specified a default printer then use it.
        If My.Settings.PrinterName <> "" Then
            PrintDocument1.PrinterSettings.PrinterName = My.Settings.PrinterName
        End If

        'Print the document
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' PrintPage resumes at mIndex, so it must start at zero or a second print would begin
        ' where the last one stopped.
        mIndex = 0
        PrintDocument1.Print()


    End Sub
    ''' <summary>
    ''' Prints the raw lines in MyFont and black, so the bold green heading styling is not printed.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim h As Graphics = e.Graphics

        Dim LineX As Single = e.MarginBounds.Left
        Dim LineY As Single = e.MarginBounds.Top
        Dim LineHt As Single = MyFont.GetHeight(h)
        Dim LineCnt As Integer
        Dim OffsetY As Single = 0

        'Calculate the number of lines that will fit on one page.
        Dim lpp As New Integer
        ' Lines per page is the margin height over the line height, rounded by CInt. For example,
        ' 650 / 12.5 = 52 lines.
        lpp = CInt(CSng(e.MarginBounds.Height / LineHt))

        LineCnt = 0

        'Keep printing until we run out of lines or fill the page.
        While mIndex < mResults.Count AndAlso LineCnt < lpp

            'Draw the string
            h.DrawString(mResults(mIndex), MyFont, Brushes.Black, LineX, LineY)
            LineY += LineHt
            LineCnt += 1
            mIndex += 1

        End While

        'Should we indicate that there is another page to be printed?
        If mIndex < mResults.Count Then
            ' This makes PrintDocument raise PrintPage again, continuing from the first line not
            ' yet drawn.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

#End Region

End Class
