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
Public Class pbYTD : Inherits UserControl : End Class
Public Class pbRichTextBox : Inherits UserControl
Public rtb As New RichTextBox
End Class
Public Class BaseOutput : Inherits Form
Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean) 
End Sub
End Class
Public Class SettingsDialog : Inherits Form
Public SetScreen As pbSetScreen, SetCompany As pbSetCompany, SetReset As pbSetReset, SetOutput As pbSetOutput, SetRounding As pbSetRounding
End Class
Public Class Employee : Inherits Form : End Class
Public Class Analyse401 : Inherits Form
Public Sub New(e As Altevia.TaxEngine.Wrapper.TaxWrapper)
End Sub
End Class
Public Class RevHist : Inherits Form
Public RevHistLoaded As Boolean
End Class
Public Class Revisions : Inherits Form
Public Class Node
Public impdate As Date, Rev As String
End Class
Public selectednode As Node
End Class
Public Class OtherPayPeriodDialog : Inherits Form
Public QuantityTextBox As New TextBox, Quantity As Double, Units As Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits
End Class
Public Module RTFSupport
Public Sub RichTextBoxPrint(r As RichTextBox, a As Integer, b As Integer, e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
End Sub
End Module
