''' <summary>
''' Plain data holder: a named plane with start and end coordinates.
''' </summary>
Public Class ClPlanoTrabajo

    Public Property CoordFinal As Double

    Public Property CoordInicial As Double

    Public Property Plano As String

    Public Property Nombre As String

End Class
