' TEMPORARY declarations so the program compiles while its forms are written.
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
