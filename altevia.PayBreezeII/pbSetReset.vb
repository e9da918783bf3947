Option Compare Text

''' <summary>
''' Settings page for what the Reset command clears or restores, and whether printing resets.
''' </summary>
Public Class pbSetReset
    Inherits UserControl
    Implements ISettings

    ''' <summary>
    ''' Shows eight check boxes: whether printing resets, and which earnings, deduction, federal and
    ''' state entries the Reset command clears or restores. Boxes and Names are parallel arrays.
    ''' Defaults and Reset walk them together by index, each box loading the setting of the same
    ''' name.
    ''' </summary>
    Public ResetOnPrintCheckBox As New CheckBox With {.Text = "Reset after printing"}
    Public EarnDescCheckBox As New CheckBox With {.Text = "Clear earnings descriptions"}
    Public EarnHrsCheckBox As New CheckBox With {.Text = "Clear earnings hours"}
    Public EarnRateCheckBox As New CheckBox With {.Text = "Clear earnings rates"}
    Public DedDescCheckBox As New CheckBox With {.Text = "Clear deduction descriptions"}
    Public DedAmtCheckBox As New CheckBox With {.Text = "Clear deduction amounts"}
    Public FedCheckBox As New CheckBox With {.Text = "Restore federal entries"}
    Public StateCheckBox As New CheckBox With {.Text = "Restore state entries"}

    Public Sub New()
        Dim Table As TableLayoutPanel = SettingsDialog.PageTable(Me)
        For Each Box As CheckBox In Boxes()
            Box.AutoSize = True
            ' The label is empty because each box's own text describes it.
            SettingsDialog.AddRow(Table, "", Box)
        Next
        Reset()
    End Sub

    ''' <summary>
    ''' The check boxes, each with its setting's name at the same index in Names.
    ''' </summary>
    Private Function Boxes() As CheckBox()
        Return New CheckBox() {ResetOnPrintCheckBox, EarnDescCheckBox, EarnHrsCheckBox, EarnRateCheckBox, DedDescCheckBox, DedAmtCheckBox, FedCheckBox, StateCheckBox}
    End Function
    ''' <summary>
    ''' This must keep the same length and order as Boxes. A box added without a name here makes the
    ''' loops run past the end of this array.
    ''' </summary>
    Private ReadOnly Names() As String = {"ResetOnPrint", "EarnDescClear", "EarnHrsClear", "EarnRateClear", "DedDescClear", "DedAmtClear", "FedRestore", "StateRestore"}

    Public Sub Defaults() Implements ISettings.Defaults
        Dim B() As CheckBox = Boxes()
        For i As Integer = 0 To B.Length - 1
            B(i).Checked = CBool(SettingsDialog.DefaultOf(Names(i)))
        Next
    End Sub

    Public Sub Reset() Implements ISettings.Reset
        Dim B() As CheckBox = Boxes()
        For i As Integer = 0 To B.Length - 1
            ' The setting is looked up by name, so each entry in Names must match a saved
            ' setting's name exactly.
            B(i).Checked = CBool(My.MySettings.Default(Names(i)))
        Next
    End Sub
End Class
