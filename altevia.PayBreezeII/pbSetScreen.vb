Option Compare Text

''' <summary>
''' Settings page for the screen: the font number and style, the 401(k) limits, the number of
''' pre-tax plans shown and the calculated deductions.
''' </summary>
Public Class pbSetScreen
    Inherits UserControl
    Implements ISettings

    ''' <summary>
    ''' Font numbers 6 to 16 stand for gRealFntSizes(0) to gRealFntSizes(10).
    ''' </summary>
    Public FontNumericUpDown As New NumericUpDown With {.Minimum = 6, .Maximum = 16}
    Public RegularRadioButton As New RadioButton With {.Text = "Regular", .AutoSize = True}
    Public BoldRadioButton As New RadioButton With {.Text = "Bold", .AutoSize = True}
    ''' <summary>
    ''' Pre-tax plans shown, two to a line, so the main window shows half this many lines.
    ''' </summary>
    Public PreTaxNumericUpDown As New NumericUpDown With {.Minimum = 0, .Maximum = 6, .Increment = 2}
    Public ApplyLimitsCheckBox As New CheckBox With {.Text = "Apply 401(k) Limits", .AutoSize = True}
    Public AllowCalcedDedCheckBox As New CheckBox With {.Text = "Allow calculated deductions", .AutoSize = True}

    Public Sub New()
        Dim Table As TableLayoutPanel = SettingsDialog.PageTable(Me)
        Dim Style As New FlowLayoutPanel With {.AutoSize = True}
        Style.Controls.AddRange(New Control() {RegularRadioButton, BoldRadioButton})
        SettingsDialog.AddRow(Table, "Font size:", FontNumericUpDown)
        SettingsDialog.AddRow(Table, "Font style:", Style)
        SettingsDialog.AddRow(Table, "Pre-tax plans:", PreTaxNumericUpDown)
        SettingsDialog.AddRow(Table, "", ApplyLimitsCheckBox)
        SettingsDialog.AddRow(Table, "", AllowCalcedDedCheckBox)
        Reset()
    End Sub

    ''' <summary>
    ''' The saved font has no default value of its own; DeftFont is the program's default font.
    ''' </summary>
    Public Sub Defaults() Implements ISettings.Defaults
        ShowFont(My.MySettings.Default.DeftFont)
        PreTaxNumericUpDown.Value = 2 * CInt(SettingsDialog.DefaultOf("PreTaxLineCount"))
        ApplyLimitsCheckBox.Checked = CBool(SettingsDialog.DefaultOf("Apply401kLimits"))
        AllowCalcedDedCheckBox.Checked = CBool(SettingsDialog.DefaultOf("UsingCalcDeductions"))
    End Sub

    Public Sub Reset() Implements ISettings.Reset
        With My.MySettings.Default
            ShowFont(.CurFont)
            PreTaxNumericUpDown.Value = 2 * .PreTaxLineCount
            ApplyLimitsCheckBox.Checked = .Apply401kLimits
            AllowCalcedDedCheckBox.Checked = .UsingCalcDeductions
        End With
    End Sub

    ''' <summary>
    ''' Shows the font number whose real size is nearest the font's size, and its style.
    ''' </summary>
    Private Sub ShowFont(ByVal Fnt As Font)
        Dim Nearest As Integer = 0
        For i As Integer = 1 To gRealFntSizes.Length - 1
            If Math.Abs(gRealFntSizes(i) - Fnt.Size) < Math.Abs(gRealFntSizes(Nearest) - Fnt.Size) Then Nearest = i
        Next
        FontNumericUpDown.Value = Nearest + 6
        BoldRadioButton.Checked = Fnt.Bold
        RegularRadioButton.Checked = Not Fnt.Bold
    End Sub
End Class
