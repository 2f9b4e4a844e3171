''' <summary>
''' Holds a code, a name, a kind and three coefficients, plus a shared parser that turns text into
''' the kind.
''' </summary>
Public Class ClTipoEstado

    Enum TiposEstado
        Permanente = 0
        Pretensado = 1
        Variable = 2
        Accidental = 3
        Sismica = 4
    End Enum

    ''' <summary>
    ''' Upper-cases the input and accepts either the enum's digit or its name, so "sismica" and "4"
    ''' both yield Sismica.
    ''' </summary>
    Shared Function DimeTipo(Tipo As String) As TiposEstado
        Select Case Tipo.ToUpper
            Case "0", "Permanente".ToUpper
                Return TiposEstado.Permanente
            Case "1", "Pretensado".ToUpper
                Return TiposEstado.Pretensado
            Case "2", "Variable".ToUpper
                Return TiposEstado.Variable
            Case "3", "Accidental".ToUpper
                Return TiposEstado.Accidental
            Case "4", "Sismica".ToUpper
                Return TiposEstado.Sismica
        End Select
        ' Any unmatched text, such as "7" or an empty string, falls back to Variable rather than
        ' failing.
        Return TiposEstado.Variable
    End Function

    Public Property Codigo As String
    Public Property Nombre As String

    Public Property Tipo As TiposEstado
    Public Property Chi0 As Double
    Public Property Chi1 As Double
    Public Property Chi2 As Double

End Class
