Option Compare Text

''' <summary>
''' The revision history of the tax catalogs, read from pbRevisions.xml beside the program: one
''' row per revision under the pbRevHistHeader column labels.
''' </summary>
Public Class RevHist

    ''' <summary>
    ''' False when pbRevisions.xml is missing; the error has then been shown and the caller does not
    ''' show the window.
    ''' </summary>
    Public RevHistLoaded As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Dim FileName As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "pbRevisions.xml")
        If Not IO.File.Exists(FileName) Then
            GiveError(pbError.pbRevisionsMissing)
            Return
        End If
        RevisionsDataSet1.ReadXml(FileName)

        ' The columns follow the header: Revision, Jurisdiction, Effective, Comments. A missing
        ' value shows as an empty cell.
        With RevisionsDataSet1.Revisions
            Dim Columns() As DataColumn = {.RevisionColumn, .JurisdictionColumn, .EffectiveColumn, .CommentColumn}
            For Each Row As RevisionsDataSet.RevisionsRow In RevisionsDataSet1.Revisions
                RevTableLayoutPanel.RowCount += 1
                RevTableLayoutPanel.RowStyles.Add(New RowStyle(SizeType.AutoSize))
                For Col As Integer = 0 To Columns.Length - 1
                    Dim Cell As New Label With {.AutoSize = True, .Dock = DockStyle.Fill, .Text = Row(Columns(Col)).ToString}
                    RevTableLayoutPanel.Controls.Add(Cell, Col, RevTableLayoutPanel.RowCount - 1)
                Next
            Next
        End With
        RevHistLoaded = True
    End Sub

End Class
