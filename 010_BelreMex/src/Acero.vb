Partial Public Class EHE08
Partial Public Class Acero

End Class
End Class
