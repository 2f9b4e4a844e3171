''' <summary>
''' Canto de la sección (extremos en V de sus contornos), en sus unidades y en metros, como
''' AnchoMax lo hace en U.
''' </summary>
Partial Public Class ClSeccion

    ''' <summary>
    ''' Canto total entre el V máximo y el mínimo de los contornos de la sección o de la
    ''' subsección; los contornos sin canto se ignoran. Devuelve 0 si no hay ninguno.
    ''' </summary>
    Public Function CantoMax(Optional ByRef Vmax As Double = 0, Optional ByRef Vmin As Double = 0, Optional Subseccion As Int32 = 0) As Double
        Try
            If Me.TipoContorno = JaldaFen.ClContorno.TiposContorno.SinDefinir Then Return 0
            Dim VEntrado As Boolean = False
            Dim Contornos As JaldaFen.ColContornos
            If Subseccion > 0 Then
                Contornos = Me.ColSubsecciones.Item(Subseccion).ColContornos
            Else
                Contornos = Me.ColContornos
            End If
            For C2 As Int32 = 1 To Contornos.Count
                Dim V0 As Double = 0
                Dim V1 As Double = 0
                If Contornos.Item(C2).CantoMax(V0, V1) <> 0 Then
                    If VEntrado = False OrElse V0 > Vmax Then Vmax = V0
                    If VEntrado = False OrElse V1 < Vmin Then Vmin = V1
                    VEntrado = True
                End If
            Next
            If VEntrado Then Return Vmax - Vmin
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary> CantoMax en metros </summary>
    Public Function CantoMax_m(Subseccion As Int32, Optional ByRef Ymax_m As Double = 0, Optional ByRef Ymin_m As Double = 0) As Double
        Dim Vmax As Double
        Dim Vmin As Double
        Dim H As Double = CantoMax(Vmax, Vmin, Subseccion)
        Ymax_m = Vmax * _Coef_m
        Ymin_m = Vmin * _Coef_m
        Return H * _Coef_m
    End Function

    ''' <summary> V mínimo de la sección o subsección, en sus unidades </summary>
    Public Function VMinCalc(Optional Subseccion As Int32 = 0) As Double
        Dim Vmax As Double
        Dim Vmin As Double
        CantoMax(Vmax, Vmin, Subseccion)
        Return Vmin
    End Function
    ''' <summary> V máximo de la sección o subsección, en sus unidades </summary>
    Public Function VMaxCalc(Optional Subseccion As Int32 = 0) As Double
        Dim Vmax As Double
        Dim Vmin As Double
        CantoMax(Vmax, Vmin, Subseccion)
        Return Vmax
    End Function
    Public Function VMinCalc_m(Optional Subseccion As Int32 = 0) As Double
        Return VMinCalc(Subseccion) * _Coef_m
    End Function
    Public Function VMaxCalc_m(Optional Subseccion As Int32 = 0) As Double
        Return VMaxCalc(Subseccion) * _Coef_m
    End Function

End Class
