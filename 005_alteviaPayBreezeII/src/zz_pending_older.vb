' TEMPORARY declarations so the program compiles while its forms are written.
Public Class pbYTD : Inherits UserControl : End Class
Public Class BaseOutput : Inherits Form
Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean) 
End Sub
End Class
