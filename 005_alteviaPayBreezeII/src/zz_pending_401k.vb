' TEMPORARY declarations so the program compiles while its forms are written.
Public Class Analyse401 : Inherits Form
Public Sub New(e As Altevia.TaxEngine.Wrapper.TaxWrapper)
End Sub
End Class
