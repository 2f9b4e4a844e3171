''' <summary>
''' Refers to one combination through its integer Combi value.
''' </summary>
Public Class CEnvCombElem

    Property Combi As Integer

End Class
