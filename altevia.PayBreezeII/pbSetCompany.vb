Option Compare Text

''' <summary>
''' Settings page for the company printed on the earnings statement, and the gross-up line's
''' description.
''' </summary>
Public Class pbSetCompany
    Inherits UserControl
    Implements ISettings

    Public NameTextBox, Addr1TextBox, Addr2TextBox, CityTextBox, StateTextBox, GrossUpTextBox As New TextBox
    Public ZipMaskedTextBox As New MaskedTextBox With {.Mask = "00000"}

    Public Sub New()
        Dim Table As TableLayoutPanel = SettingsDialog.PageTable(Me)
        SettingsDialog.AddRow(Table, "Name:", NameTextBox)
        SettingsDialog.AddRow(Table, "Address:", Addr1TextBox)
        SettingsDialog.AddRow(Table, "", Addr2TextBox)
        SettingsDialog.AddRow(Table, "City:", CityTextBox)
        SettingsDialog.AddRow(Table, "State:", StateTextBox)
        SettingsDialog.AddRow(Table, "Zip:", ZipMaskedTextBox)
        SettingsDialog.AddRow(Table, "Gross up line:", GrossUpTextBox)
        Reset()
    End Sub

    Public Sub Defaults() Implements ISettings.Defaults
        NameTextBox.Text = SettingsDialog.DefaultOf("CompanyName")
        Addr1TextBox.Text = SettingsDialog.DefaultOf("CompanyAddr1")
        Addr2TextBox.Text = SettingsDialog.DefaultOf("CompanyAddr2")
        CityTextBox.Text = SettingsDialog.DefaultOf("CompanyCity")
        StateTextBox.Text = SettingsDialog.DefaultOf("CompanyState")
        ZipMaskedTextBox.Text = SettingsDialog.DefaultOf("CompanyZip")
        GrossUpTextBox.Text = SettingsDialog.DefaultOf("GrossUpLineDesc")
    End Sub

    ''' <summary>
    ''' The company is read from gPayer, which holds it from the start and is saved to the
    ''' settings when the main window closes.
    ''' </summary>
    Public Sub Reset() Implements ISettings.Reset
        NameTextBox.Text = gPayer.Name
        Addr1TextBox.Text = gPayer.Addr1
        Addr2TextBox.Text = gPayer.Addr2
        CityTextBox.Text = gPayer.City
        StateTextBox.Text = gPayer.State
        ZipMaskedTextBox.Text = gPayer.Zip
        GrossUpTextBox.Text = My.MySettings.Default.GrossUpLineDesc
    End Sub
End Class
