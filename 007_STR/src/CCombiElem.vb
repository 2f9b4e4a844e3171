''' <summary>
''' One combination entry; CCombi.TieneEnvolventes checks whether its Tipo equals 1.
''' </summary>
Public Class CCombiElem

    Property FactorCombinacion As Double
    Property Chi As Double
    Property Determinante As Boolean
    Property Factor As Double
    Property Elem As Integer
    Property Tipo As Integer

End Class
