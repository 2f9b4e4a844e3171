Partial Public Class Acero

End Class
