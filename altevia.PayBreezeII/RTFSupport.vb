Option Compare Text

Friend Module RTFSupport
    ''' <summary>
    ''' Draws the characters CharFrom up to CharTo of the box's text, in the box's font, from y down
    ''' within the page margins, and moves y below what was drawn.
    ''' </summary>
    Friend Sub RichTextBoxPrint(ByVal rtb As RichTextBox, ByVal CharFrom As Integer, ByVal CharTo As Integer, ByVal e As Printing.PrintPageEventArgs, ByRef y As Single)
        If y >= e.MarginBounds.Bottom Then Exit Sub
        Dim Text As String = rtb.Text.Substring(CharFrom, CharTo - CharFrom)
        Dim Area As New RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, e.MarginBounds.Bottom - y)
        Dim Used As SizeF = e.Graphics.MeasureString(Text, rtb.Font, Area.Size)
        e.Graphics.DrawString(Text, rtb.Font, Brushes.Black, Area)
        y += Used.Height
    End Sub
End Module
