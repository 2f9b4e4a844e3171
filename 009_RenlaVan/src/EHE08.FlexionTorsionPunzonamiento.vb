Imports System.Math
Imports BelreMex

'''<summary>Módulo para cálculos de Hormigón Segun la Instrucción Española EHE08</summary>
Partial Public Class EHE08


    Partial Public Class ELU
        Partial Public Class Flexion

            ''' <summary>Calcula la sección de hormigón armado</summary>
            ''' <param name="NInf">Devuelve en casos de tracción y en elementos no pretensados el número de redondos en tracción, si debe incrementarse para respetar el mínimo</param>
            ''' <param name="NSup">Devuelve en casos en los que hay tracción el número de redondos en tracción, si debe incrementarse para respetar el mínimo</param>
            ''' <param name="D_Comprimido_mm">Devuelve (+) el recubrimiento superior, (-) el inferior, si ha incrementado la armadura para respetar cuantías mínimas</param>
            ''' <param name="CantoUtil">Si se indica será el canto útil, si no un valor nulo devuelve la suma del recubrimiento en traccción, mas el dimensionado a traccción y el recubrimiento en compresión</param>
            Public Sub CalculaSeccion(ByRef MdPos_mKN As Double, ByRef MdNeg_mKN As Double, ByRef NInf As Integer, ByRef NSup As Integer,
                                        ByRef As_Inf As Double, ByRef As_Sup As Double,
                                        Optional ByRef CantoUtil As Double = 0, Optional ByRef D_Comprimido_mm As Double = 0)
                Dim n As Integer, m As Integer
                Dim CU As Double, Cu_Comp As Double
                Dim MomNeg As Boolean
                'hallamos las características de la sección
                Dim B As Double = Seccion.ColContornos(1).D(2)

                '-------DIMENSIONADO ( >0 -> Tracción, <0 -> Compresión)
                If MdNeg_mKN < 0 Then   'ARMADURA INFERIOR cuando hay Mneg
                    MomNeg = True

                    Select Case Seccion.TipoContorno
                        Case JaldaFen.ClContorno.TiposContorno.Rectangular
                            CalculaR(MdNeg_mKN, NSup, NInf, As_Sup, As_Inf, CantoUtil)
                        Case JaldaFen.ClContorno.TiposContorno.T
                            CalculaT(MdNeg_mKN, NSup, NInf, As_Sup, As_Inf, CantoUtil)
                        Case JaldaFen.ClContorno.TiposContorno.I
                            CalculaI(MdNeg_mKN, NSup, NInf, As_Sup, As_Inf, CantoUtil)
                        Case Else
                            ' NSup, NInf, As_Sup and As_Inf keep the caller's values after this
                            ' message.
                            MsgBox("Tipo de sección no permitido")
                    End Select

                    ' D_Comprimido_mm is set only when the bottom count exceeds the minimum number
                    ' of bars.
                    If NInf > mvarNMinRedondos Then
                        D_Comprimido_mm = DT_mm
                    End If

                Else 'Redondos mínimos beta, PILARES o ARMADURA DE MONTAJE
                    ' With no negative moment the incoming ByRef results are discarded and only
                    ' minimum bar counts remain, two fewer per face when AsMontaje is positive.
                    NInf = 0
                    NSup = 0
                    As_Sup = 0
                    As_Inf = 0
                    If AsMontaje > 0 Then
                        'Parte de armadura de montaje
                        NInf = System.Math.Max(NInf, mvarNMinRedondos - 2)
                        NSup = System.Math.Max(NSup, mvarNMinRedondos - 2)
                    Else
                        NInf = System.Math.Max(NInf, mvarNMinRedondos)
                        NSup = System.Math.Max(NSup, mvarNMinRedondos)
                    End If
                End If

                '-------DIMENSIONADO ( >0 -> Tracción, <0 -> Compresión)
                If MdPos_mKN > 0 Then 'ARMADURA SUPERIOR cuando hay Mpos
                    MomNeg = True

                    Select Case Seccion.TipoContorno
                        Case JaldaFen.ClContorno.TiposContorno.Rectangular
                            ' The output order is mirrored from the negative-moment call: here the
                            ' first count and area go to the bottom face, there to the top. An
                            ' unknown section type leaves n, m, CU and Cu_Comp at 0, so the Max
                            ' merges below keep the earlier values.
                            CalculaR(MdPos_mKN, n, m, CU, Cu_Comp, CantoUtil)
                        Case JaldaFen.ClContorno.TiposContorno.T
                            CalculaT(MdPos_mKN, n, m, CU, Cu_Comp, CantoUtil)
                        Case JaldaFen.ClContorno.TiposContorno.I
                            CalculaI(MdPos_mKN, n, m, CU, Cu_Comp, CantoUtil)
                    End Select
                    ' Each face keeps the larger of the demands from the negative and positive
                    ' moments.
                    NSup = System.Math.Max(m, NSup)
                    NInf = System.Math.Max(n, NInf)

                    If NSup > mvarNMinRedondos Then
                        D_Comprimido_mm = System.Math.Max(D_Comprimido_mm, DC)
                    End If
                    As_Sup = System.Math.Max(Cu_Comp, As_Sup)
                    As_Inf = System.Math.Max(CU, As_Inf)

                End If


                If mvarSepMaxima <> 0 Then
                    'ARQ CANTO
                    Dim d As Double = B * 100 / mvarSepMaxima
                    ' CInt rounds to nearest with ties to even, so this test turns it into a
                    ' ceiling: 1.2 and 1.7 both give 2, and 2.5 gives 3. With B = 0.30 and
                    ' mvarSepMaxima = 20, d = 1.5 becomes 2 bars.
                    If CInt(d) < d Then
                        d = CInt(d) + 1
                    End If
                    'ARQ CANTO-FIN
                    If mvarDMontaje > 0 Then d -= 2
                    NSup = System.Math.Max(NSup, CInt(d))
                    If Seccion.TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular Then
                        NInf = System.Math.Max(NInf, CInt(d))
                    End If
                End If

                ' MomNeg is set in both design branches, so this runs only when MdNeg_mKN ≥ 0 and
                ' MdPos_mKN ≤ 0. Any CantoUtil passed in is then replaced by CantoMax.
                If Not MomNeg Then
                    CantoUtil = mvarSeccion.CantoMax
                End If

            End Sub
            Private Function AsMinGeometrico(Optional ByRef Asmg1 As Double = Nothing, Optional ByRef Asmg2 As Double = Nothing) As Boolean

                Try

                    'ARMADURA LONGITUDINAL BANDA TRACCION
                    If mvarCalcMinGeom Then
                        If mvarMinimosManuales Then
                            ' Coefficients are per thousand of the gross area; A·10000/1000 scales
                            ' A by 10, so 3.3 with A = 0.12 gives 3.96.
                            Asmg1 = mvarCoefMinGeoTraccion * mvarSeccion.A * 10000 / 1000
                            Asmg2 = mvarCoefMinGeoCompresion * mvarSeccion.A * 10000 / 1000
                        Else
                            Asmg1 = JaldaFen.EHE08.ArmaduraMinima.AsTraccion_cm2(mvarTipoElemento, mvarSeccion.A, _Material.AceroPasivo.fyk_Nmm2)
                            ' Both values come from the same call, so Asmg2 equals Asmg1 until the
                            ' footing and slab case below.
                            Asmg2 = JaldaFen.EHE08.ArmaduraMinima.AsTraccion_cm2(mvarTipoElemento, mvarSeccion.A, _Material.AceroPasivo.fyk_Nmm2)

                            'ARQ CANTO
                            'ARQ ... En los elementos realizados con hormigones de resistencia característica igual o superior a 30 N/mm², 
                            'ARQ ... y en losas apoyadas sobre el terreno, la cuantía geométrica mínima de armadura en tracción es 
                            'ARQ ... 0,8 por mil para aceros de acero B-400-S (2 por mil para aceros B-500 S) 
                            'ARQ ... y 0,6 por mil para aceros B400SD (l,5 por mil para B500SD, por 1000).
                            'ARQ ... Para losas sobre el terreno, no es necesario disponer armado alguno
                            Select Case mvarTipoElemento
                                ' Footings and slabs keep no minimum for Asmg2 unless mvarMinC30T
                                ' is set.
                                Case BelreMex.EHE08.TipoElemento.Zapatas, BelreMex.EHE08.TipoElemento.Losas
                                    If Not mvarMinC30T Then
                                        Asmg2 = 0
                                    End If
                            End Select
                            'ARQ CANTO-FIN

                        End If

                        ' When mvarCalcMinGeom is off, or after an exception, the function returns
                        ' False and Asmg1 and Asmg2 keep their values.
                        Return True
                    End If


                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try


            End Function
            Private Function AsMinMecanico(ByRef As1 As Double) As Double
                Dim fmd_kN_cm As Double, fcd_kN_cm2 As Double, D As Double, z As Double
                Dim W As Double, Valor As Double
                If mvarCalcMinMeca Then
                    'ARMADURA LONGITUDINAL BANDA TRACCION
                    fmd_kN_cm = Material.AceroPasivo.fyd_Nmm2(_Situacion) / 98
                    fcd_kN_cm2 = Material.Hormigon.fcd_Nmm2(_Situacion) * 1000 / gl_g
                    D = mvarSeccion.ColContornos(1).D(1)
                    ' z is the distance from the centroid to the fibre at D, and W = I1/z. A zero
                    ' or negative z leaves W, and so the result, at 0.
                    z = D - mvarSeccion.VG
                    W = 0
                    If z > 0 Then
                        W = mvarSeccion.I1 / z
                    End If
                    Valor = 0
                    ' A zero or negative fmd_kN_cm gives 0.
                    If fmd_kN_cm > 0 Then
                        Valor = 0.25 * fcd_kN_cm2 / fmd_kN_cm * W / D
                        If Valor > As1 Then
                            If (W > 0) And (fcd_kN_cm2 > 0) Then
                                Dim CoefRed As Double
                                ' Let r = As1·D·fmd/(W·fcd). Valor before this line is 0.25·As1/r,
                                ' so this branch runs only when r < 0.25. It gives (1.5 −
                                ' 1.95·r)·As1, between about 1.01·As1 and 1.5·As1; r = 0.1 gives
                                ' 1.305·As1.
                                CoefRed = 1.5 - 1.95 * As1 * D * fmd_kN_cm / W / fcd_kN_cm2
                                Valor = CoefRed * As1
                            End If
                        End If

                    End If

                    Return Valor
                Else
                    Return 0

                End If

            End Function
            Private Function As_primer_tanteo(ByRef Md_mKN As Double, ByRef H As Double) As Double
                ' When fyd or H is 0 the function value is never assigned, so it returns 0.
                If (_Material.AceroPasivo.fyd_Nmm2(_Situacion) = 0) Or (H = 0) Then
                Else
                    As_primer_tanteo = Md_mKN / gl_g * 1000 / 0.81 / (_Material.AceroPasivo.fyd_Nmm2(_Situacion) * 100 / gl_g) / H
                End If

            End Function
            Private Function DimeNumeroRedondosFila(ByVal AnchoSeccion_m As Double, ByRef DL_mm As Double, ByRef DCerco_mm As Double, ByVal RL_cm As Double,
                                      ByVal SH_cm As Double) As Integer

                Try

                    Dim NDef_RF As Integer, CabeEnRecta_RF As Double

                    'SEPARACIONES ENTRE REDONDOS

                    If (DL_mm / 10 + SH_cm) <> 0 Then
                        ' n bars plus n − 1 gaps must fit between covers and stirrups, so n ≤
                        ' (free width + SH)/(bar + SH). Width 0.30 m, RL 3 cm, stirrup 8 mm, bar
                        ' 16 mm and SH 2.5 cm give 24.9/4.1 = 6.07, that is 6 bars.
                        CabeEnRecta_RF = (AnchoSeccion_m * 100 - 2 * RL_cm - 2 * DCerco_mm / 10 + SH_cm) / (DL_mm / 10 + SH_cm)
                    Else
                        CabeEnRecta_RF = 0
                    End If

                    'CAMBIO pq. cuando da un número entero problemas de redondeo(como 37.000005 > 37 => 38 contra lo deseado)
                    NDef_RF = CabeEnRecta_RF
                    ' The implicit Double to Integer conversion rounds to nearest, so stepping
                    ' back when it rounded up gives the floor: 6.7 gives 6, not 7.
                    If (NDef_RF > CabeEnRecta_RF) Then NDef_RF -= 1

                    DimeNumeroRedondosFila = NDef_RF

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End Function
            Private Function Disposicion(ByVal B As Double, ByVal H As Double, ByRef Dp_m As Double, ByRef D_m As Double, ByRef Nt As Integer) As Boolean
                'para colocar los redondos de armado que tenga Nt de redondos en la traccion (Nt es el numero definitivo)
                'salen con coordenadas positivas, hay que reflejarlos hacia el negativo
                'adaptada Calcula_Canto
                Try
                    If (H = 0) Then
                        Disposicion = False
                        Exit Function
                    ElseIf Nt = 0 Then
                        ' With no tension bars the effective depth is the full height, and Dp_m is
                        ' left untouched.
                        D_m = H
                        Return True
                    End If

                    Dim NReal As Integer
                    Dim Nfilas_real As Double
                    Dim i As Integer
                    Dim NRedondosAcumulados As Integer
                    Dim Dp_tot_cm As Double, D_cm As Double
                    Dim Ri_cm As Double
                    Dim SeparacionRedondos As Double, Dp_tot As Double

                    Dim DCerco_mm As Double

                    DCerco_mm = mvarDcerco

                    NReal = DimeNumeroRedondosFila(B, mvarDT_mm, DCerco_mm, mvarRL, mvarSH)

                    If NReal = 0 Then
                        MsgBox("Escoja un ancho mayor para que quepan los redondos.")
                        Disposicion = False
                        Exit Function
                    End If

                    'REDONDOS EN TRACCIÓN
                    ' ---- redondos en (m-1) filas y los que sobran en la última

                    Nfilas_real = Nt / NReal
                    Dim NTotalFilas As Integer
                    ' This is the same ceiling trick as for the row count. 8 bars at 3 per row
                    ' give 2.67, so 3 rows, with 8 − 2·3 = 2 bars in the last row.
                    NTotalFilas = Nfilas_real
                    If Nfilas_real > NTotalFilas Then NTotalFilas += 1
                    NRedondosAcumulados = Nt - (NTotalFilas - 1) * NReal

                    Dim NRedondosFilaActual As Integer

                    For i = 1 To NTotalFilas
                        Ri_cm = mvarRI + DCerco_mm / 10 + (i - 1) * (mvarSV + mvarDT_mm / 10) + mvarDT_mm / 20

                        If i <> NTotalFilas Then
                            NRedondosFilaActual = NReal
                        Else
                            NRedondosFilaActual = NRedondosAcumulados
                        End If

                        Dp_tot_cm += Ri_cm * NRedondosFilaActual
                    Next

                    ' Bar-count-weighted mean distance from the tension face to the bar centres.
                    ' With mvarRI 3 cm, stirrup 8 mm, mvarSV 2.5 cm and 16 mm bars, rows sit at
                    ' 4.6, 8.7 and 12.8 cm, and 3+3+2 bars average 8.19 cm.
                    SeparacionRedondos = Dp_tot_cm / Nt

                    'REDONDOS EN COMPRESIÓN
                    Dp_tot = H * 100 - SeparacionRedondos
                    ' The compression steel centre uses the same cover mvarRI as the tension face,
                    ' plus the stirrup and half of mvarDC.
                    D_cm = mvarRI + (DCerco_mm + mvarDC / 2) / 10


                    ' On failure D_m and Dp_m keep the caller's values and the function returns
                    ' False.
                    If Dp_tot <= 0 Then
                        Dp_tot = 0
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        MsgBox("La armadura no cabe. Aumente el canto o el diámetro.")
                        Disposicion = False
                    Else
                        D_m = Dp_tot / 100
                        Dp_m = D_cm / 100
                        Disposicion = True
                    End If 'sale con la armadura situada

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End Function
            ''' <summary>
            ''' Diametro_mm / 20 is the radius in cm, so one 16 mm bar gives 2.01 cm².
            ''' </summary>
            Private Function AreaArmado_cm2(ByRef NRedondos As Integer, ByRef Diametro_mm As Double) As Double
                'calcula el área en cm² de la armadura formada por Nredondos de diámetro Diametro_mm

                AreaArmado_cm2 = NRedondos * Math.PI * ((Diametro_mm / 20) ^ 2) 'cm²

            End Function
            Private Sub CalculaArmadura(ByRef Ancho As Double, ByRef C_Util As Double, ByRef Md_mKN As Double, ByRef RecSup_m As Double, ByRef IncTCortante As Double,
                                        Optional ByRef Uo_kN As Double = 0, Optional ByRef Us1_kN As Double = 0, Optional ByRef Us2_kN As Double = 0,
                                        Optional ByRef X_fn As Double = 0, Optional ByRef As1 As Double = 0, Optional ByRef As2 As Double = 0,
                                        Optional ByRef Mlim_mKN As Double = 0)

                'para secciones rectangulares

                Try

                    Dim ey As Double, fyd_kN_cm2 As Double, fcd_Nmm2 As Double, lambda As Double
                    Dim ecu As Double, C1 As Double, Xn As Double, Beta_lim As Double

                    ey = _Material.AceroPasivo.ey(_Situacion)
                    fyd_kN_cm2 = _Material.AceroPasivo.fyd_Nmm2(_Situacion) / 10
                    fcd_Nmm2 = _Material.Hormigon.fcd_Nmm2(_Situacion) * 1000
                    lambda = _Material.Hormigon.Lambda_DiagramaRectangular
                    ecu = _Material.Hormigon.ecu

                    'Control
                    If (ecu + ey) = 0 Then
                        MsgBox("Materiales inadecuados")
                        Return
                    End If

                    'Profundidad adimensional de del eje neutro C1 = Xn / C_util --> Xn = C_Util * C1 
                    C1 = ecu / (ecu + ey)
                    Xn = C1 * C_Util
                    Beta_lim = lambda * C1 * (1 - lambda / 2 * C1)

                    'compresión en el hormigón de todo el área comprimida 
                    Uo_kN = fcd_Nmm2 * Ancho * C_Util

                    ' Uo_kN is set before fcd_Nmm2 is scaled by CoefMu_Diagrama, so callers get
                    ' the unscaled block force while Mus and Us1_kN use the scaled one. Keep this
                    ' order.
                    Dim Mus As Double = Uo_kN * _Material.Hormigon.CoefMu_Diagrama
                    fcd_Nmm2 *= _Material.Hormigon.CoefMu_Diagrama

                    'Momento flector reducido
                    Mlim_mKN = Beta_lim * Mus * C_Util

                    Us1_kN = 0
                    Us2_kN = 0

                    If Mlim_mKN > Md_mKN Then 'no es necesario armadura en la compresión
                        'todo en tracción

                        '-------Hormigon
                        'Profundidad de la fibra neutra x con Md
                        Dim Md_X_C_Util As Double

                        ' Solves Md = Mus·C_Util·ξ·(1 − ξ/2) for ξ = Xn/C_Util, where Xn is the
                        ' depth of the rectangular stress block. X_fn divides by lambda to get the
                        ' neutral axis itself. The root stays real here because Md < Mlim, and
                        ' Beta_lim = t·(1 − t/2) with t = lambda·C1 never exceeds 0.5.
                        Md_X_C_Util = 1 - System.Math.Sqrt(1 - 2 * Md_mKN / Mus / C_Util)
                        Xn = C_Util * Md_X_C_Util
                        X_fn = Xn / lambda

                        '-------ACERO
                        'Compresión en el hormigón
                        Us1_kN = fcd_Nmm2 * Ancho * Xn

                    Else 'no es suficiente con el hormigón, se añade en la compresión
                        '-------Hormigon
                        'Xn en psicion límite
                        X_fn = C1 * C_Util

                        '-------Acero
                        'Valor hasta el canto efectivo
                        Us2_kN = (Md_mKN - Mlim_mKN) / (C_Util - RecSup_m)
                        'Escrito con signo positivo
                        Us1_kN = lambda * C1 * Mus + Us2_kN

                    End If

                    ' IncTCortante is added to the tension force only, not to As2.
                    As1 = (Us1_kN + IncTCortante) / fyd_kN_cm2
                    As2 = Us2_kN / fyd_kN_cm2

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End Sub

            ''' <summary>
            ''' Returns 1 when the block stays in the flange, 2 when Md is within Mlim, and 3 when
            ''' compression steel is added. It returns 0 when the materials check fails or an
            ''' exception is caught.
            ''' </summary>
            Private Function CalculaArmadura_T(ByVal B1 As Double, ByVal B2 As Double, ByVal H1 As Double, ByVal H2 As Double, ByVal C_Util As Double, ByVal Md_mKN As Double, ByVal RecSup_m As Double, _
                                    ByRef IncTCortante As Double, ByRef Uo_ala_kN As Double, ByRef Uo_alma_kN As Double, ByRef Us1_kN As Double, ByRef Us2_kN As Double, _
                                    ByRef XX As Double, ByRef As1 As Double, ByRef As2 As Double, _
                                    Optional ByRef Mlim_mKN As Double = 0) As Integer
                Try

                    Dim fyd_kN_cm2 As Double, fcd_Nmm2 As Double, ey As Double, ecu As Double
                    Dim lambda As Double, C1 As Double
                    Dim fibraneutra_fr As Double, Md_mKN_lim_prov As Double

                    fyd_kN_cm2 = _Material.AceroPasivo.fyd_Nmm2(_Situacion) / 10
                    fcd_Nmm2 = _Material.Hormigon.fcd_Nmm2(_Situacion) * 1000
                    ey = _Material.AceroPasivo.ey(_Situacion)
                    ecu = _Material.Hormigon.ecu

                    If (ecu + ey) = 0 Then
                        MsgBox("Materiales mal definidos")
                        Exit Function
                    End If

                    lambda = _Material.Hormigon.Lambda_DiagramaRectangular

                    'compresión en el hormigón
                    Uo_ala_kN = fcd_Nmm2 * (B1 - B2) * H2
                    Uo_alma_kN = fcd_Nmm2 * B2 * C_Util

                    'Momentos máximos que resisten
                    Dim Mu_ala As Double = Uo_ala_kN * _Material.Hormigon.CoefMu_Diagrama
                    Dim Mus As Double = Uo_alma_kN * _Material.Hormigon.CoefMu_Diagrama

                    fcd_Nmm2 *= _Material.Hormigon.CoefMu_Diagrama

                    '-----MOMENTO FLECTOR REDUCIDO
                    C1 = ecu / (ecu + ey)
                    fibraneutra_fr = C1 * C_Util
                    'Todo el momento negativo es menor o mayor que el que resiste el ala (no se utiliza la armadura a compresión)
                    Md_mKN_lim_prov = fcd_Nmm2 * B1 * H2 * (C_Util - 0.5 * H2) 'el soporta sin calcular

                    If Md_mKN < Md_mKN_lim_prov Then 'hay que calcularlo como teniendo sección rectangular B1*CU
                        ' A literal is passed for Uo_kN, so Uo_ala_kN and Uo_alma_kN keep the
                        ' values set above.
                        CalculaArmadura(B1, C_Util, Md_mKN, RecSup_m, IncTCortante, 0, Us1_kN, Us2_kN, XX, As1, As2, Mlim_mKN)
                        CalculaArmadura_T = 1 'el ala sin Armadura en compresion
                        Exit Function
                    Else
                        Dim Beta_lim As Double
                        Beta_lim = lambda * C1 * (1 - lambda / 2 * C1)
                        Mlim_mKN = Mu_ala * (C_Util - H2 / 2) + Beta_lim * (Mus) * C_Util
                        If Mlim_mKN > Md_mKN Then
                            '-----HORMIGON
                            Dim Md_X_C_Util As Double

                            ' The added term equals 2·Mu_ala·(C_Util − H2/2)/(Mus·C_Util). The web
                            ' is therefore sized for Md minus the moment carried by the flange
                            ' overhangs, with the same root as the rectangular case.
                            Md_X_C_Util = 1 - System.Math.Sqrt(1 - 2 * Md_mKN / (Mus * C_Util) + 2 * (B1 - B2) / (B2 * C_Util ^ 2) * H2 * (C_Util - H2 / 2))
                            Dim Xn As Double = C_Util * Md_X_C_Util
                            XX = Xn / lambda
                            Us1_kN = Mu_ala + fcd_Nmm2 * B2 * Xn

                            '-----ACERO
                            'Compresión en el hormigón
                            As1 = (Us1_kN + IncTCortante) / fyd_kN_cm2

                            ' This branch assigns neither Us2_kN nor As2, so they keep the
                            ' caller's values.
                            CalculaArmadura_T = 2 ' Sección en T, alma con armadura en compresión, ala maciza
                            Exit Function

                        Else
                            XX = fibraneutra_fr
                            'Ala y alma en tracción
                            Us2_kN = (Md_mKN - Mlim_mKN) / (C_Util - RecSup_m)
                            As2 = Us2_kN / fyd_kN_cm2
                            Us1_kN = Us2_kN + lambda * C1 * Mus + Mu_ala
                            As1 = (Us1_kN + IncTCortante) / fyd_kN_cm2

                            CalculaArmadura_T = 3 ' Sección en T ala y alma con armadura en compresión
                            Exit Function

                        End If

                    End If

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End Function

            ''' <summary>
            ''' Mu = U·Canto·(1 − U/(2·Uc)) for a rectangular block, and the larger of the
            ''' net-tension and plain-tension forms is returned. Us1 300, Us2 0, Uc 1000 and Canto
            ''' 0.5 give 127.5. Returns 0 when Uc is 0 or on an exception.
            ''' </summary>
            Public Shared Function MomentoUltimoSeccionR(ByVal Canto As Double, ByVal RecSup As Double, ByVal Uc As Double, ByVal Us1 As Double, ByVal Us2 As Double) As Double
                If (Uc <> 0) Then
                    Try
                        'compresión > tracción
                        Dim Mu_Con_Traccion As Double = (Us1 - Us2) * Canto * (1 - (Us1 - Us2) / 2 / Uc) + Us2 * ((Canto - RecSup))
                        'compresión < tracción
                        Dim Mu_Sin_Traccion As Double = (Us1 * Canto * (1 - Us1 / 2 / Uc))

                        Return System.Math.Max(Mu_Con_Traccion, Mu_Sin_Traccion)

                    Catch ex As Exception
                        MsgBox("MomentoUltimoSeccionR" & ex.ToString)
                    End Try
                Else
                    Return 0
                End If
            End Function
            ''' <summary>
            ''' The block stays in the flange while the net tension Us1 − Us2 is below Uo_Ala.
            ''' Returns 0 when Uc is not positive in that case, or when Uo_Alma is 0 in the web
            ''' case.
            ''' </summary>
            Public Shared Function MomentoUltimoSeccionT(ByVal C_Util As Double, ByVal B1 As Double, ByVal H2 As Double, ByVal Recsup As Double, ByVal Uo_Ala As Double, ByVal Uo_Alma As Double, ByVal Us1 As Double, ByVal Us2 As Double, ByVal fcd As Double) As Double
                'La formulación está comprobada en Excell ej. ala invertida

                If (Us1 - Us2) < Uo_Ala Then
                    'el ala totalmente comprimida y el alma sin comprimir

                    Dim Uc As Double

                    'Zona totalmente comprimida en el alma para el Uo máximo del alma
                    Uc = fcd * 100 * 10 * C_Util * B1
                    If Uc > 0 Then
                        Dim Mu_Con_Traccion As Double = (Us1 - Us2) * C_Util * (1 - (Us1 - Us2) / 1.7 / Uc) + Us2 * (C_Util - Recsup)
                        Dim Mu_Sin_Traccion As Double = Us1 * C_Util * (1 - Us1 / 1.7 / Uc)
                        Return System.Math.Max(Mu_Con_Traccion, Mu_Sin_Traccion)
                    End If
                Else
                    'se supera el ala y queda el alma parcialmente comprimida
                    If (Uo_Ala < 0) And ((Us1 - Us2) < System.Math.Abs(Uo_Ala)) Then
                        'Nota de momento no está considerado el caso de  ala traccionada
                        'y se supera el Uo_Ala, se corrige para que no salga alma en tracción.
                        Uo_Ala = 0
                        Uo_Alma = fcd * 100 * 10 * C_Util * B1 'no entra el Uo del alma sino el del ala
                    End If

                    If Uo_Alma <> 0 Then

                        Dim Traccion As Double
                        Dim CompAla As Double
                        Dim CompAlma As Double

                        ' Sums the moments of the compression steel, the flange block at
                        ' mid-thickness, and the web block carrying the net tension left after the
                        ' flange.
                        Traccion = Us2 * (C_Util - Recsup)
                        CompAla = Uo_Ala * (C_Util - H2 / 2)
                        CompAlma = (Us1 - Us2 - Uo_Ala) * C_Util * (1 - (Us1 - Us2 - Uo_Ala) / (2 * Uo_Alma))
                        Return Traccion + CompAla + CompAlma
                    End If

                End If


            End Function

            ''' <summary>
            ''' Clase compuesta para el dimensionado de armadura en secciones en flexión
            ''' </summary>
            Sub New()
                ' New instances default to the persistent or transient design situation.
                _Situacion = BelreMex.EHE08.TiposSituacion.PersistentesOTransit
            End Sub

        End Class
        
        Public Class Torsion

            ''' <summary>
            ''' he = max(A/U, 2c), and for hollow sections no more than ho. A 0.12, U 1.4 and c 0.03
            ''' give max(0.0857, 0.06) = 0.0857; hollow with ho 0.05 gives 0.05. U_m = 0 raises no
            ''' exception: Double division yields Infinity, or NaN when A_m2 is also 0.
            ''' </summary>
            Public Shared Function EspesorEficaz_he_m(ByVal A_m2 As Double, ByVal U_m As Double, ByVal c_m As Double, EsHueco As Boolean, ho_m As Double) As Double
                ' es el mayor valor entre 
                '   1º doble del recubrimiento de la armadura longitudinal del elemento (c_m)
                '   2º cociente entre el área encerrada por la línea media del perímetro (A_m2)
                ' y su perímetro (U_m) 
                Try
                    Dim CocienteAU As Double = A_m2 / U_m
                    Dim hmin As Double = 2 * c_m

                    Dim Resultado As Double


                    Resultado = System.Math.Max(CocienteAU, hmin)

                    If EsHueco Then Resultado = System.Math.Min(Resultado, ho_m)

                    EspesorEficaz_he_m = Resultado

                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try


            End Function

        End Class

        Partial Public Class Punzonamiento

            ''' <summary>
            ''' Calcula el coeficiente de seguridad al esfuerzo de punzonamiento sin armadura
            ''' </summary>
            ''' 
            ''' <param name="EHE_Mat">Material de tipo hormigón armado ya definido</param>
            ''' <param name="AnchoPilar_m">Ancho en m del pilar</param>
            ''' <param name="CantoPilar_m">Canto en m del pilar</param>
            ''' <param name="CantoUtil_m">Canto útil en m de la losa de cimentación</param>
            ''' <param name="Tipo_IBE">Forma del pilar (I Interior, B borde, E Esquina)</param>
            ''' <param name="Fsdef_kN">Esfuerzo de punzonamiento en kN</param>
            ''' <param name="RespChi">Coeficiente del canto útil para el límite de cortante</param>
            ''' <param name="RespTrd_Nmm2">Cortante límite en material de ref.</param>
            ''' <param name="RespFrd_kN">Esfuerzo cortante límite</param>
            ''' 
            Public Shared Function CoeficienteDeSeguridad(ByVal EHE_Mat As CMaterial, ByVal Situacion As BelreMex.EHE08.TiposSituacion, ByVal CantoUtil_m As Double, ByVal Cuantia As Double,
                                            ByVal AnchoPilar_m As Double, ByVal CantoPilar_m As Double, ByVal Tipo_IBE As String, ByVal Fsdef_kN As Double,
                                           Optional ByRef RespChi As Double = Nothing, Optional ByRef RespTrd_Nmm2 As Double = Nothing, Optional ByRef RespFrd_kN As Double = Nothing, Optional ByRef RespTsd_Nmm2 As Double = Nothing) As Double
                Try
                    Dim u1_m As Double = CalculaPerimetroCritico_m(AnchoPilar_m, CantoPilar_m, CantoUtil_m, Tipo_IBE)

                    'Factor de escala "Chi"
                    RespChi = EHE08.Chi(CantoUtil_m, 2)

                    'Cortante último en materiales de referencia "trd"
                    RespTrd_Nmm2 = EHE08.ELU.Punzonamiento.Trd_Nmm2(EHE_Mat, Situacion, RespChi, Cuantia)
                    RespFrd_kN = EHE08.ELU.Punzonamiento.Frd_kN(RespTrd_Nmm2, CantoUtil_m, u1_m)


                    RespTsd_Nmm2 = EHE08.ELU.Punzonamiento.Tsd_Nmm2(Fsdef_kN, u1_m, CantoUtil_m)
                    If RespTsd_Nmm2 <> 0 Then
                        ' Frd and Tsd both use u1·d, so this stress ratio equals RespFrd_kN /
                        ' Fsdef_kN.
                        Return RespTrd_Nmm2 / RespTsd_Nmm2
                    Else
                        ' Tsd is exactly 0 only when Fsdef_kN is 0 with nonzero u1 and depth; 999
                        ' is returned then instead of dividing.
                        Return 999
                    End If

                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function

            Public Shared Function Tsd_Nmm2(Fsdef_KN As Double, u1_m As Double, d_m As Double) As Double
                'Esfuerzo cortante efectivo en N/mm²
                Try
                    Dim Fsdef_N As Double = Fsdef_KN * 1000
                    Dim u1_mm As Double = u1_m * 1000
                    Dim d_mm As Double = d_m * 1000

                    ' 500 kN over u1 = 3 m and d = 0.25 m gives 500000 / 3000 / 250 = 0.667 N/mm².
                    Return Fsdef_N / u1_mm / d_mm

                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function

            Public Shared Function CalculaPerimetroCritico_m(ByVal AnchoPilar_m As Double, ByVal CantoPilar_m As Double, ByVal CantoUtilLosa_m As Double, ByVal Tipo_IBE As String) As Double
                Try
                    Dim Resp As Double = 0

                    ' Any zero dimension, or a type other than I, B or E, returns 0. A null
                    ' Tipo_IBE throws in ToUpper and is caught, also returning 0.
                    If AnchoPilar_m <> 0 And CantoPilar_m <> 0 And CantoUtilLosa_m <> 0 Then

                        Select Case Tipo_IBE.ToUpper
                            Case "I"
                                ' Perimeter at 2d from the column face: the straight sides plus
                                ' rounded corners totalling 2π·2d inside, half of that at an edge
                                ' and a quarter at a corner. A 0.30 × 0.30 column with d 0.25
                                ' gives 1.2 + 3.14 = 4.34 m inside.
                                Resp = AnchoPilar_m * 2 + CantoPilar_m * 2 + 4 * Math.PI * CantoUtilLosa_m
                            Case "B"
                                Resp = AnchoPilar_m * 2 + CantoPilar_m + 2 * Math.PI * CantoUtilLosa_m
                            Case "E"
                                Resp = AnchoPilar_m + CantoPilar_m + Math.PI * CantoUtilLosa_m
                        End Select
                    End If

                    Return Resp

                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try


            End Function
            Public Shared Function Trd_Nmm2(ByVal EHE_Mat As CMaterial, ByVal Situacion As BelreMex.EHE08.TiposSituacion, ByVal Chi As Double, ByVal CuantiaL As Double) As Double
                Try
                    If EHE_Mat Is Nothing Then
                        Return 0
                    End If

                    Dim RespFctA As Double
                    Dim RespFctB As Double

                    ' fck above 60 N/mm² is capped at 60 in both expressions.
                    Dim Fck As Double = System.Math.Min(EHE_Mat.Hormigon.fck_Nmm2, 60)

                    ' CuantiaL is a fraction, multiplied by 100 here. fck 25, γc 1.5, Chi 1.9 and
                    ' CuantiaL 0.005 give 0.228·12.5^(1/3) = 0.529 against the lower bound
                    ' 0.05·2.619·5 = 0.655, so 0.655 N/mm².
                    RespFctA = 0.18 / EHE_Mat.Hormigon.GammaC(Situacion) * Chi * (100 * CuantiaL * Fck) ^ (1 / 3)
                    RespFctB = 0.75 / 10 / EHE_Mat.Hormigon.GammaC(Situacion) * Chi ^ (1.5) * Fck ^ 0.5
                    Return System.Math.Max(RespFctA, RespFctB)
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function
            Public Shared Function Frd_kN(ByVal Trd_Nmm2 As Double, ByVal d_m As Double, ByVal u1_m As Double) As Double

                Try
                    Dim d_mm As Double = d_m * 1000
                    Dim u1_mm As Double = u1_m * 1000

                    ' N/mm² times mm² gives N, and dividing by 1000 gives kN: 0.655·250·4340/1000
                    ' = 711 kN.
                    Frd_kN = Trd_Nmm2 / 1000 * d_mm * u1_mm

                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function

        End Class

    End Class


End Class
