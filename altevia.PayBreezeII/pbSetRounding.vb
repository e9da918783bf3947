Option Compare Text

''' <summary>
''' Settings page for whole-dollar rounding: the states of gValidStates, checked where rounding
''' applies.
''' </summary>
Public Class pbSetRounding
    Inherits UserControl
    Implements ISettings

    Public StatesCheckedListBox As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}

    Public Sub New()
        Controls.Add(StatesCheckedListBox)
        Controls.Add(New Label With {.Text = "Round withholding to whole dollars in:", .Dock = DockStyle.Top})
        For Each Abr As String In gValidStates.Keys
            StatesCheckedListBox.Items.Add(New Tuple With {.Abr = Abr, .Name = gValidStates(Abr).Name})
        Next
        Reset()
    End Sub

    ''' <summary>
    ''' The default list, like the saved one, is read as ConfigureRounding reads it: "Not" leaves
    ''' each state's RoundingApplies as it is.
    ''' </summary>
    Public Sub Defaults() Implements ISettings.Defaults
        Dim Rounded As String = SettingsDialog.DefaultOf("RoundedStates")
        For i As Integer = 0 To StatesCheckedListBox.Items.Count - 1
            Dim Abr As String = DirectCast(StatesCheckedListBox.Items(i), Tuple).Abr
            If Rounded = "Not" Then
                StatesCheckedListBox.SetItemChecked(i, gValidStates(Abr).RoundingApplies)
            Else
                StatesCheckedListBox.SetItemChecked(i, Array.IndexOf(Split(Rounded, ","), Abr) >= 0)
            End If
        Next
    End Sub

    Public Sub Reset() Implements ISettings.Reset
        For i As Integer = 0 To StatesCheckedListBox.Items.Count - 1
            StatesCheckedListBox.SetItemChecked(i, gValidStates(DirectCast(StatesCheckedListBox.Items(i), Tuple).Abr).RoundingApplies)
        Next
    End Sub

    ''' <summary>
    ''' A state as the tax-table picker lists it: abbreviation, and the name the list shows.
    ''' </summary>
    Friend Class Tuple
        Inherits TaxTables.Tuple
    End Class
End Class
