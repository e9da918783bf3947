Option Compare Text

''' <summary>
''' Picks a tax catalog revision: one branch per available tax year, newest first, holding that
''' year's revisions. OK closes the dialog only with a revision chosen, which selectednode then
''' holds.
''' </summary>
Public Class Revisions

    ''' <summary>
    ''' A revision in the tree: its code and the date it was implemented.
    ''' </summary>
    Public Class Node
        Inherits TreeNode
        Public impdate As Date
        Public Rev As String

        Public Sub New(ByVal Revision As Altevia.TaxEngine.pbInterfaces.ICatalogRevision)
            MyBase.New(Revision.RevisionCode & "  effective " & Revision.EffectiveDate.ToShortDateString)
            impdate = Revision.ImplementationDate
            Rev = Revision.RevisionCode
        End Sub
    End Class

    Public selectednode As Node

    Private Sub Revisions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ListRevisions(gEngine.AllCatalogRevisions)
    End Sub

    ''' <summary>
    ''' AllRevisions holds one list per year, in the order of TaxWrapper.AvailableYears. The revision
    ''' in use starts selected.
    ''' </summary>
    Friend Sub ListRevisions(ByVal AllRevisions As List(Of List(Of Altevia.TaxEngine.pbInterfaces.ICatalogRevision)))
        Dim Years() As Integer = Altevia.TaxEngine.Wrapper.TaxWrapper.AvailableYears
        For i As Integer = 0 To AllRevisions.Count - 1
            Dim YearNode As TreeNode = RevisionsTreeView.Nodes.Add(CStr(Years(i)))
            For Each Revision As Altevia.TaxEngine.pbInterfaces.ICatalogRevision In AllRevisions(i)
                Dim RevNode As New Node(Revision)
                YearNode.Nodes.Add(RevNode)
                If Years(i) = SelectedYear AndAlso RevNode.Rev = TaxCatalogRevision Then RevisionsTreeView.SelectedNode = RevNode
            Next
        Next
        RevisionsTreeView.ExpandAll()
    End Sub

    Private Sub RevisionsTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles RevisionsTreeView.AfterSelect
        ' A year is no revision.
        OK_Button.Enabled = TypeOf e.Node Is Node
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        selectednode = DirectCast(RevisionsTreeView.SelectedNode, Node)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
