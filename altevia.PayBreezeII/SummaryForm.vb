Option Compare Text
Public Class SummaryForm
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Dim zoomTo As ToolStripMenuItem = Nothing
        ' Every zoom entry must be a ToolStripMenuItem; a separator or other item type here would
        ' fail the cast.
        For Each item As ToolStripMenuItem In ZoomToolStripDropDownButton.DropDownItems
            AddHandler item.Click, AddressOf Zoom
            If CStr(item.Tag) = "1.00" Then
                zoomTo = item
            End If
        Next
        'select 100%
        If zoomTo IsNot Nothing Then
            ' Goes through the click handler so the 100% entry also gets its check mark.
            Zoom(zoomTo, New EventArgs)
        End If
        CountToolStripLabel.Text = gSummary.Count.ToString
        ' Mono's preview keeps any status-dialog controller it finds on the document (an earlier
        ' preview's or Print's); a plain one lets this preview set its own.
        My.Forms.PayBreeze.SummaryEarnStatementPrintDocument.PrintController = New Printing.StandardPrintController
        PrintPreviewControl1.Document = My.Forms.PayBreeze.SummaryEarnStatementPrintDocument
    End Sub
    Private Sub PrintToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton.Click
        ' The preview leaves its own controller on the document; print through the default one.
        PrintPreviewControl1.Document.PrintController = New PrintControllerWithStatusDialog(New Printing.StandardPrintController)
        PrintPreviewControl1.Document.Print()
    End Sub
    Private Sub Zoom(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' Clicking the level already checked does nothing, so the zoom is not reapplied.
        If item.Checked Then
            'leave it alone.
        Else
            'clear the others
            ClearChecks()
            'implement the zoom
            Dim z As String = CStr(item.Tag)
            ' Under Option Compare Text this match ignores case.
            If z = "Auto" Then
                PrintPreviewControl1.AutoZoom = True
            Else
                ' Other tags must parse as numbers, e.g. "0.75" shows 75%.
                Dim zm As Double = CDbl(z)
                PrintPreviewControl1.Zoom = zm
            End If
            item.Checked = True
        End If
    End Sub
    Private Sub ClearChecks()
        For Each item As ToolStripMenuItem In ZoomToolStripDropDownButton.DropDownItems
            item.Checked = False
        Next
    End Sub

    Private Sub ClearToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ClearToolStripButton.Click
        'clear the list.
        gSummary = Nothing
        'then close the form
        Me.Close()
    End Sub

    Private Sub ContinueToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ContinueToolStripButton.Click
        Me.Close()
    End Sub
End Class
