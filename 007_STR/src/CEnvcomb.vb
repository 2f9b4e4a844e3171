''' <summary>
''' A named envelope of combinations with beam and column design flags. Its element list is created
''' on first read, so the getter never returns Nothing.
''' </summary>
Public Class CEnvComb

    Dim _ColCEnvCombElem As ColCEnvCombElem
    Property ColCEnvCombElem() As ColCEnvCombElem
        Get
            If _ColCEnvCombElem Is Nothing Then _ColCEnvCombElem = New ColCEnvCombElem
            Return (_ColCEnvCombElem)
        End Get
        Set(ByVal Value As ColCEnvCombElem)
            _ColCEnvCombElem = Value
        End Set
    End Property

    Property Nombre As String
    Property DimVigas As Boolean
    Property DimSoportes As Boolean
End Class
