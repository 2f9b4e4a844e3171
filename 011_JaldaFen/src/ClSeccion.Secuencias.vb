''' <summary>
''' Cálculo elástico por secuencias de carga: suma, con sus coeficientes, de los resultados de
''' las cargas de cada incremento y filas de la tabla de resultados de la secuencia.
''' </summary>
Partial Public Class ClSeccion

    ''' <summary>
    ''' Profundidad (m, en la referencia de Vsup/Vinf) de tensión nula del contorno, interpolando
    ''' entre la cara superior (V mínimo) y la inferior (V máximo). Con las dos tensiones iguales
    ''' no hay fibra neutra y se devuelve un valor fuera de rango.
    ''' </summary>
    Private Function CalculaYn_m(Contorno As Integer, TensionSup As Double, TensionInf As Double) As Double
        Dim Vsup_m As Double = Me.ColContornos(Contorno).VMinCalc_m(_Coef_m)
        Dim Vinf_m As Double = Me.ColContornos(Contorno).VMaxCalc_m(_Coef_m)
        If TensionSup = TensionInf Then Return 99999999
        Return Vsup_m + (Vinf_m - Vsup_m) * TensionSup / (TensionSup - TensionInf)
    End Function

    ''' <summary>
    ''' Acumula los resultados (carga, contorno, tiempo 0/1) de las cargas del incremento ISp,
    ''' multiplicados por sus coeficientes, hasta la posición HastaCarga de la secuencia. El
    ''' resultado (posición, contorno, tiempo) es la suma hasta cada posición; las cargas omitidas
    ''' no se suman. Eps y Curv reciben la deformación en el centro de gravedad y la curvatura de
    ''' la suma completa cuando se pasan las de cada carga.
    ''' </summary>
    Public Function SumarSecuencia(ISp As Integer, Res(,,) As ResCalculoEstatico, EpsilonGRCargas(,) As Double, CurvaturaCargas(,) As Double,
                                   HastaCarga As Integer, ByRef Eps() As Double, ByRef Curv() As Double,
                                   Optional FLog As MITEVEX.FListaMensajes = Nothing,
                                   Optional logSecuencia As Integer = 0, Optional logCarga As Integer = 0, Optional logContorno As Integer = 0) As ResCalculoEstatico(,,)
        Try
            If Res Is Nothing Then Return Nothing
            Dim Inc As ClIncrementoCarga = IncrementosCarga(ISp)
            Dim NumPos As Integer = Math.Min(Inc.Cargas.GetUpperBound(0), HastaCarga)
            Dim NContornos As Integer = Res.GetUpperBound(1)
            Dim Suma(NumPos, NContornos, 1) As ResCalculoEstatico
            Dim SumaEps(1), SumaCurv(1) As Double
            For IC As Integer = 1 To NumPos
                Dim Carga As Integer = Inc.Cargas(IC)
                Dim Coef As Double = Inc.Coeficientes(IC)
                Dim Sumar As Boolean = Carga > 0 AndAlso Carga <= Res.GetUpperBound(0) AndAlso Not Inc.HayQueOmitir(Carga)
                For T As Integer = 0 To 1
                    If Sumar AndAlso EpsilonGRCargas IsNot Nothing Then SumaEps(T) += Coef * EpsilonGRCargas(Carga, T)
                    If Sumar AndAlso CurvaturaCargas IsNot Nothing Then SumaCurv(T) += Coef * CurvaturaCargas(Carga, T)
                    For C As Integer = 1 To NContornos
                        Dim R As ResCalculoEstatico = If(IC > 1, Suma(IC - 1, C, T), New ResCalculoEstatico)
                        If Sumar Then
                            With Res(Carga, C, T)
                                R.Vsup_m = .Vsup_m
                                R.Vinf_m = .Vinf_m
                                R.TensionSup_kgcm2 += Coef * .TensionSup_kgcm2
                                R.TensionInf_kgcm2 += Coef * .TensionInf_kgcm2
                                R.Tao += Coef * .Tao
                            End With
                            If R.TensionSup_kgcm2 <> 0 Or R.TensionInf_kgcm2 <> 0 Then CalculaPropAdicional(C, R)
                        End If
                        Suma(IC, C, T) = R
                        If FLog IsNot Nothing AndAlso logSecuencia = ISp AndAlso logCarga = Carga AndAlso (logContorno = 0 Or logContorno = C) Then
                            FLog.NuevaLinea("Secuencia " & ISp & ", carga " & Carga & " (x" & Coef & "), contorno " & C & ", tiempo " & If(T = 0, "0", "∞") &
                                            ": Tsup = " & Format(R.TensionSup_kgcm2, "0.00") & "  Tinf = " & Format(R.TensionInf_kgcm2, "0.00") & " kg/cm²")
                        End If
                    Next
                Next
            Next
            If Eps IsNot Nothing AndAlso Eps.Length >= 2 Then Eps(0) = SumaEps(0) : Eps(1) = SumaEps(1)
            If Curv IsNot Nothing AndAlso Curv.Length >= 2 Then Curv(0) = SumaCurv(0) : Curv(1) = SumaCurv(1)
            Return Suma
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Añade a la tabla las filas de cada posición no omitida de la secuencia ISp.
    ''' </summary>
    Public Function RellenarSecuencia(DT As DataTable, ISp As Integer, Res(,,) As ResCalculoEstatico, UnidadesTension As String,
                                      TiempoInicialEvaluado As Boolean, TiempoFinalEvaluado As Boolean) As Boolean
        Try
            If Res Is Nothing Then Return False
            For IC As Integer = 1 To Res.GetUpperBound(0)
                RellenarSecuenciaCarga(DT, ISp, IC, Res, UnidadesTension, TiempoInicialEvaluado, TiempoFinalEvaluado)
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Añade a la tabla, para la posición ICarga de la secuencia ISp, una fila por contorno con el
    ''' resultado acumulado, las tensiones en UnidadesTension. Un tiempo no evaluado deja en blanco
    ''' sus columnas; las cargas omitidas no dan fila.
    ''' </summary>
    Public Function RellenarSecuenciaCarga(DT As DataTable, ISp As Integer, ICarga As Integer, Res(,,) As ResCalculoEstatico, UnidadesTension As String,
                                           TiempoInicialEvaluado As Boolean, TiempoFinalEvaluado As Boolean) As Boolean
        Try
            If Res Is Nothing OrElse ICarga > Res.GetUpperBound(0) Then Return False
            Dim Inc As ClIncrementoCarga = IncrementosCarga(ISp)
            Dim Carga As Integer = Inc.Cargas(ICarga)
            If Carga <= 0 OrElse Inc.HayQueOmitir(Carga) Then Return False
            Dim Ud As String = If(UnidadesTension = "", "kg/cm2", UnidadesTension)
            For J As Integer = 1 To Res.GetUpperBound(1)
                Dim Fila(21) As Object
                Fila(0) = ISp
                Fila(1) = Inc.Coeficientes(ICarga)
                Fila(2) = Carga
                Fila(3) = If(Carga <= Cargas.Count, Cargas(Carga).Nombre, "")
                Fila(4) = J
                Fila(5) = Me.ColContornos(J).Nombre
                For IT As Integer = 0 To 1
                    If (IT = 0 And Not TiempoInicialEvaluado) Or (IT = 1 And Not TiempoFinalEvaluado) Then Continue For
                    Dim k As Integer = IT * 8
                    With Res(ICarga, J, IT)
                        Fila(6 + k) = CDbl(Format(.Vsup_m * 100, "0.00"))
                        Fila(7 + k) = CDbl(Format(.Vinf_m * 100, "0.00"))
                        Fila(8 + k) = CDbl(Format(.Yn_cm, "0.0"))
                        Fila(9 + k) = CDbl(Format(CalculaUnidades(TiposUnidades.Tension, .TensionSup_kgcm2, "kg/cm2", Ud), "0.00"))
                        Fila(10 + k) = CDbl(Format(CalculaUnidades(TiposUnidades.Tension, .TensionInf_kgcm2, "kg/cm2", Ud), "0.00"))
                        Fila(11 + k) = CDbl(Format(CalculaUnidades(TiposUnidades.Tension, .Tao, "kg/cm2", Ud), "0.00"))
                        If .EsMetalico Then Fila(12 + k) = CDbl(Format(CalculaUnidades(TiposUnidades.Tension, .Tcomp, "kg/cm2", Ud), "0.00"))
                        If .PorcLE <> 0 Then Fila(13 + k) = CDbl(Format(.PorcLE, "0.0"))
                    End With
                Next
                DT.Rows.Add(Fila)
            Next
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

End Class
