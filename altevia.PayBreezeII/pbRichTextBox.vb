Option Compare Text

''' <summary>
''' A rich text editor for the memo. Text is the memo as RTF, the form the earnings statements load
''' with SelectedRtf; an empty editor gives "", so no memo is printed or filed.
''' </summary>
Public Class pbRichTextBox
    Inherits UserControl

    Public rtb As New RichTextBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Me.Controls.Add(rtb)
    End Sub

    Public Overrides Property Text() As String
        Get
            If rtb.TextLength = 0 Then Return ""
            Return rtb.Rtf
        End Get
        Set(ByVal value As String)
            If value = "" Then
                rtb.Clear()
            Else
                rtb.Rtf = value
                ' Mono reads the closing \par as one more line break; it is dropped, or the memo
                ' would gain a blank line each time it is loaded.
                If rtb.Text.EndsWith(vbLf) Then
                    rtb.Select(rtb.TextLength - 1, 1)
                    rtb.SelectedText = ""
                End If
            End If
        End Set
    End Property
End Class
