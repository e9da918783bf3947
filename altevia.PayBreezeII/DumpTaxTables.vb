''' <summary>
''' A dialog where the user checks states from gValidStates, with buttons to check or clear every
''' entry, and closes with OK or Cancel as its DialogResult; the states are listed in the Load
''' handler, not the constructor.
''' </summary>
Public Class DumpTaxTables
    Sub New()
        MyBase.New()
		InitializeComponent()
        AddEventHandlers(Me)
        ChangeFont(Me, My.Settings.CurFont)
    End Sub

    Private Sub DumpTaxTables_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' DisplayMember makes the box show each state object's Name property, while each item
        ' stays the object itself.
        StatesCheckedListBox.DisplayMember = "Name"
        StatesCheckedListBox.ValueMember = "Id"
        Dim idx%
        For Each it In gValidStates.Values
            idx = StatesCheckedListBox.Items.Add(it)
        Next
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub MarkAllButton_Click(sender As System.Object, e As System.EventArgs) Handles MarkAllButton.Click
		' The loop walks indexes because SetItemChecked takes a position, and it runs zero times
		' on an empty list.
		For intind = 0 To StatesCheckedListBox.Items.Count - 1
            StatesCheckedListBox.SetItemChecked(intind, True)
        Next
    End Sub

    Private Sub ClearAllButton_Click(sender As System.Object, e As System.EventArgs) Handles ClearAllButton.Click
		For intind = 0 To StatesCheckedListBox.Items.Count - 1
            StatesCheckedListBox.SetItemChecked(intind, False)
        Next
	End Sub
End Class
