''' <summary>
''' Secciones recortadas por un rectángulo (Umax, Umin, Vmax, Vmin; 999999 y -999999 son "sin
''' límite") y sustitución de los contornos circulares por polígonos, que son los que se pueden
''' recortar.
''' </summary>
Partial Public Class ClSeccion

    ''' <summary> Puntos por círculo al recortar una sección con contornos circulares </summary>
    Private Const PuntosCirculoRecorte As Integer = 32

    ''' <summary>
    ''' Copia de la sección con los contornos de hormigón recortados; los de acero y las
    ''' armaduras quedan enteros. Con Contorno distinto de 0 solo se recorta ese contorno.
    ''' </summary>
    Public Function RecortarSeccionSoloHormigon(Umax As Double, Umin As Double, Vmax As Double, Vmin As Double, Optional Contorno As Integer = 0) As ClSeccion
        Return Recortar(Umax, Umin, Vmax, Vmin, Contorno, True)
    End Function

    ''' <summary> Copia de la sección con todos sus contornos recortados </summary>
    Public Function RecortarSeccion(Umax As Double, Umin As Double, Vmax As Double, Vmin As Double) As ClSeccion
        Return Recortar(Umax, Umin, Vmax, Vmin, 0, False)
    End Function

    Private Function Recortar(Umax As Double, Umin As Double, Vmax As Double, Vmin As Double, Contorno As Integer, SoloHormigon As Boolean) As ClSeccion
        Try
            Dim S As ClSeccion = Me.Clonar()
            If S Is Nothing Then Return Nothing
            Dim HayLimite As Boolean = Umax < 999999 Or Umin > -999999 Or Vmax < 999999 Or Vmin > -999999
            For I As Integer = 1 To S.ColContornos.Count
                If Contorno = 0 Or Contorno = I Then
                    Dim C As ClContorno = S.ColContornos(I)
                    If SoloHormigon AndAlso (C.Material Is Nothing OrElse Not C.Material.EsHormigon) Then Continue For
                    If Not HayLimite Then Continue For
                    C.AsignarVertices()
                    If C.Circular Then C.ConvertirEnPoligono(PuntosCirculoRecorte)
                    C.RecortarContorno(Umax, Umin, Vmax, Vmin)
                    ' El contorno recortado queda definido por sus vértices: un tipo con dimensiones
                    ' los volvería a generar al recalcular.
                    C.TipoContorno = ClContorno.TiposContorno.PorCoordenadas
                End If
            Next
            Return S
        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sustituye cada contorno circular (círculo, tubería, redondos) por un contorno por
    ''' coordenadas de NumPuntos lados por círculo. Con SoloHormigon solo los de hormigón.
    ''' </summary>
    Public Function ReemplazarContornosCircularesPorPoligonales(NumPuntos As Integer, Optional SoloHormigon As Boolean = False) As Boolean
        Try
            If NumPuntos < 3 Then NumPuntos = 3
            For I As Integer = 1 To ColContornos.Count
                Dim C As ClContorno = ColContornos(I)
                If SoloHormigon AndAlso (C.Material Is Nothing OrElse Not C.Material.EsHormigon) Then Continue For
                If C.Circular Then C.ConvertirEnPoligono(NumPuntos)
            Next
            CalcularPropiedades()
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
