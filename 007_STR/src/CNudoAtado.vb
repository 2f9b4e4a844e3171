' Holds a single integer node number in an otherwise empty class.
#Region "Otras clases menores"
Public Class CNudoAtado
    Property Numero As Integer
End Class

#End Region
