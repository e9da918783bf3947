Option Compare Text

''' <summary>
''' The base of the older output windows (TaxTables): its OK and Cancel buttons sit along the top,
''' and a derived window docks its own controls below them.
''' </summary>
Public Class BaseOutput

End Class
