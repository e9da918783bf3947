' TEMPORARY declarations so the program compiles while its forms are written.
Public Class pbRichTextBox : Inherits UserControl
Public rtb As New RichTextBox
End Class
Public Class Employee : Inherits Form : End Class
Public Module RTFSupport
Public Sub RichTextBoxPrint(r As RichTextBox, a As Integer, b As Integer, e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
End Sub
End Module
