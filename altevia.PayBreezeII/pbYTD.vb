Option Compare Text

''' <summary>
''' A year-to-date earnings box laid out like the main window's YTDPanel: the label and the amount.
''' </summary>
Public Class pbYTD

End Class
