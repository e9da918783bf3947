Partial Public Class PayBreeze
    Inherits BaseWin

End Class
