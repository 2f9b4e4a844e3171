Option Strict Off
Option Explicit On

Partial Public Class EHE08
    Partial Public Class Zapata

#Region "Pilares y cáliz"

        ''' <summary>
        ''' Lado mayor de los pilares de la zapata (m). 0 si no hay pilares.
        ''' </summary>
        Public Function LMaxPilar_m() As Double
            Dim L As Double = 0
            Try
                For I As Integer = 1 To PilaresZapata.Count
                    L = Math.Max(L, Math.Max(PilaresZapata(I).LargoU, PilaresZapata(I).AnchoV))
                Next
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
            Return L
        End Function

        ''' <summary>
        ''' Lado menor de los pilares de la zapata (m). 0 si no hay pilares.
        ''' </summary>
        Public Function LMinPilar_m() As Double
            Dim L As Double = 0
            Try
                For I As Integer = 1 To PilaresZapata.Count
                    Dim Lp As Double = Math.Min(PilaresZapata(I).LargoU, PilaresZapata(I).AnchoV)
                    If I = 1 OrElse Lp < L Then L = Lp
                Next
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
            Return L
        End Function

        ''' <summary>
        ''' Profundidad del cáliz fijada a mano (m). 0 (o Nothing) deja que se calcule.
        ''' </summary>
        Public Property ProfundidadCalizForzado_m() As Double
            Get
                Return _ProfundidadCalizForzado_m
            End Get
            Set(ByVal Value As Double)
                _ProfundidadCalizForzado_m = Value
            End Set
        End Property

        Private ReadOnly Property HayCaliz() As Boolean
            Get
                Return _TipoConexion = TipoDeConexion.CalizInterior Or _TipoConexion = TipoDeConexion.CalizExterior
            End Get
        End Property

        ''' <summary>
        ''' Longitud de pilar empotrada en el cáliz (m): 1,2 veces el lado mayor del pilar, redondeada
        ''' por arriba a 5 cm. Con profundidad forzada es esa profundidad menos los 5 cm de asiento.
        ''' 0 si la conexión no es por cáliz.
        ''' </summary>
        Public ReadOnly Property ProfundidadCalizEmp_m() As Double
            Get
                If Not HayCaliz Then Return 0
                If _ProfundidadCalizForzado_m > 0 Then Return Math.Max(_ProfundidadCalizForzado_m - 0.05, 0)
                Return Math.Ceiling(Math.Round(1.2 * LMaxPilar_m() / 0.05, 6)) * 0.05
            End Get
        End Property

        ''' <summary>
        ''' Profundidad total del cáliz (m): el empotramiento más 5 cm de asiento bajo el pilar, o la
        ''' profundidad forzada. 0 si la conexión no es por cáliz.
        ''' </summary>
        Public ReadOnly Property ProfundidadCaliz_m() As Double
            Get
                If Not HayCaliz Then Return 0
                If _ProfundidadCalizForzado_m > 0 Then Return _ProfundidadCalizForzado_m
                Return ProfundidadCalizEmp_m + 0.05
            End Get
        End Property

#End Region

#Region "Dimensiones"

        ''' <summary>
        ''' Contorno rectangular de la planta (D(2) largo en U, D(1) ancho en V), o Nothing si la
        ''' planta tiene otra forma y no se puede dimensionar automáticamente.
        ''' </summary>
        Private Function ContornoRectangular() As JaldaFen.ClContorno
            If _GeometriaPlanta Is Nothing Then Return Nothing
            If _GeometriaPlanta.ColContornos.Count <> 1 Then Return Nothing
            Dim C As JaldaFen.ClContorno = _GeometriaPlanta.ColContornos(1)
            If C.TipoContorno <> JaldaFen.ClContorno.TiposContorno.Rectangular Then Return Nothing
            Return C
        End Function

        ''' <summary>
        ''' Fija largo y ancho del rectángulo en planta, centrado en el origen, y recoloca el pilar
        ''' según las excentricidades.
        ''' </summary>
        Private Sub AsignarPlanta(ByVal C As JaldaFen.ClContorno, ByVal Largo_m As Double, ByVal Ancho_m As Double)
            C.D(2) = Largo_m
            C.D(1) = Ancho_m
            C.V_Origen = -Ancho_m / 2
            CalculaExcentricidad()
        End Sub

        ''' <summary>
        ''' Lleva la zapata a las dimensiones mínimas del grupo: largo, ancho (iguales si es
        ''' cuadrada) y el canto mayor entre el mínimo y el que pide la relación largo/canto.
        ''' </summary>
        Public Function AsignarDimensionMinima(ByVal LargoMin_m As Double, ByVal AnchoMin_m As Double, ByVal CantoMin_m As Double, ByVal LargoCanto As Double) As Boolean
            Try
                Dim C As JaldaFen.ClContorno = ContornoRectangular()
                If C Is Nothing Then Return False
                Dim Largo As Double = LargoMin_m
                Dim Ancho As Double = AnchoMin_m
                If Cuadrada Then
                    Largo = Math.Max(Largo, Ancho)
                    Ancho = Largo
                End If
                AsignarPlanta(C, Largo, Ancho)
                Canto = CantoMin_m
                If LargoCanto > 0 Then Canto = Math.Max(Canto, Math.Max(Largo, Ancho) / LargoCanto)
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Comprueba las dimensiones mínimas antes de cada cálculo del dimensionamiento. Una planta
        ''' rectangular se amplía hasta los mínimos, hasta el lado mayor del pilar y hasta que contiene
        ''' todos sus pilares (lo mismo en las dos direcciones); el canto sube
        ''' hasta el mínimo, hasta la relación largo/canto y, con cáliz interior, hasta la profundidad
        ''' del cáliz más 20 cm de losa inferior. Devuelve False si no hay planta o si una planta que
        ''' no es rectangular queda por debajo de los mínimos.
        ''' </summary>
        Public Function ComprobarDimensiones(ByVal LargoMin_m As Double, ByVal AnchoMin_m As Double, ByVal CantoMin_m As Double, ByVal LargoCanto As Double,
                                             ByVal Conexion As TipoDeConexion, ByVal LMaxPilar As Double) As Boolean
            Try
                If _GeometriaPlanta Is Nothing Then Return False
                Dim Largo As Double = _GeometriaPlanta.AnchoMax()
                Dim Ancho As Double = _GeometriaPlanta.CantoMax()
                Dim LargoNec As Double = Math.Max(LargoMin_m, LMaxPilar)
                Dim AnchoNec As Double = Math.Max(AnchoMin_m, LMaxPilar)
                ' La planta rectangular, centrada como la pone AsignarPlanta, llega a las caras exteriores de cada
                ' pilar: crece lo mismo en las dos direcciones, como en IncrementaZapata
                Dim C As JaldaFen.ClContorno = ContornoRectangular()
                Dim Falta As Double = 0
                For I As Integer = 1 To If(C Is Nothing, 0, PilaresZapata.Count)
                    Falta = Math.Max(Falta, 2 * (Math.Abs(PilaresZapata(I).U) + PilaresZapata(I).LargoU / 2) - Largo)
                    Falta = Math.Max(Falta, 2 * (Math.Abs(PilaresZapata(I).V) + PilaresZapata(I).AnchoV / 2) - Ancho)
                Next
                LargoNec = Math.Max(LargoNec, Largo + Falta)
                AnchoNec = Math.Max(AnchoNec, Ancho + Falta)

                If Largo < LargoNec Or Ancho < AnchoNec Then
                    If C Is Nothing Then Return False
                    Largo = Math.Max(Largo, LargoNec)
                    Ancho = Math.Max(Ancho, AnchoNec)
                    If Cuadrada Then
                        Largo = Math.Max(Largo, Ancho)
                        Ancho = Largo
                    End If
                    AsignarPlanta(C, Largo, Ancho)
                End If

                If Canto < CantoMin_m Then Canto = CantoMin_m
                If LargoCanto > 0 AndAlso Math.Max(Largo, Ancho) / Canto > LargoCanto Then Canto = Math.Max(Largo, Ancho) / LargoCanto
                If Conexion = TipoDeConexion.CalizInterior AndAlso Canto < ProfundidadCaliz_m + 0.2 Then Canto = ProfundidadCaliz_m + 0.2
                Return Canto > 0
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Amplía la planta rectangular 5 cm en cada dirección (la cuadrada sigue cuadrada).
        ''' Devuelve False si la planta no es rectangular, pues otra forma no se puede ampliar sola.
        ''' </summary>
        Public Function IncrementaZapata() As Boolean
            Try
                Dim C As JaldaFen.ClContorno = ContornoRectangular()
                If C Is Nothing Then Return False
                AsignarPlanta(C, C.D(2) + 0.05, C.D(1) + 0.05)
                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

#End Region

#Region "Armadura"

        ''' <summary>
        ''' Armadura de flexión por metro de ancho y cortante de la hipótesis IHipo (EHE-08 58.4).
        ''' Flexión inferior en la sección de referencia S1, a 0,15 del lado del pilar hacia dentro
        ''' de su cara, con el vuelo de cada lado medido desde la cara del pilar más exterior de ese
        ''' lado, con la tensión máxima del terreno menos la parte uniforme (peso propio, tierras y
        ''' solera), que no flecta. Con pilares separados, además la zapata como viga entre ellos
        ''' (MomentosViga): el positivo a la inferior y el negativo a la superior. Flexión superior
        ''' también cuando parte de la planta se despega (tensión mínima nula): el peso uniforme sobre
        ''' la longitud despegada. Cortante a un canto útil de la cara del pilar más exterior,
        ''' comparado con el que resiste sin armadura transversal (Vu2).
        ''' Coef mayora las cargas.
        ''' </summary>
        Private Function CalcularArmadura(ByVal IHipo As Integer, ByVal Coef As Double) As Boolean
            Try
                Dim Situacion As BelreMex.EHE08.TiposSituacion = Hipotesis(IHipo).Tipo
                Dim d As Double = CantoUtil

                'Tensiones (kN/m2): la de cálculo y la uniforme que no produce flexión
                Dim Uniforme As Double = Hipotesis(IHipo).SC_TierrasSolera
                If _Res_AreaPlanta_m2 > 0 Then Uniforme += _Res_PesoPropio_kN / _Res_AreaPlanta_m2
                Dim Sigma As Double = Math.Max(_Res_TensionMax_kg_cm2(IHipo) * 98 - Uniforme, 0)

                'Vuelos desde la cara del pilar más exterior de cada lado (U-, U+, V-, V+) y sección S1 de ese pilar
                Dim Umax, Umin, Vmax, Vmin As Double
                _GeometriaPlanta.AnchoMax(Umax, Umin)
                _GeometriaPlanta.CantoMax(Vmax, Vmin)
                Dim Vuelo(3), S1(3) As Double
                For I As Integer = 1 To PilaresZapata.Count
                    With PilaresZapata(I)
                        Dim v() As Double = {(.U - .LargoU / 2) - Umin, Umax - (.U + .LargoU / 2), (.V - .AnchoV / 2) - Vmin, Vmax - (.V + .AnchoV / 2)}
                        For k As Integer = 0 To 3
                            If I = 1 OrElse v(k) < Vuelo(k) Then
                                Vuelo(k) = v(k)
                                S1(k) = Math.Max(v(k) + 0.15 * If(k < 2, .LargoU, .AnchoV), 0)
                            End If
                        Next
                    End With
                Next
                Dim VueloU As Double = Math.Max(Vuelo(0), Vuelo(1))
                Dim VueloV As Double = Math.Max(Vuelo(2), Vuelo(3))

                'La zapata como viga entre pilares separados en U o en V: positivo a la inferior, negativo a la superior
                Dim PosU, NegU, PosV, NegV As Double
                MomentosViga(IHipo, Coef, True, Umin, Umax, Vmax - Vmin, PosU, NegU)
                MomentosViga(IHipo, Coef, False, Vmin, Vmax, Umax - Umin, PosV, NegV)

                _Res_MdInf_mKNm(IHipo) = Math.Max(Coef * Sigma * S1.Max() ^ 2 / 2, Math.Max(PosU, PosV))
                _Res_MdSup_mKNm(IHipo) = Math.Max(NegU, NegV)
                If _Res_TensionMin_kg_cm2(IHipo) < 0.001 AndAlso _Res_LZ_m(IHipo) > _Res_LE_m(IHipo) Then
                    _Res_MdSup_mKNm(IHipo) = Math.Max(_Res_MdSup_mKNm(IHipo), Coef * Uniforme * (_Res_LZ_m(IHipo) - _Res_LE_m(IHipo)) ^ 2 / 2)
                End If
                _Res_Qud_KNm(IHipo) = Coef * Sigma * Math.Max(VueloU - d, 0)
                _Res_Qvd_KNm(IHipo) = Coef * Sigma * Math.Max(VueloV - d, 0)

                'Armadura (cm2/m) con el bloque rectangular de compresiones, b = 1 m
                Dim fcd As Double = _EHE_Mat.Hormigon.fcd_Nmm2(Situacion) * 1000             'kN/m2
                Dim Acero As BelreMex.EHE08.Acero = CType(_EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero)
                Dim fyd As Double = Acero.fyd_Nmm2(Situacion) * 1000                         'kN/m2
                Dim AsMin As Double = JaldaFen.EHE08.ArmaduraMinima.CuantiaMinimaGeometricaTraccion(BelreMex.EHE08.TipoElemento.Forjados_y_Losas, Acero.fyk_Nmm2) / 1000 * 100 * Canto * 100
                Dim Correcto As Boolean = True
                _Res_AsInf_cm2(IHipo) = Math.Max(AsFlexion_cm2(_Res_MdInf_mKNm(IHipo), d, fcd, fyd, Correcto), AsMin)
                _Res_AsSup_cm2(IHipo) = AsFlexion_cm2(_Res_MdSup_mKNm(IHipo), d, fcd, fyd, Correcto)

                _Res_NRedondosInf(IHipo) = Math.Max(EHE08.NumeroRedondos(_Res_AsInf_cm2(IHipo), _DiametroInf_mm), NumeroMinimoRedondosInf)
                _Res_NRedondosSup(IHipo) = Math.Max(EHE08.NumeroRedondos(_Res_AsSup_cm2(IHipo), _DiametroSup_mm), NumeroMinimoRedondosSup)

                'Cortante sin armadura transversal con la armadura inferior dispuesta
                Dim AsL As Double = EHE08.As_cm2(_DiametroInf_mm, _Res_NRedondosInf(IHipo))
                Dim DCerco As Double = 0
                Dim Vu2U, Vu2V As Double
                EHE08.ELU.Cortante.Calcular(1, d, _Res_Qud_KNm(IHipo), 0, _EHE_Mat, Situacion, AsL, False, False, DCerco,
                                            TipoElemento:=BelreMex.EHE08.TipoElemento.Zapatas, RespVu2:=Vu2U)
                EHE08.ELU.Cortante.Calcular(1, d, _Res_Qvd_KNm(IHipo), 0, _EHE_Mat, Situacion, AsL, False, False, DCerco,
                                            TipoElemento:=BelreMex.EHE08.TipoElemento.Zapatas, RespVu2:=Vu2V)
                _Res_Q_ArmaduraNecesaria(IHipo) = _Res_Qud_KNm(IHipo) > Vu2U Or _Res_Qvd_KNm(IHipo) > Vu2V

                Return Correcto
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Momentos (m·kN/m) de la zapata como viga en U (EnU) o en V cuando lleva pilares separados en
        ''' esa dirección: los axiles mayorados de los pilares, puntuales en sus ejes, contra la reacción
        ''' lineal del terreno que los equilibra, por metro del ancho B. Entre los ejes de los pilares
        ''' extremos, Positivo es el mayor que tracciona la cara inferior y Negativo el de la superior.
        ''' </summary>
        Private Sub MomentosViga(ByVal IHipo As Integer, ByVal Coef As Double, ByVal EnU As Boolean, ByVal Min As Double, ByVal Max As Double, ByVal B As Double,
                                 ByRef Positivo As Double, ByRef Negativo As Double)
            Dim n As Integer = PilaresZapata.Count
            If n < 2 Or B <= 0 Then Return
            Dim Xp(n - 1), P(n - 1), R, RX As Double
            For I As Integer = 1 To n
                Xp(I - 1) = If(EnU, PilaresZapata(I).U, PilaresZapata(I).V)
                P(I - 1) = Coef * Hipotesis(IHipo).Pilar_N(I) / B
                R += P(I - 1)
                RX += P(I - 1) * Xp(I - 1)
            Next
            Dim X0 As Double = Xp.Min(), X1 As Double = Xp.Max()
            If X1 - X0 < 0.001 Then Return
            'Reacción del terreno q0 + q1·(x - Xc) (kN/m por m de ancho) con la resultante y el momento de los axiles
            Dim L As Double = Max - Min, Xc As Double = (Max + Min) / 2
            Dim q0 As Double = R / L, q1 As Double = 12 * (RX - R * Xc) / L ^ 3
            'Momento en 1000 puntos entre los pilares extremos y en el eje de cada pilar
            For j As Integer = 0 To 1000 + n
                Dim x As Double = If(j <= 1000, X0 + (X1 - X0) * j / 1000, Xp(j - 1001))
                Dim s As Double = x - Min
                Dim M As Double = q0 * s ^ 2 / 2 + q1 * ((x - Xc) * s ^ 2 / 2 - s ^ 3 / 3)
                For I As Integer = 0 To n - 1
                    If Xp(I) < x Then M -= P(I) * (x - Xp(I))
                Next
                Positivo = Math.Max(Positivo, M)
                Negativo = Math.Max(Negativo, -M)
            Next
        End Sub

        ''' <summary>
        ''' Armadura de tracción (cm2) de una sección rectangular de 1 m de ancho y canto útil d (m)
        ''' para el momento Md (m·kN), con fcd y fyd en kN/m2. Si la sección no basta sin armadura de
        ''' compresión devuelve la del momento límite y pone Correcto a False.
        ''' </summary>
        Private Shared Function AsFlexion_cm2(ByVal Md As Double, ByVal d As Double, ByVal fcd As Double, ByVal fyd As Double, ByRef Correcto As Boolean) As Double
            If Md <= 0 Or d <= 0 Or fcd <= 0 Or fyd <= 0 Then Return 0
            Dim Mu As Double = Md / (fcd * d ^ 2)
            If Mu > 0.5 Then
                Mu = 0.5
                Correcto = False
            End If
            Dim y As Double = d * (1 - Math.Sqrt(1 - 2 * Mu))            'Profundidad del bloque de compresiones
            Return fcd * y / fyd * 10000
        End Function

#End Region

    End Class
End Class
