' Lets the user tick deduction types and delete them from the shared gDedTypes collection, filling
' the list from its AutoCompleteList when the form is built and again after each delete.
Imports System.Collections.Generic
Public Class DedDelete
    Sub New()
        MyBase.New()
        InitializeComponent()
        ChangeFont(Me, gCurrentFont)
        For Each it$ In gDedTypes.AutoCompleteList
            DescCheckedListBox.Items.Add(it, False)
        Next
    End Sub

    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub DeleteButton_Click(sender As System.Object, e As System.EventArgs) Handles DeleteButton.Click
        If DescCheckedListBox.CheckedItems.Count = 0 Then Exit Sub

        For Each it In DescCheckedListBox.CheckedItems
            gDedTypes.Remove(it.ToString)
        Next
        ' Rebuilding from gDedTypes, rather than removing checked rows in place, makes the box
        ' show what the collection now holds, with nothing left checked.
        DescCheckedListBox.Items.Clear()
        For Each it$ In gDedTypes.AutoCompleteList
            DescCheckedListBox.Items.Add(it, False)
        Next
    End Sub
End Class
