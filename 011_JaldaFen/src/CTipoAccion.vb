''' <summary>
''' Tipo de acción para la homogeneización de los contornos (ClContorno.CalcularPropiedades):
''' instantánea (n0), permanente (n1, con J1) y permanente sin retracción (n2, con J2).
''' </summary>
Public Class CTipoAccion
    Public Const Instantanea As Integer = 0
    Public Const Permanente As Integer = 1
    Public Const Permanente_sin_retraccion As Integer = 2
End Class
