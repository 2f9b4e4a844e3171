''' <summary>
''' Pairs an element number with an integer type code.
''' </summary>
Public Class CElemGrupo

    Property Numero As Integer
    Property Tipo As Integer


End Class
