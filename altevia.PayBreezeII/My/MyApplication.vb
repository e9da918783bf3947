Namespace My
    Partial Class MyApplication
        ''' <summary>
        ''' Runs for any exception no other code catches; the user first sees only the message, then
        ''' the full details are put on the clipboard for reporting.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal ex As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim s As String = "A unhandled exception has occured.  Please contact PayBreeze support with the following information."
            s += vbCrLf
            s += ex.Exception.Message
            MsgBox(s, MsgBoxStyle.OkOnly, "Unhandeled Exception")
            ' This runs only after the first box is dismissed, so the clipboard is filled before
            ' the next box says to paste it.
            My.Computer.Clipboard.SetText(ex.Exception.ToString + vbCrLf + "Stack Trace:" + vbCrLf + ex.Exception.StackTrace)
            s = "A stack trace has been put on the clipboard.  Please paste it ([Ctrl]-V) into an email and send to support@helpdesk.example"
            s += vbCrLf + "Please include other infromation like state, local tax name, Catalog Revision (if not the current one) etc."
            MsgBox(s, MsgBoxStyle.OkOnly, "")
        End Sub

    End Class
End Namespace
