' Declares pbRevHistHeader with an empty body; string comparisons here ignore case.
Option Compare Text

Public Class pbRevHistHeader

End Class
