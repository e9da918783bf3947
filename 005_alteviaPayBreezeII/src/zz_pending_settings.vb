' TEMPORARY declarations so the program compiles while its forms are written.
Public Class pbSetScreen : Inherits UserControl
Public FontNumericUpDown As New NumericUpDown, ApplyLimitsCheckBox As New CheckBox, BoldRadioButton As New RadioButton, PreTaxNumericUpDown As New NumericUpDown, AllowCalcedDedCheckBox As New CheckBox
End Class
Public Class pbSetRounding : Inherits UserControl
Public StatesCheckedListBox As New CheckedListBox
Public Class Tuple
Public Abr As String
End Class
End Class
Public Class pbSetReset : Inherits UserControl
Public ResetOnPrintCheckBox, EarnDescCheckBox, EarnHrsCheckBox, EarnRateCheckBox, DedDescCheckBox, DedAmtCheckBox, FedCheckBox, StateCheckBox As New CheckBox
End Class
Public Class pbSetOutput : Inherits UserControl
Friend OutPutMode As pbGlobal.OutputOptions
Friend FileMode As pbGlobal.FileOptions
Public CopiesNumericUpDown As New NumericUpDown
End Class
Public Class pbSetCompany : Inherits UserControl
Public GrossUpTextBox, NameTextBox, Addr1TextBox, Addr2TextBox, CityTextBox, StateTextBox As New TextBox
Public ZipMaskedTextBox As New MaskedTextBox
End Class
Public Class SettingsDialog : Inherits Form
Public SetScreen As pbSetScreen, SetCompany As pbSetCompany, SetReset As pbSetReset, SetOutput As pbSetOutput, SetRounding As pbSetRounding
End Class
