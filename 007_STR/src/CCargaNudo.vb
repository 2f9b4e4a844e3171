''' <summary>
''' Holds one load applied to a node: the node index, a direction code and its value. DireccionTexto
''' turns codes 1 to 6 into the labels PX to MZ and any other code into an empty string.
''' </summary>
Public Class CCargaNudo
    Public Property Nudo As Integer
    Public Property Direccion As Integer
    Public Property Carga As Double
    Public ReadOnly Property DireccionTexto As String
        Get
            Select Case Direccion
                Case 1
                    Return "PX"
                Case 2
                    Return "PY"
                Case 3
                    Return "PZ"
                Case 4
                    Return "MX"
                Case 5
                    Return "MY"
                Case 6
                    Return "MZ"
                Case Else
                    Return ""
            End Select
        End Get
    End Property
End Class
