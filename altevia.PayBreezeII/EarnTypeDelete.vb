''' <summary>
''' Form that shows the AutoCompleteList of pbGlobal.gEarnTypes as unchecked entries, removes each
''' checked description from gEarnTypes, then refills the list from AutoCompleteList.
''' </summary>
Public Class EarnTypeDelete
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pbGlobal.ChangeFont(Me, pbGlobal.gCurrentFont)
        For Each e As String In pbGlobal.gEarnTypes.AutoCompleteList
            DescCheckedListBox.Items.Add(e, False)
        Next
    End Sub


    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        ' With nothing checked, nothing is removed and the list is not rebuilt.
        If DescCheckedListBox.CheckedItems.Count = 0 Then Exit Sub
        For Each item In DescCheckedListBox.CheckedItems
            pbGlobal.gEarnTypes.Remove(item.ToString)
        Next
        ' Rebuilding from gEarnTypes shows what remains and clears all checks.
        DescCheckedListBox.Items.Clear()
        For Each desc As String In pbGlobal.gEarnTypes.AutoCompleteList
            DescCheckedListBox.Items.Add(desc, False)
        Next
    End Sub

End Class
