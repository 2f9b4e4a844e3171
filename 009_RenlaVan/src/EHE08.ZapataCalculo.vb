Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Math
Imports JaldaFen

Partial Public Class EHE08
    Partial Public Class Zapata
        Private _GeometriaPlanta As ClSeccion            'Contorno conforme se ha dibujado

        'El tamaño del array debe coincidir al numero de hipótesis a calcular (ColHipotesisZapata.Count + 1

        'El tamaño del array del siguiente depende del numero de hipótesis y del numero de vértices

        'Dimensiones caliz

        'Área de punzonamiento

        'Despiece armadura zapatas

        'Determinación de coordenadas del muro en función de su ubicaciones
        Private Function CalcularCoordenadasMuro() As Boolean
            Try
                '101231 Determinamos los puntos del muro para poder resolver geometricamente la división

                'Determinamos los puntos de Muro
                If _HayMuro Then
                    Dim Aux1, Aux2, Aux3, Aux4, Aux5, Aux6 As Double
                    ' Wall faces lie at UMuro plus or minus half the thickness. Example: UMuro 1.0
                    ' with thickness 0.3 gives 0.85 and 1.15.
                    Aux1 = _UMuro - _EspesorMuro / 2
                    ' The ±99999 seeds go to Canto before the points are built; Aux3 is passed
                    ' before Aux2 in the call.
                    Aux2 = -99999
                    Aux3 = 99999
                    GeometriaPlanta.Canto(0, Aux1, Aux3, Aux2, 0)

                    Aux4 = _UMuro + _EspesorMuro / 2
                    Aux5 = -99999
                    Aux6 = 99999
                    GeometriaPlanta.Canto(0, Aux4, Aux6, Aux5, 0)

                    _Muro1s = New PointF(Aux1, Aux2)
                    _Muro1i = New PointF(Aux1, Aux3)
                    _Muro2s = New PointF(Aux4, Aux5)
                    _Muro2i = New PointF(Aux4, Aux6)

                    ' Cuts start at the wall faces, so the strip under the wall belongs to neither
                    ' part and to neither side area. The ±999999 bounds must lie beyond every plan
                    ' coordinate.
                    _GeometriaDerecha = GeometriaPlanta.RecortarSeccion(999999.0#, Aux4, 999999.0#, -999999.0#)
                    _GeometriaIzquierda = GeometriaPlanta.RecortarSeccion(Aux1, -999999.0#, 999999.0#, -999999.0#)
                Else
                    _Muro1s.X = 0 : _Muro1s.Y = 0
                    _Muro1i.X = 0 : _Muro1i.Y = 0
                    _Muro2s.X = 0 : _Muro2s.Y = 0
                    _Muro2i.X = 0 : _Muro2i.Y = 0

                    _GeometriaDerecha = Nothing
                    ' The left part is a copy of the whole plan, so left loads act at the plan
                    ' centroid and give no eccentric moment.
                    _GeometriaIzquierda = _GeometriaPlanta.Clonar
                End If

            Catch ex As Exception
                ' Exceptions are shown through SW.Util.MostrarError and the function returns
                ' False, the default of a Boolean function.
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Must be set before Calcular, which reads the concrete density from it. A Nothing is
        ''' caught and makes Calcular return False.
        ''' </summary>
        Public Property EHE_Mat() As BelreMex.CMaterial
            'Propiedades geometricas y mecanicas de los materiales ConFTsd a obtener de la obra en base a la EHE
            Get
                EHE_Mat = _EHE_Mat
            End Get
            Set(ByVal Value As BelreMex.CMaterial)
                _EHE_Mat = Value
            End Set
        End Property
        Public Property GeometriaPlanta() As ClSeccion            'Contorno de la zapata en planta
            Get
                GeometriaPlanta = _GeometriaPlanta
            End Get
            Set(ByVal Value As ClSeccion)
                _GeometriaPlanta = Value
            End Set
        End Property
        ''' <summary>
        ''' Hipo runs from 1 to the hypothesis count.
        ''' </summary>
        Public Property GeometriaPlantaT(ByVal Hipo As Integer) As ClSeccion            'Contorno de la zapata en planta
            Get
                GeometriaPlantaT = _GeometriaPlantaT(Hipo)
            End Get
            Set(ByVal Value As ClSeccion)
                _GeometriaPlantaT(Hipo) = Value
            End Set
        End Property
        Public Property GeometriaDerecha() As ClSeccion        'Contorno gemetrico de la parte derecha de la zapata
            Get
                GeometriaDerecha = _GeometriaDerecha
            End Get
            Set(ByVal Value As ClSeccion)
                _GeometriaDerecha = Value
            End Set
        End Property
        Public Property GeometriaIzquierda() As ClSeccion        'Contorno gemetrico de la parte izquierda de la zapata
            Get
                GeometriaIzquierda = _GeometriaIzquierda
            End Get
            Set(ByVal Value As ClSeccion)
                _GeometriaIzquierda = Value
            End Set
        End Property

        Public Property Canto() As Double
            Get
                Canto = _Canto
            End Get
            Set(ByVal Value As Double)
                _Canto = Value
            End Set
        End Property

        ''' <summary>
        ''' Adds a uniform surcharge over the right part, the left part or the whole plan to the
        ''' running totals passed by reference. Horizontal thrust is added only when there is a wall
        ''' and a side is given.
        ''' </summary>
        Private Function AplicaCargaRepartida(ByVal Posicion As PosicionCargas, ByVal SC_kN_m2 As Double,
                                              ByVal EsLiquido As Boolean,
                                              ByRef N As Double,
                                              ByRef QU As Double, ByRef QV As Double,
                                              ByRef MU_est As Double, ByRef MV_est As Double,
                                              ByRef MU_vol As Double, ByRef MV_vol As Double) As Boolean
            ' A las cargas que le llegan, les sumamos las cargas transmitidas a la cimentación
            Try
                ' Las fuerzas que generan desequilibrio al resbalamiento el volcado son las que
                ' actuan sobre el Area de actuación en el caso de cargas repartidas
                ' Si hay muro, no se ha de sumar el muro a ninguna de las partes
                ' La aplicación de fuerzas repartidas es independiente de si existe o no muro.

                ' Esta función aplica una carga repartida a una determinada parte de la zapata

                If SC_kN_m2 = 0 Then Return True

                Dim Area As Double = 0
                Select Case Posicion
                    Case PosicionCargas.Derecha
                        Area = _Res_AreaDerecha_m2
                    Case PosicionCargas.Izquierda
                        Area = _Res_AreaIzquierda_m2
                    Case PosicionCargas.Todo
                        Area = _Res_AreaPlanta_m2
                End Select
                ' This early return must stay ahead of the centroid lookup below. Without a wall,
                ' _GeometriaDerecha is Nothing and the right area is 0, so a right-side surcharge
                ' returns here instead of reading UG from Nothing.
                If Area = 0 Then Return True

                Dim GU As Double = 0, GV As Double = 0
                Select Case Posicion
                    Case PosicionCargas.Derecha
                        GU = _GeometriaDerecha.UG
                        GV = _GeometriaDerecha.VG
                    Case PosicionCargas.Izquierda
                        GU = _GeometriaIzquierda.UG
                        GV = _GeometriaIzquierda.VG
                    Case PosicionCargas.Todo
                        GU = _GeometriaPlanta.UG
                        GV = _GeometriaPlanta.VG
                End Select

                '   Axil estabilizador
                Dim NAux As Double
                NAux = SC_kN_m2 * Area
                N = N + NAux
                ' Moment of the resultant about the plan centroid. Example: 10 kN/m2 over 2 m2
                ' with the part centroid 0.8 m below UG adds 16 kNm. For the whole plan GU equals
                ' UG, so there is no moment.
                MV_est += (_GeometriaPlanta.UG - GU) * NAux                   'kN*m
                MU_est += (GV - _GeometriaPlanta.VG) * NAux                   'kN*m

                '   Carga volcador (cargas verticales)
                'Aplicamos la carga repartida en vertical a la posición comprendida entre el muro y el extremo
                'en el caso de que la hubiera
                If HayMuro And Posicion <> PosicionCargas.Todo Then
                    Dim Coef As Double

                    ' Liquids push with coefficient 1, soil with Kah.
                    If EsLiquido Then Coef = 1 Else Coef = Kah

                    Dim QAux As Double = 0
                    Dim CantoAux As Double = 0
                    Select Case Posicion
                        Case PosicionCargas.Derecha
                            CantoAux = _GeometriaDerecha.CantoMax(0, 0, 0)
                        Case PosicionCargas.Izquierda
                            CantoAux = _GeometriaIzquierda.CantoMax(0, 0, 0)
                    End Select
                    ' kN/m2 times two lengths gives kN. Example: 10 kN/m2, Kah 0.33, CantoAux 2 m
                    ' and depth 0.5 m give 3.3 kN.
                    QAux = SC_kN_m2 * Coef * CantoAux * _Canto
                    If Posicion = PosicionCargas.Derecha Then QAux = -QAux                       'Las cargas a la derecha del muro se han de restar

                    QU += QAux
                    ' The pressure acts over the full depth, so its resultant sits at mid-depth.
                    ' After the sign flip, a right-side push of -3.3 kN adds 3.3 * 0.25 = 0.825
                    ' kNm.
                    MV_vol += -QAux * _Canto / 2
                End If

                Return True

            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Adds a load applied at Ucarga, Vcarga to the running totals. Its axial goes to the
        ''' stabilising moments; its shears and moments go to the overturning ones.
        ''' </summary>
        Private Function AplicaCargaPuntual(ByVal Ucarga As Double, ByVal Vcarga As Double, ByVal Ncarga As Double,
                                            ByVal QUcarga As Double, ByVal QVcarga As Double,
                                            ByVal MUcarga As Double, ByVal MVcarga As Double,
                                            ByRef N As Double,
                                            ByRef QU As Double, ByRef QV As Double,
                                            ByRef MU_est As Double, ByRef MV_est As Double,
                                            ByRef MU_vol As Double, ByRef MV_vol As Double) As Boolean
            ' A las cargas que le llegan, les sumamos las cargas transmitidas a la cimentación
            Try
                'Determinamos el vector carga total a traves de la suma de las sucesivas cargas
                'Y aplicamos filosofia estabilizador, volcador

                '   Axil estabilizador
                '   Carga volcador (cargas verticales)
                N = N + Ncarga
                ' A load at U below UG gives positive MV_est, while for MU_est a load at V above
                ' VG is positive. Example: 100 kN placed 0.5 m below UG in U adds 50 kNm.
                MV_est += (_GeometriaPlanta.UG - Ucarga) * Ncarga           'kN*m
                MU_est += (Vcarga - _GeometriaPlanta.VG) * Ncarga           'kN*m

                '   La carga vertical viene en sentido contrario
                QU += QUcarga
                ' Horizontal forces act with a lever arm equal to the full depth. Example: QU 10
                ' kN with depth 0.6 m gives -6 kNm on MV_vol.
                MV_vol += -QUcarga * _Canto
                QV += QVcarga
                MU_vol += QVcarga * _Canto
                'Añadimos los momentos principales
                MU_vol += MUcarga
                MV_vol += MVcarga

                Return True


            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' ReDim x(NHipo) gives indices 0 to NHipo, while hypotheses use 1 to NHipo, so index 0
        ''' stays unused. ReDim also zeroes every result, and the running maxima and the socket
        ''' comparisons in Calcular rely on that.
        ''' </summary>
        Private Function RedimensionaVariables(ByVal NHipo As Integer, ByVal NVertices As Integer) As Boolean
            Try
                'El rango de los siguientes ha de coincidir con el numero de hipótesis
                ReDim _Res_RestoN_kN(NHipo)                'Resto del tramo de pilas para el area de gravitas
                ReDim _Res_TotalN_kN(NHipo)               'Carga axil total (kN)
                ReDim _Res_TotalQU_kN(NHipo)              'Carga horizontal en eje principal (kN)
                ReDim _Res_TotalQV_kN(NHipo)              'Carga horizontal en eje principal (kN)
                ReDim _Res_TotalMU_mkN(NHipo)             'Momento en eje principal (monkT)
                ReDim _Res_TotalMV_mkN(NHipo)             'Momento en eje principal (monkT)

                ReDim _Res_TotalQDeslizamiento_kN(NHipo)        'Carga horizontal Deslizamiento(kN)
                ReDim _Res_TotalNDeslizamiento_kN(NHipo)        'Cargas para el deslizamiento

                ReDim _Res_Teta_rad(NHipo)         'Angulo del momento global (rad)
                ReDim _Res_TotalMGirado_mkN(NHipo)         'Momento (monkT)
                ReDim _Res_TotalQUGirado_kN(NHipo)        'Carga horizontal en el U principal (kN)
                ReDim _Res_TotalQVGirado_kN(NHipo)        'Carga horizontal en el V principal (kN)

                ReDim _Res_TensionMax_kg_cm2(NHipo)        'Tensión máxima
                ReDim _Res_TensionMin_kg_cm2(NHipo)        'Tensión mínima
                ReDim _Res_TensionMax125_kg_cm2(NHipo)     'Tensión máxima con un coeficiente de 1.25
                ReDim _Res_TensionMedia_kg_cm2(NHipo)      'Tensión media

                'Las tensiones en cada vertice han de ser proporcionales a cada hipótesis y al numero de vértices
                ReDim _Res_Tension_kg_cm2(NHipo, NVertices)      'Tensión en cada vertice de la zapata

                ReDim _Res_Ok(NHipo)
                ' GeometriaPlantaT cannot be read until this array is sized.
                ReDim _GeometriaPlantaT(NHipo)

                'Profundidad del caliz
                ReDim _Res_LZ_m(NHipo)
                ReDim _Res_LE_m(NHipo)
                ReDim _Res_eg_m(NHipo)

                ReDim _Res_MestabilizadorU_mkN(NHipo)
                ReDim _Res_MvolcadorU_mkN(NHipo)
                ReDim _Res_MestabilizadorV_mkN(NHipo)
                ReDim _Res_MvolcadorV_mkN(NHipo)

                ReDim _Res_CuantiaLosa(NHipo)
                ReDim _Res_PunzTrd_Nmm2(NHipo)
                ReDim _Res_PunzTsd_Nmm2(NHipo)
                ReDim _Res_PunzCDS(NHipo)

                'Despiece armadura zapatas
                ReDim _Res_MdSup_mKNm(NHipo)
                ReDim _Res_MdInf_mKNm(NHipo)
                ReDim _Res_Qud_KNm(NHipo)
                ReDim _Res_Qvd_KNm(NHipo)
                ReDim _Res_Q_ArmaduraNecesaria(NHipo)

                ReDim _Res_NRedondosSup(NHipo)
                ReDim _Res_NRedondosInf(NHipo)
                ReDim _Res_AsSup_cm2(NHipo)
                ReDim _Res_AsInf_cm2(NHipo)

                ReDim _Res_Caliz_F1(NHipo)
                ReDim _Res_Caliz_F2(NHipo)
                ReDim _Res_Caliz_F3(NHipo)

                Return True
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        Public Function Calcular(ByRef Zap As Zapatas) As Boolean
            Try
                'Realizamos el cálculo de la zapata en cada una de las hipótesis
                '    1.   Calculamos el área de gravitas
                '    2.   Aplicamos las carga sobre el área de Gravitas
                '    3.   Calculamos el cortante al punzonamiento
                '    4.   Calculamos el cortante de Deslizamiento
                '    5.   Calculamos las tensiones, sin reducir el área de la zapata por la zapata del pilar

                Dim Error_ As Boolean = False               'Una vez hallado a True se ha de mantener el valor

                'Calculamos la excentricidad de la carga
                CalculaExcentricidad()

                ' Properties must be current before the copy and the wall split below, and before
                ' A, UG and VG are read.
                GeometriaPlanta.CalcularPropiedades(0, 0, 0, 0, 0, 0, 0, 0, 0, False, False, Nothing, 0, 0)
                'Creamos un contorno de base con fuerza bruta
                _GeometriaPlantaC = _GeometriaPlanta.Clonar
                ' Circles become 32-sided polygons only in this copy. Its vertex count sizes the
                ' per-vertex stress array, while area and centroid come from the original contour.
                _GeometriaPlantaC.ReemplazarContornosCircularesPorPoligonales(32, False)
                Dim NVertices As Integer = _GeometriaPlantaC.NumeroVertices(0)

                CalcularCoordenadasMuro()
                'Actualizamos propiedades
                _Res_AreaPlanta_m2 = GeometriaPlanta.A

                If _HayMuro Then
                    _Res_AreaDerecha_m2 = GeometriaDerecha.A
                    _Res_AreaIzquierda_m2 = GeometriaIzquierda.A
                Else
                    ' Without a wall every side load acts on the left part. A right-side surcharge
                    ' meets area 0 and is ignored.
                    _Res_AreaDerecha_m2 = 0
                    _Res_AreaIzquierda_m2 = _Res_AreaPlanta_m2
                End If


                'Determinamos el peso propio
                _Res_Volumen_m3 = _Res_AreaPlanta_m2 * _Canto
                ' Example: 4 m2 plan, 0.5 m depth and 25 kN/m3 give 50 kN.
                _Res_PesoPropio_kN = _Res_Volumen_m3 * _EHE_Mat.Hormigon.Densidad_kN_m3

                '" AÑADIMOS EL PESO DE LAS TIERRAS A LA SOLERA" Si tenemos que computar el peso de las tierras
                Dim PesoTierras As Double = Zap.DensidadTerreno_kN_m3 * Zap.EspesorTierras_m + _EHE_Mat.Hormigon.Densidad_kN_m3 * Zap.EspesorSolera_m

                Dim NHipo As New Integer                     'Numero de hipótesis a analizar
                'Numero de elementos
                NHipo = Hipotesis.Count

                'Inicializamos las variables que se van a utilizar para almacenar los resultados de todas las hipotesis
                RedimensionaVariables(NHipo, NVertices)

                'Cerco de las armaduras inferiores (2 o 3 cercos puede ser mas seguro, en principio se establecen 5 estribos)
                'La armadura longitudinal cuando actua a flexión en la cara superior tiene un momento positivo, mientras que
                'lo actua hacia abajo tiene un momento negativo.  El cerco superior, ha de tener mas diámetro que el inferior y más cercos
                _Res_Caliz_CercosInf_S = 20
                ' Lower hoops are fixed at Ø8 with spacing 20 for every hypothesis; they are not
                ' derived from the loads.
                _Res_Caliz_CercosInf_D = 8

                ' Upper hoop diameter and count start at 0 because the hypothesis loop only ever
                ' raises them, keeping the worst case.
                _Res_Caliz_CercosSup_D = 0
                _Res_Caliz_CercosSup_N = 0
                _Res_Caliz_ArmVertical_D = 0
                _Res_Caliz_ArmVertical_N = 0

                'Analizamos cada una de las hipótesis realizando todos los cálculos
                For IHipo As Integer = 1 To NHipo
                    With Hipotesis(IHipo)
                        ' PesoTierras is soil plus slab as a pressure. Example: 18 kN/m3 over 1.0
                        ' m plus 25 kN/m3 over 0.1 m gives 20.5 kN/m2. It overwrites any value the
                        ' hypothesis held and is applied over the whole plan.
                        .SC_TierrasSolera = PesoTierras                'Fijamos que ha de entrar el peso propio de las tierras
                        Dim N As Double = 0                          'kN        Axial
                        Dim QU As Double = 0                         'kN        Cortante en U total
                        Dim QV As Double = 0                         'kN        Cortante en V total
                        Dim MU_est As Double = 0                     'kN*m      Momento volcador en U debido a la excentricidad N-V
                        Dim MV_est As Double = 0                     'kN*m      Momento volcador en V debido a la excentricidad N-U
                        Dim MU_vol As Double = 0                     'kN*m      Momento volcador en U debido a la transferencia del momento y fuerza horizontal a la zapata
                        Dim MV_vol As Double = 0                     'kN*m      Momento volcador en V debido a la transferencia del momento y fuerza horizontal a la zapata

                        'Añadimos las cargas del muro
                        If _HayMuro Then
                            ' Wall axial is placed at the plan's V centroid, so it adds to MV_est
                            ' but not to MU_est.
                            AplicaCargaPuntual(_UMuro, GeometriaPlanta.VG, .Muro_N, .Muro_QU, .Muro_QV, .Muro_MU, .Muro_MV, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)
                        End If
                        'Añadimos la sobrecarga que actuan en el suelo (Puede haber sobrecarga en uno de los lados y ser 0 en el otro
                        AplicaCargaRepartida(PosicionCargas.Derecha, .SC_Dcha, False, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)
                        AplicaCargaRepartida(PosicionCargas.Izquierda, .SC_Izda, False, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)
                        'Añadimos la sobrecarga de líquidos
                        AplicaCargaRepartida(PosicionCargas.Derecha, .SCL_Dcha, True, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)
                        AplicaCargaRepartida(PosicionCargas.Izquierda, .SCL_Izda, True, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)

                        'Añadimos el peso propio de las tierras y la solera (100307)
                        AplicaCargaRepartida(PosicionCargas.Todo, .SC_TierrasSolera, False, N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)

                        'Añadimos las cargas que llegan de los pilares evaluando tambien la carga abollonada en el caso de haber caliz
                        Dim QV_Abollonado As Double = 0
                        Dim QU_Abollonado As Double = 0
                        Dim MV_Abollonado As Double = 0
                        Dim MU_Abollonado As Double = 0
                        Dim N_Abollonado As Double = 0

                        ' Column loads are 1-based and matched by index to PilaresZapata.
                        For IPilar As Integer = 1 To PilaresZapata.Count
                            AplicaCargaPuntual(PilaresZapata(IPilar).U, PilaresZapata(IPilar).V, .Pilar_N(IPilar), .Pilar_QU(IPilar), .Pilar_QV(IPilar), .Pilar_MU(IPilar), .Pilar_MV(IPilar), N, QU, QV, MU_est, MV_est, MU_vol, MV_vol)

                            If TipoConexion = TipoDeConexion.CalizExterior Or TipoConexion = TipoDeConexion.CalizInterior Then
                                N_Abollonado += .Pilar_N(IPilar)

                                'Hallamos la MAXIMA tension en el pasador si hay caliz externo
                                Dim DistAux As Double = ProfundidadCalizEmp_m - 0.2
                                ' Moment-derived socket forces use the embedded depth less 0.2 m
                                ' as lever arm. If that arm is not positive, the column adds its
                                ' axial to N_Abollonado but no shear or moment terms. Example: MU
                                ' 30 kNm with depth 0.8 m gives 30 / 0.6 = 50 kN.
                                If DistAux > 0.0 Then
                                    ' MU pairs with QV and MV with QU, with opposite signs for the
                                    ' shear terms. Keep this pairing in step with the sign rules
                                    ' of AplicaCargaPuntual.
                                    QU_Abollonado += .Pilar_MU(IPilar) / DistAux + .Pilar_QV(IPilar) * ProfundidadCalizEmp_m / (ProfundidadCaliz_m - 0.2)
                                    QV_Abollonado += .Pilar_MV(IPilar) / DistAux - .Pilar_QU(IPilar) * ProfundidadCalizEmp_m / (ProfundidadCaliz_m - 0.2)
                                    MU_Abollonado += .Pilar_MU(IPilar) / DistAux
                                    MV_Abollonado += .Pilar_MV(IPilar) / DistAux
                                End If

                            End If
                        Next

                        If TipoConexion = TipoDeConexion.CalizExterior Or TipoConexion = TipoDeConexion.CalizInterior Then
                            Dim F1Aux, F2Aux, F3Aux As Double
                            ' F1 and F2 are resultants of the two axis components, and F3 is the
                            ' plain sum of column axials with their signs. F1 is then reduced by
                            ' the axial times the smallest column side over 6. Example: 600 kN and
                            ' 0.30 m remove 30 kN, and a large axial can take F1 below zero.
                            F1Aux = Math.Sqrt(Math.Pow(QU_Abollonado, 2) + Math.Pow(QV_Abollonado, 2))
                            F2Aux = Math.Sqrt(Math.Pow(MU_Abollonado, 2) + Math.Pow(MV_Abollonado, 2))           'kNm -> kN
                            F3Aux = N_Abollonado

                            'Calculamos el incremento debido al axil y el momento, sumandolo a la fuerza cortante
                            'La E.H.E. indica que si hay geometrias disintas no sabe como proceder
                            'O caliz externo o caliz interno
                            F1Aux = F1Aux - N_Abollonado * LMinPilar_m() / 6      'EHE,  pero para elementos muy estrechos el incremento puede ser alto

                            If .Tipo = BelreMex.EHE08.TiposSituacion.SituacionExtraordinaria Then
                                F1Aux *= Zap.CoefArmadoMayS
                                F2Aux *= Zap.CoefArmadoMayS
                                F3Aux *= Zap.CoefArmadoMayS
                            Else
                                F1Aux *= Zap.CoefArmadoMay
                                F2Aux *= Zap.CoefArmadoMay
                                F3Aux *= Zap.CoefArmadoMay
                            End If
                            'Mantenemos el valor máximo
                            If F1Aux > _Res_Caliz_F1(IHipo) Then _Res_Caliz_F1(IHipo) = F1Aux
                            If F2Aux > _Res_Caliz_F2(IHipo) Then _Res_Caliz_F2(IHipo) = F2Aux
                            If F3Aux > _Res_Caliz_F3(IHipo) Then _Res_Caliz_F3(IHipo) = F3Aux

                        End If

                        _Res_RestoN_kN(IHipo) = N
                        ' Self-weight enters the total but not RestoN. It acts at the centroid, so
                        ' it adds nothing to MU_est or MV_est.
                        _Res_TotalN_kN(IHipo) = N + _Res_PesoPropio_kN          'Se añade el peso propio (el area de grabitas se ha de calcular sobre la zapata original)
                        _Res_TotalQU_kN(IHipo) = QU
                        _Res_TotalQV_kN(IHipo) = QV
                        'Sumamos el momento volcador aparente al verdadero
                        Dim MU As Double = MU_est + MU_vol
                        Dim MV As Double = MV_est + MV_vol
                        _Res_TotalMU_mkN(IHipo) = MU
                        _Res_TotalMV_mkN(IHipo) = MV

                        ' Stored unfactored here and scaled later in the Select on .Tipo.
                        _Res_MvolcadorU_mkN(IHipo) = MU_vol
                        _Res_MvolcadorV_mkN(IHipo) = MV_vol

                        'Hallamos el Estabilizador
                        Dim AnchoZapataNoMuro_m As Double
                        Dim AnchoZapataConMuro_m As Double
                        GeometriaPlanta.AnchoMax(AnchoZapataNoMuro_m, AnchoZapataConMuro_m, 0)
                        Dim CantoZapataNoMuro_m As Double
                        Dim CantoZapataConMuro_m As Double
                        GeometriaPlanta.CantoMax(CantoZapataNoMuro_m, CantoZapataConMuro_m, 0)
                        ' Resisting moment is the eccentric stabilising moment plus the total
                        ' vertical load times the distance from the centroid to the edge chosen by
                        ' the sign of the overturning moment. Example: 500 kN with an edge 1.0 m
                        ' from UG adds 500 kNm.
                        If MV_vol > 0 Then      'La zapata se vuelca hacia el lado derecho
                            _Res_MestabilizadorV_mkN(IHipo) = MV_est - (N + _Res_PesoPropio_kN) * (GeometriaPlanta.UG - AnchoZapataConMuro_m)
                        Else
                            _Res_MestabilizadorV_mkN(IHipo) = MV_est + (N + _Res_PesoPropio_kN) * (AnchoZapataNoMuro_m - GeometriaPlanta.UG)
                        End If
                        If MU_vol > 0 Then     'La zapata se vuelca hacia arriba
                            _Res_MestabilizadorU_mkN(IHipo) = MU_est - (N + _Res_PesoPropio_kN) * (CantoZapataNoMuro_m - GeometriaPlanta.VG)
                        Else
                            _Res_MestabilizadorU_mkN(IHipo) = MU_est + (N + _Res_PesoPropio_kN) * (GeometriaPlanta.VG - CantoZapataConMuro_m)
                        End If

                        'Calculamos el Momento de diseño girado
                        If _HayMuro Then          '101231 En las zapatas que tienen muro no hay que girar el momento
                            ' With a wall the angle is forced to 0 and only MV is carried as the
                            ' design moment; MU does not enter it.
                            _Res_Teta_rad(IHipo) = 0
                            _Res_TotalMGirado_mkN(IHipo) = _Res_TotalMV_mkN(IHipo)
                        Else
                            'Determinamos el angulo en radianes
                            If MV = 0 Then
                                If MU = 0 Then
                                    _Res_Teta_rad(IHipo) = 0        'No hay tension, el caso es identico
                                Else
                                    ' MV = 0 gives π/2 whatever the sign of MU.
                                    _Res_Teta_rad(IHipo) = PI / 2      'Esta traccionada la mitad de la zapata; disposicion de armadura en ambos sentidos
                                End If
                            Else
                                ' Places the moment angle in 0 to 2π. Example: MU 3 and MV -4 give
                                ' Atan(-0.75) = -0.644, plus π = 2.498 rad, with a resultant of 5.
                                ' MU = 0 with MV > 0 gives 2π rather than 0.
                                Dim Aux_ As Double = Atan(MU / MV)
                                If MV > 0 Then
                                    If MU > 0 Then
                                    Else
                                        Aux_ += 2 * PI
                                    End If
                                Else
                                    Aux_ += PI
                                End If
                                _Res_Teta_rad(IHipo) = Aux_
                            End If
                            'Determinamos el momento principal girado
                            _Res_TotalMGirado_mkN(IHipo) = Sqrt(MU ^ 2 + MV ^ 2)
                        End If


                        ' Error_ is never set back to False, so one failing hypothesis makes
                        ' Calcular return False while the remaining hypotheses are still computed.
                        If CalculaTensiones(IHipo) Then          '13.09.27//Estaba calculando las tensiones incorrectamente
                            _Res_Ok(IHipo) = True
                        Else
                            _Res_Ok(IHipo) = False
                            Error_ = True
                        End If

                        ' Factors are applied after CalculaTensiones, so stresses use unfactored
                        ' loads while overturning and sliding use factored ones. Overturning
                        ' moments and sliding force take the May factors; stabilising moments and
                        ' sliding axial take the Min factors.
                        Select Case .Tipo
                            Case BelreMex.EHE08.TiposSituacion.SituacionExtraordinaria
                                'Minoramos el vuelco aumentando la compresión y disminuyendo la tracción
                                _Res_MvolcadorU_mkN(IHipo) *= Zap.CoefVuelcoMayS           'kNm
                                _Res_MvolcadorV_mkN(IHipo) *= Zap.CoefVuelcoMayS           'kNm
                                _Res_MestabilizadorU_mkN(IHipo) *= Zap.CoefVuelcoMinS      'kNm
                                _Res_MestabilizadorV_mkN(IHipo) *= Zap.CoefVuelcoMinS      'kNm

                                _Res_TotalQDeslizamiento_kN(IHipo) = Res_TotalQ_kN(IHipo) * Zap.CoefDeslizaMayS
                                _Res_TotalNDeslizamiento_kN(IHipo) = Res_TotalN_kN(IHipo) * Zap.CoefDeslizaMinS
                            Case Else
                                'Minoramos el vuelco aumentando la compresión y disminuyendo la tracción
                                _Res_MvolcadorU_mkN(IHipo) *= Zap.CoefVuelcoMay              'kNm
                                _Res_MvolcadorV_mkN(IHipo) *= Zap.CoefVuelcoMay              'kNm
                                _Res_MestabilizadorU_mkN(IHipo) *= Zap.CoefVuelcoMin         'kNm
                                _Res_MestabilizadorV_mkN(IHipo) *= Zap.CoefVuelcoMin         'kNm

                                _Res_TotalQDeslizamiento_kN(IHipo) = Res_TotalQ_kN(IHipo) * Zap.CoefDeslizaMay
                                _Res_TotalNDeslizamiento_kN(IHipo) = Res_TotalN_kN(IHipo) * Zap.CoefDeslizaMin
                        End Select

                    End With


                    'Determinamos la armadura necesaria
                    'Utilizamos los esfuerzos de tensión que halla en la hipo
                    'Estudiamos armadura superior e inferior
                    'el comportamiento por armadura

                    If Hipotesis(IHipo).Tipo = BelreMex.EHE08.TiposSituacion.SituacionExtraordinaria Then
                        CalcularArmadura(IHipo, Zap.CoefArmadoMayS)
                    Else
                        CalcularArmadura(IHipo, Zap.CoefArmadoMay)
                    End If

                    'Hallamos la CARGA DE PUNZONAMIENTO MÁS DESFAVORABLE del pilar más desfavorable 
                    Dim PunzTrd_Nmm As Double = 0
                    Dim PunzTsd_Nmm As Double = 0
                    Dim PunzCDS As Double = 0

                    For I_Pilar As Integer = 1 To PilaresZapata.Count
                        'No hay que realizar los cálculos para una cuantia media ni un redondo medio
                        'La forma de la zapata si que hay que deducir zapatas..20110427
                        Dim CuantiaInf As Double = EHE08.CuantiaLosa(CantoUtil, _DiametroSup_mm, _Res_NRedondosSup(IHipo), _DiametroSup_mm, _Res_NRedondosSup(IHipo), _DiametroInf_mm, _Res_NRedondosInf(IHipo), _DiametroInf_mm, _Res_NRedondosInf(IHipo))
                        Dim Carga_MN As Double = Hipotesis(IHipo).Pilar_N(I_Pilar)
                        'Determinamos los coeficientes de mayoración
                        If Hipotesis(IHipo).Tipo = BelreMex.EHE08.TiposSituacion.SituacionExtraordinaria Then
                            Carga_MN *= Zap.CoefArmadoMayS
                        Else
                            Carga_MN *= Zap.CoefArmadoMay
                        End If
                        ' Absolute value, so a column in tension is checked for punching with the
                        ' magnitude of its load.
                        Carga_MN = Math.Abs(Carga_MN)

                        Dim PunzAux__ As Double = 0
                        Dim PunzST As Double = 0
                        Dim PunzCDSAux As Double = EHE08.ELU.Punzonamiento.CoeficienteDeSeguridad(_EHE_Mat, Hipotesis(IHipo).Tipo, CantoPunzonamiento_m, CuantiaInf, PilaresZapata(I_Pilar).LargoU, PilaresZapata(I_Pilar).AnchoV, "I", Carga_MN, PunzAux__, PunzTrd_Nmm, PunzST, PunzTsd_Nmm)                'Punzonamiento característico
                        ' Keeps the column with the lowest safety factor, seeded by the first
                        ' column. With no columns the punching results stay 0.
                        If I_Pilar = 1 OrElse PunzCDSAux < PunzCDS Then
                            PunzCDS = PunzCDSAux
                            _Res_CuantiaLosa(IHipo) = CuantiaInf
                            _Res_PunzTrd_Nmm2(IHipo) = PunzTrd_Nmm
                            _Res_PunzTsd_Nmm2(IHipo) = PunzTsd_Nmm
                            _Res_PunzCDS(IHipo) = PunzCDSAux
                        End If
                    Next


                    'Comprobamos
                    Dim ConArmadura As Boolean = False            'Para ver si es suficiente con la armadura CALIZ F1 mínima

                    'Con 4 cerco es suficiente
                    For Ø As Integer = 10 To 22 Step 2
                        ' Tries 10, 12, 16, 20 and 25 mm. 14 and 18 fall through the Select, and
                        ' setting Ø to 25 at 22 makes the next step pass the upper limit, so 25 is
                        ' the last size. The search stops at the first diameter and hoop count
                        ' whose capacity exceeds F1, so the smallest diameter wins.
                        If Ø = 22 Then Ø = 25
                        Select Case Ø
                            Case 10, 12, 16, 20, 25
                                Dim MaxNCerco As Integer = 3
                                Select Case Ø
                                    Case 10, 12 : MaxNCerco = 3
                                    Case 16 : MaxNCerco = 4
                                    Case 20 : MaxNCerco = 4
                                    Case 25 : MaxNCerco = 1000
                                End Select
                                'Posibles cercos
                                For NCerco As Integer = 2 To MaxNCerco
                                    'Esta armadura calculada por geometria descartada por resist. Materiales
                                    Dim CaliAreaCm2 As Double = EHE08.As_cm2(Ø, NCerco) * 100 * 2          'El doble para tener una idea d elo que puede soportar (O tensión que se aplaoica al cable)
                                    Dim CalizAux As Double = CaliAreaCm2 * CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Hipotesis(IHipo).Tipo) / 1000      'kN
                                    'Este armado soporta la carga
                                    If CalizAux > _Res_Caliz_F1(IHipo) Then
                                        'Mantenemos el valor mínimo
                                        If Ø >= _Res_Caliz_CercosSup_D Then _Res_Caliz_CercosSup_D = Ø
                                        If _Res_Caliz_CercosSup_D = Ø AndAlso NCerco > _Res_Caliz_CercosSup_N Then _Res_Caliz_CercosSup_N = NCerco
                                        ConArmadura = True
                                        Exit For
                                    End If
                                Next
                                If ConArmadura Then Exit For
                        End Select
                    Next
                    ' Reached only if Ø25 fails even with 1000 hoops. The values 32 and 9999 then
                    ' mark the result as out of range.
                    If Not ConArmadura Then   'Ha dado valores exageradamente altos; no se dispone
                        _Res_Caliz_CercosSup_D = 32
                        _Res_Caliz_CercosSup_N = 9999
                    End If

                    'Definimos los diámetros y longitudes de zunchos y vertical
                    Dim FCaliz As Double = 0

                    'Los estribos verticales se han de calcular en función de la carga vertical que resiste la zapata
                    Select Case TipoConexion
                        Case TipoDeConexion.CalizInterior
                            FCaliz = Me.Res_Caliz_F2(IHipo)            'F2: Carga resultante máxima tangencial

                        Case TipoDeConexion.CalizExterior
                            ' Raises F2 when the embedded depth exceeds the column's largest side
                            ' plus 0.3 m. Example: LMaxPilar 0.4 and ProfundidadCalizEmp 0.9 give
                            ' 0.78, so FCaliz = F2 / 0.78. The cap at 1 means F2 is never reduced.
                            ' For other connection types FCaliz stays 0.
                            Dim Coef As Double = (LMaxPilar_m() + 0.3) / ProfundidadCalizEmp_m
                            If Coef = 0 Then Coef = 1
                            If Coef > 1 Then Coef = 1


                            FCaliz = Me.Res_Caliz_F2(IHipo) / Coef            'F2: Carga resultante máxima tangencial; Afecta la longitud que empotra
                    End Select

                    'Comprobamos
                    ConArmadura = False

                    Dim NCercos As Integer = 0
                    Dim ØV As Double = _Res_Caliz_CercosSup_D
                    ' Sizes the vertical socket bars. Example with fyd 434.8 N/mm2, FCaliz 100 kN,
                    ' LMaxPilar 0.4 m, and As_cm2 giving 1.13 for Ø12 and 0.785 for Ø10: Ø12 needs
                    ' 230 / 113 = 2 by CInt, plus 1 = 3 rows at 0.70 / 2 = 0.35 m, which is too
                    ' far apart. Ø10 then needs 230 / 78.5 = 3, plus 1 = 4 rows at 0.233 m, and
                    ' the loop ends.
                    Do
                        Dim Area_cm2 As Double = EHE08.As_cm2(ØV, 1) * 100
                        Dim NPosibles As Double = FCaliz / (CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Hipotesis(IHipo).Tipo) / 1000)
                        ' NPosibles is kN over kN/mm2, so it is mm2 of steel. CInt rounds to the
                        ' nearest integer (halves to even), and the +1 adds a row above the
                        ' rounded quotient.
                        NCercos = CInt(NPosibles / Area_cm2) + 1            'Número de cercos que va x 2, aunque como está uno al final lo ajustaremos.
                        Dim SepVertical_m As Double = 0

                        ' At least 3 rows, so the spacing divisor below is never less than 2.
                        If NCercos <= 2 Then NCercos = 3
                        ' Rows are spread over the column's largest side plus 0.3 m.
                        SepVertical_m = (LMaxPilar_m() + 0.2 + 0.1) / (NCercos - 1)            'Tiene que ser equidistante
                        Dim EstriboUSaturado As Boolean = False
                        'Si empieza a haber más de 3 filas se cambia, si no, no
                        If SepVertical_m > 0.3 Then
                            Select Case ØV
                                ' Ø10 is the smallest size tried, so instead of stepping down it
                                ' adds a row and ends the loop.
                                Case 10 : NCercos += 1 : EstriboUSaturado = True
                                Case 12 : ØV = 10
                                Case 16 : ØV = 12
                                Case 20 : ØV = 16
                                Case 25 : ØV = 20
                                Case Else : EstriboUSaturado = True
                            End Select
                        Else
                            EstriboUSaturado = True
                        End If

                        ' Turns rows into a bar count; 4 rows give (4 - 2) * 4 + 4 = 12. When the
                        ' loop repeats, the next pass recomputes NCercos from scratch.
                        NCercos = (NCercos - 2) * 4 + 4           'Ajustamos el número de cercos
                        If EstriboUSaturado Then Exit Do
                    Loop
                    ' Keeps the largest vertical diameter over all hypotheses. The count is raised
                    ' only when this hypothesis uses that same diameter.
                    If _Res_Caliz_ArmVertical_D < ØV Then _Res_Caliz_ArmVertical_D = ØV
                    If _Res_Caliz_ArmVertical_D = ØV AndAlso NCercos > _Res_Caliz_ArmVertical_N Then _Res_Caliz_ArmVertical_N = NCercos

                Next


                'Ejecucion correcta
                _Res_TodoOk = Not Error_

                Return _Res_TodoOk

            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex, "")
            End Try
        End Function
        Public ReadOnly Property CantoPunzonamiento_m() As Double
            Get
                ' Punching depth is CantoUtil, reduced by the socket depth only for an internal
                ' socket.
                CantoPunzonamiento_m = CantoUtil
                If TipoConexion = TipoDeConexion.CalizInterior Then CantoPunzonamiento_m -= ProfundidadCaliz_m
            End Get
        End Property

    End Class
End Class
