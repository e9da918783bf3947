Option Compare Text

''' <summary>
''' Settings page for where earnings statements go, what to do with an output file that exists,
''' and the number of copies.
''' </summary>
Public Class pbSetOutput
    Inherits UserControl
    Implements ISettings

    ''' <summary>
    ''' One button per pbGlobal.OutputOptions value, in the enumeration's order.
    ''' </summary>
    Public OutputRadioButtons() As RadioButton = {New RadioButton With {.Text = "Printer only"}, New RadioButton With {.Text = "File only"}, New RadioButton With {.Text = "Printer and file"}}
    ''' <summary>
    ''' One button per pbGlobal.FileOptions value, in the enumeration's order.
    ''' </summary>
    Public FileRadioButtons() As RadioButton = {New RadioButton With {.Text = "Give an error"}, New RadioButton With {.Text = "Append"}, New RadioButton With {.Text = "Overwrite"}}
    ''' <summary>
    ''' Shows where earnings statements go, what happens to an output file that already exists, and
    ''' the number of copies, as two radio-button groups and a copies spinner. Reset loads the saved
    ''' settings and Defaults loads the default values. Both go through ShowValues, which uses each
    ''' stored integer as an index into its button array. OutPutMode and FileMode turn the checked
    ''' button's index back into the enumeration value.
    ''' </summary>
    Public CopiesNumericUpDown As New NumericUpDown With {.Minimum = 1}

    Public Sub New()
        Dim Table As TableLayoutPanel = SettingsDialog.PageTable(Me)
        SettingsDialog.AddRow(Table, "Output to:", Group(OutputRadioButtons))
        SettingsDialog.AddRow(Table, "If the file exists:", Group(FileRadioButtons))
        SettingsDialog.AddRow(Table, "Copies:", CopiesNumericUpDown)
        Reset()
    End Sub

    ''' <summary>
    ''' Radio buttons that share a container uncheck one another. Each array therefore gets its own
    ''' panel, so choosing an output target leaves the file choice alone.
    ''' </summary>
    Private Function Group(ByVal Buttons() As RadioButton) As FlowLayoutPanel
        Dim Panel As New FlowLayoutPanel With {.AutoSize = True}
        For Each B As RadioButton In Buttons
            B.AutoSize = True
        Next
        Panel.Controls.AddRange(Buttons)
        Return Panel
    End Function

    Friend ReadOnly Property OutPutMode() As pbGlobal.OutputOptions
        Get
            ' FindIndex returns the position of the checked button, for example 2 for "Printer and
            ' file". If no button is checked it returns -1, and that is cast as it is.
            Return CType(Array.FindIndex(OutputRadioButtons, Function(B) B.Checked), pbGlobal.OutputOptions)
        End Get
    End Property

    Friend ReadOnly Property FileMode() As pbGlobal.FileOptions
        Get
            Return CType(Array.FindIndex(FileRadioButtons, Function(B) B.Checked), pbGlobal.FileOptions)
        End Get
    End Property

    Public Sub Defaults() Implements ISettings.Defaults
        ShowValues(CInt(SettingsDialog.DefaultOf("OutputMode")), CInt(SettingsDialog.DefaultOf("FileMode")), CInt(SettingsDialog.DefaultOf("CopyCount")))
    End Sub

    Public Sub Reset() Implements ISettings.Reset
        With My.MySettings.Default
            ShowValues(.OutputMode, .FileMode, .CopyCount)
        End With
    End Sub

    ''' <summary>
    ''' Every value is used as it stands. An index outside 0 to 2 fails at the array lookup, and a
    ''' copy count outside the spinner's range fails when Value is set.
    ''' </summary>
    Private Sub ShowValues(ByVal Output As Integer, ByVal IfExists As Integer, ByVal Copies As Integer)
        OutputRadioButtons(Output).Checked = True
        FileRadioButtons(IfExists).Checked = True
        CopiesNumericUpDown.Value = Copies
    End Sub
End Class
