' Builds the structural concrete checks for punching shear, crack width, short corbels and
' footings: it formats punching results into a printable report, computes crack spacing, steel
' stress and crack width against a limit set by exposure class, sizes the two ties of a short
' corbel and checks its geometry and bearing stress, and keeps footing data whose column position
' follows from edge offsets. The checks are shared functions fed by their arguments, with results
' returned through ByRef parameters and a Boolean. In the corbel code the public Calcular calls
' DimensionesOK and then the private Calcular. The footing class keeps its state in private
' fields, and each offset setter re-runs CalculaExcentricidad.
Imports System.Math
Imports BelreMex

Partial Public Class EHE08

    Partial Public Class ELU

        Partial Public Class Punzonamiento

            ''' <summary>
            ''' Writes the already computed punching values into a report in four blocks (geometry,
            ''' reinforcement, forces, results). It computes nothing except the effective force and
            ''' the final verdict. The Boolean result is never assigned here, so callers get False.
            ''' </summary>
            Public Shared Function Imprimir(d_m As Double,
                                            AnchoPilar As Double,
                                            CantoPilar As Double,
                                            Tipopilar As String,
                                            u1_m As Double,
                                            EHE_Mat As CMaterial,
                                            Situacion As BelreMex.EHE08.TiposSituacion,
                                            ConArmaduraPunz As Boolean,
                                            DCerco_mm As Double,
                                            NRamas As Integer,
                                            Alfa As Double,
                                            Teta As Double,
                                            Tetae As Double,
                                            CuantiaL As Double,
                                            Fsd_kN As Double,
                                            Beta As Double,
                                            Taosd_Nmm2 As Double,
                                            Taord_Nmm2 As Double,
                                            Frd_kN As Double) As Boolean

                Try
                    Dim ClaveProtecc As String = ""
                    Dim Mat As String = ""
                    Dim Nombre As String = ""
                    ' When EsDemo returns True, a message is shown and the function leaves before
                    ' any editor is created, so no report appears.
                    If EsDemo(ClaveProtecc, Mat, Nombre) Then
                        MsgBox("Copia no registrada")
                        Exit Function
                    End If

                    ' The editor collects lines in the order they are added, so the order of the
                    ' AgregarLinea calls below is the order of the printed report.
                    Dim Editor As New SelraTra.ClassSelraTra
                    Editor.IniciarEditor()
                    Editor.TituloNombre = "STR Cálculo a punzonamiento"
                    Editor.TituloFecha = Format(Now, "dd/MM/yyyy")

                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("  GEOMETRIA:", Nothing)
                    Editor.AgregarLinea("  ——————————", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("     Canto útil          d = " & d_m.ToString & " m", Nothing)
                    Editor.AgregarLinea("                         ζ = " & Chi(d_m, 2), Nothing)
                    Editor.AgregarLinea("     Ancho pilar         b = " & AnchoPilar.ToString & " m", Nothing)
                    Editor.AgregarLinea("     Canto pilar         h = " & CantoPilar.ToString & " m", Nothing)
                    Editor.AgregarLinea("     Tipo pilar              " & Tipopilar, Nothing)
                    Editor.AgregarLinea("     Perímetro crítico  u1 = " & u1_m.ToString & " m", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    ' Hands the same editor to the material so that its block is printed between
                    ' the geometry and reinforcement sections, using the situation passed in.
                    EHE_Mat.Imprimir(Editor, Situacion)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("  DISPOSICION ARMADURAS:", Nothing)
                    Editor.AgregarLinea("  ——————————————————————", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    ' The stirrup diameter, leg count and the three angles are printed only when
                    ' there is punching reinforcement; otherwise a single line says there is none.
                    ' The longitudinal ratio is printed in both cases.
                    If ConArmaduraPunz Then
                        Editor.AgregarLinea("     Ø cercos   = " & DCerco_mm.ToString & " mm", Nothing)
                        Editor.AgregarLinea("     Nº ramas   = " & NRamas.ToString, Nothing)
                        Editor.AgregarLinea("     Ángulo de las armaduras con el eje de la PIeza          = " & Alfa.ToString & "º", Nothing)
                        Editor.AgregarLinea("     Ángulo de las bielas de compresión y el eje de la PIeza = " & Teta.ToString & "º", Nothing)
                        Editor.AgregarLinea("     Ángulo de referencia de inclinación de las fisuras      = " & Tetae.ToString & "º", Nothing)
                    Else
                        Editor.AgregarLinea("     Sin armadura de punzonamiento", Nothing)
                    End If
                    Editor.AgregarLinea("     Cuantía armadura longitudinal   ρl = " & CuantiaL.ToString, Nothing)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("  ESFUERZOS:", Nothing)
                    Editor.AgregarLinea("  ——————————", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("     Fsd    = " & Fsd_kN.ToString & " kN", Nothing)
                    Editor.AgregarLinea("     β      = " & Beta.ToString, Nothing)
                    ' The effective force is derived here rather than passed in. For example, Fsd
                    ' 500 kN with β 1.15 prints 575.00 kN. This is the only value given a fixed
                    ' two-decimal format; the others use the default ToString of the current
                    ' culture.
                    Editor.AgregarLinea("     Fsd,ef = " & Format(Fsd_kN * Beta, "#,###,##0.00") & " kN", Nothing)
                    Editor.AgregarLinea("     τsd    = " & Taosd_Nmm2.ToString & " N/mm2", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("  RESULTADOS:", Nothing)
                    Editor.AgregarLinea("  ———————————", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    Editor.AgregarLinea("     τrd    = " & Taord_Nmm2.ToString & " N/mm2", Nothing)
                    Editor.AgregarLinea("     Frd    = " & Frd_kN.ToString & " kN", Nothing)
                    Editor.AgregarLinea("", Nothing)
                    ' The verdict compares only the design stress with the resistant stress and
                    ' ignores Frd. Equal stresses count as valid.
                    If Taosd_Nmm2 <= Taord_Nmm2 Then
                        Editor.AgregarLinea("     DIMENSIONAMIENTO VÁLIDO", Nothing)
                    Else
                        Editor.AgregarLinea("     *** ERROR ***      τsd > τrd", Nothing)
                    End If

                    ' The report is shown only if every line above was added without an exception;
                    ' any error goes to a message box with the full exception text.
                    MostrarStrEd(Editor)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End Function

        End Class

    End Class

    Public Class ELS

        Public Class Fisuracion

            ''' <summary>
            ''' Crack check for a rectangular section under bending ("F") or tension ("T"). Widths
            ''' come in metres, cover and bar size in millimetres, and S_cm is spacing in
            ''' centimetres. S_cm is ByRef and comes back clamped. The function returns True
            ''' whenever the calculation finishes, even if the check fails; the verdict is in
            ''' RespOk, and RespRotura flags steel stress above fyd. It returns False on a zero
            ''' dimension, on an unknown Esfuerzo_FT, or after an exception.
            ''' </summary>
            Public Shared Function Calcular(Ancho_m As Double, Canto_m As Double, EHE_Mat As CMaterial,
                                         Beta As Double, K1 As Double, K2 As Double, Ass As Double, c_mm As Double, Fi_mm As Double,
                                         ByRef S_cm As Double, Esfuerzo_FT As String, Mk As Double, Nk As Double,
                                         Optional ByRef RespAcEficaz_cm2 As Double = 0, Optional ByRef RespMfis As Double = 0,
                                         Optional ByRef RespNFis As Double = 0, Optional ByRef RespSm_cm As Double = 0,
                                         Optional ByRef RespSigmaS As Double = 0, Optional ByRef RespSigmaSr As Double = 0,
                                         Optional ByRef RespRotura As Boolean = False, Optional ByRef RespEsm As Double = 0,
                                         Optional ByRef RespWk_mm As Double = 0, Optional ByRef RespWmax_mm As Double = 0,
                                         Optional ByRef RespOk As Boolean = False) As Boolean

                Try
                    Dim Situacion As BelreMex.EHE08.TiposSituacion = BelreMex.EHE08.TiposSituacion.EstadoLimiteFisuracion

                    ' All geometry below is in centimetres, so a 0.5 m depth becomes 50.
                    Dim Bx_cm As Double = Ancho_m * 100
                    Dim Hy_cm As Double = Canto_m * 100
                    If Bx_cm = 0 Or Hy_cm = 0 Then Return False
                    ' The cast to Acero fails with an exception, and so returns False through the
                    ' handler, if the passive steel of the material is of another type.
                    Dim Es_Nmm2 As Double = CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).Es_Nmm2

                    'Recubrimientos
                    Dim r_cm As Double = c_mm / 10 '(en elementos prefabricados el recubrimiento en 1,5 cm)
                    Dim Fi_cm As Double = Fi_mm / 10

                    ' Spacing cannot exceed the clear width left after two covers and two bar
                    ' diameters. For example, width 100 cm, cover 3.5 cm and bar 1.6 cm cap S at
                    ' 100 − 3.2 − 7 = 89.8 cm. The caller's variable is changed.
                    If S_cm > Bx_cm - 2 * Fi_cm - 2 * r_cm Then S_cm = Bx_cm - 2 * Fi_cm - 2 * r_cm

                    '1.- Calculo del acero eficaz
                    Select Case Esfuerzo_FT
                        Case "F"
                            ' In bending, a section wider than it is deep takes a quarter of its
                            ' gross area as the effective concrete area. Otherwise a band of depth
                            ' r + 7.5·Ø, at most half the depth, across the full width is used.
                            If Bx_cm > Hy_cm Then
                                RespAcEficaz_cm2 = Bx_cm * Hy_cm / 4
                            Else
                                Dim e As Double = r_cm + 7.5 * Fi_cm
                                e = Min(e, Hy_cm / 2)
                                RespAcEficaz_cm2 = e * Bx_cm
                            End If
                        ' In tension the whole gross section is effective.
                        Case "T"
                            RespAcEficaz_cm2 = Hy_cm * Bx_cm
                        Case Else
                            MsgBox("No disponible")
                            Return False
                    End Select

                    ' 2.- Separación media entre fisuras  Sm (cm) Ec. 49.2.4
                    If S_cm > 15 * Fi_cm Then S_cm = 15 * Fi_cm
                    ' Worked case: r = 3.5, S = 15 (below the 15·Ø = 24 cap), K1 = 0.125, Ø = 1.6,
                    ' Ac = 1250 and As = 10 cm². Sm = 7 + 3 + 0.4·0.125·1.6·1250/10 = 20 cm. Ass
                    ' must not be zero, and K1 scales only the last term.
                    RespSm_cm = 2 * r_cm + 0.2 * S_cm + 0.4 * K1 * Fi_cm * RespAcEficaz_cm2 / Ass

                    '5 Resistencia a flexotracion (Mf = fctm,fl * Wto)
                    Dim fctmfl As Double = EHE_Mat.Hormigon.fctmfl(Hy_cm * 10)
                    ' b·h³/12 in m⁴, with both sides converted back from centimetres to metres.
                    ' The depth is passed to fctmfl in millimetres (Hy_cm·10).
                    Dim Wto As Double = 1 / 12 * (Bx_cm / 100) * (Hy_cm / 100) ^ 3

                    '6.- Calculo de la tension de servicio de las armaduras  ;   7.- Condicion de no fisuracion por Tracción
                    Select Case Esfuerzo_FT
                        Case "F"
                            ' Dividing b·h³/12 by half the depth in metres gives the section
                            ' modulus. fctmfl in N/mm² times 1000 is kN/m², so the cracking moment
                            ' comes out in kN·m.
                            RespMfis = fctmfl * 1000 * Wto / (Hy_cm / 200) 'kN.m
                            ' Distance from the top face to the bar axis in metres (depth minus
                            ' cover minus one diameter). The stresses below use 0.8 times this
                            ' value as the lever arm.
                            Dim Z_m As Double = (Hy_cm - r_cm - Fi_cm) / 100
                            ' Steel stress just after cracking, capped at fyd. kN·m divided by m
                            ' and by m² (Ass/10000) gives kN/m², and /1000 turns that into N/mm².
                            RespSigmaSr = Min(RespMfis / 0.8 / Z_m / (Ass / 10000) / 1000, CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion))
                            ' The service moment Mk is assumed to be in kN·m so that the same unit
                            ' chain gives N/mm².
                            RespSigmaS = Mk / 0.8 / Z_m / (Ass / 10000) / 1000 'En N/mm2
                        Case "T"
                            ' fctmfl in N/mm² times the effective area in mm² (cm²·100) gives the
                            ' cracking axial force in newtons.
                            RespNFis = fctmfl * RespAcEficaz_cm2 * 100 'En N
                            RespSigmaSr = Min(RespNFis / (Ass * 100), CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion))
                            ' Nk is taken in kN; ×1000 gives N, divided by As in mm².
                            RespSigmaS = Nk * 1000 / (Ass * 100) 'En N/mm2
                        Case Else
                            MsgBox("No disponible")
                    End Select

                    ' ***********   Comprobacion de roturas   ***************
                    If RespSigmaS > CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(Situacion) Then
                        ' Only a flag and a message are set here; the calculation continues so the
                        ' strain and width outputs are still filled in.
                        MsgBox("Rotura por acero insuficiente. Dimensionamiento incorrecto." & vbCrLf &
                               "Sigma s > fyd   Aumente los cm2 de armadura.")
                        RespRotura = True
                    Else
                        RespRotura = False
                    End If

                    '8.- Deformacion unitaria media de las armaduras
                    RespEsm = RespSigmaS / Es_Nmm2 * (1 - K2 * (RespSigmaSr / RespSigmaS) ^ 2)
                    ' The strain is the service strain reduced by tension stiffening and floored
                    ' at 0.4·σs/Es. For example, σs 250, σsr 150, K2 0.5 and Es 200000 give
                    ' 0.00125·(1 − 0.18) = 0.001025, which is above the 0.0005 floor.
                    RespEsm = Max(RespEsm, 0.4 * RespSigmaS / Es_Nmm2)

                    '9.- Calculo de la abertura de fisura  Wk(mm)
                    RespWk_mm = Beta * RespSm_cm * RespEsm * 10

                    '9.1.-Apertura de fisuras máxima
                    RespWmax_mm = AperturaMaxima_Wmax_mm(EHE_Mat)
                    ' A failure flag forces a huge width, so the comparison below always reports
                    ' RespOk False in that case. Continuing the worked numbers with β 1.7 and Sm
                    ' 20 cm, Wk = 1.7·20·0.001025·10 ≈ 0.35 mm, where ×10 turns cm into mm.
                    If RespRotura Then RespWk_mm = 10 ^ 6

                    ' The limit comes from AperturaMaxima_Wmax_mm. When that function has no limit
                    ' it returns 0, and any positive width then fails.
                    If RespWk_mm <= RespWmax_mm Then RespOk = True Else RespOk = False

                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function


            ''' <summary>
            ''' Maximum crack width in mm, set only for reinforced concrete. The general exposure
            ''' class sets a base value and the specific class can then tighten it. Plain and
            ''' prestressed concrete show a message and return 0, as do a missing material or an
            ''' exception.
            ''' </summary>
            Public Shared Function AperturaMaxima_Wmax_mm(EHE_Mat As CMaterial) As Double
                Try
                    If EHE_Mat Is Nothing Then
                        MsgBox("No se ha definido el material")
                        Return 0
                    End If

                    Dim Wmax_mm As Double

                    ' Wmax_mm starts at 0, so any branch that does not assign it returns 0.
                    Select Case EHE_Mat.Hormigon.IndicativoHormigon

                        Case BelreMex.EHE08.Hormigon.TiposIndicativo.HormigonEnMasa
                            MsgBox("No se puede comprobar para hormigón en masa")

                        Case BelreMex.EHE08.Hormigon.TiposIndicativo.HormigonArmado

                            'EHE08 Tabla 50.3.3.b
                            'Según EHE08 Tabla 8.2.2
                            Select Case EHE_Mat.Hormigon.AmbClaseGeneral
                                ' The general classes map I → 0.4, IIa/IIb → 0.3, IIIa/IIIb/IV →
                                ' 0.2 and IIIc → 0.1 mm.
                                Case BelreMex.EHE08.Hormigon.TiposAmbiente.I
                                    Wmax_mm = 0.4

                                Case BelreMex.EHE08.Hormigon.TiposAmbiente.IIa,
                                     BelreMex.EHE08.Hormigon.TiposAmbiente.IIb
                                    Wmax_mm = 0.3

                                Case BelreMex.EHE08.Hormigon.TiposAmbiente.IIIa,
                                     BelreMex.EHE08.Hormigon.TiposAmbiente.IIIb,
                                     BelreMex.EHE08.Hormigon.TiposAmbiente.IV
                                    Wmax_mm = 0.2

                                Case BelreMex.EHE08.Hormigon.TiposAmbiente.IIIc
                                    Wmax_mm = 0.1

                            End Select

                            Select Case EHE_Mat.Hormigon.AmbClaseEspecifica
                                Case BelreMex.EHE08.Hormigon.TiposAmbEspecificos.NoEstablecida
                                    'No se usa

                                Case BelreMex.EHE08.Hormigon.TiposAmbEspecificos.ClaseQb

                                    Wmax_mm = Min(Wmax_mm, 0.3)

                                Case BelreMex.EHE08.Hormigon.TiposAmbEspecificos.ClaseQc,
                                     BelreMex.EHE08.Hormigon.TiposAmbEspecificos.ClaseQd

                                    ' Qc and Qd overwrite the limit with 0.1 whatever the general
                                    ' class gave, unlike the Min used for the other specific
                                    ' classes.
                                    Wmax_mm = 0.1

                                Case BelreMex.EHE08.Hormigon.TiposAmbEspecificos.ClaseE,
                                     BelreMex.EHE08.Hormigon.TiposAmbEspecificos.ClaseH

                                    ' E and H cap the limit at 0.2. NoEstablecida and Marina leave
                                    ' the general value unchanged.
                                    Wmax_mm = Min(Wmax_mm, 0.2)

                                Case BelreMex.EHE08.Hormigon.TiposAmbEspecificos.Marina

                                    'No se usa

                            End Select

                        Case BelreMex.EHE08.Hormigon.TiposIndicativo.HormigonPretensado
                            MsgBox("No disponible para hormigón pretensado")

                    End Select

                    Return Wmax_mm
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function

        End Class

    End Class

    Public Class Elementos

        Public Class MensulasCortas

            ''' <summary>
            ''' Opens the short-corbel form modally with the given material, which may be Nothing,
            ''' and disposes it after it closes. The Boolean result is never assigned.
            ''' </summary>
            Public Shared Function MostrarPantalla(Optional EHE_Mat As CMaterial = Nothing) As Boolean
                Try
                    Dim F As New FMensulaCorta
                    F.EHE_Mat = EHE_Mat
                    F.ShowDialog()
                    F.Dispose()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End Function

            ''' <summary>
            ''' Tie forces in kN and steel areas in cm² from the design loads. It writes only the
            ''' four ByRef outputs. On an exception it shows a message and leaves the outputs as
            ''' they were at that point.
            ''' </summary>
            Private Shared Function Calcular(Fvd_KN As Double, Fhd_KN As Double, fyd_Nmm2 As Double, CotgTeta As Double,
                                ByRef RespT1d_KN As Double, ByRef RespAs1_cm2 As Double,
                                ByRef RespT2d_KN As Double, ByRef RespAs2_cm2 As Double) As Boolean
                Try
                    ' The main tie carries the vertical load divided by the cotangent of the strut
                    ' angle, plus the full horizontal load. For example, Fvd 300, cot 1.4 and Fhd
                    ' 30 give 214.29 + 30 = 244.29 kN.
                    RespT1d_KN = Fvd_KN / CotgTeta + Fhd_KN
                    ' kN·1000/(N/mm²) gives mm², and /100 gives cm², so the net factor is ×10.
                    ' With the example above, 244.29/400·10 gives 6.11 cm². A zero fyd produces
                    ' infinity, not an exception.
                    RespAs1_cm2 = RespT1d_KN / fyd_Nmm2 * 10
                    ' The secondary tie is taken as 20 % of the vertical load: 60 kN for Fvd 300,
                    ' which is 1.5 cm² at fyd 400.
                    RespT2d_KN = 0.2 * Fvd_KN
                    RespAs2_cm2 = RespT2d_KN / fyd_Nmm2 * 10
                Catch ex As Exception
                    MsgBox("Calculando ménsula corta:" & ex.ToString)
                End Try
            End Function

            ''' <summary>
            ''' Smallest strut angle in radians that fits a lever arm of 0.85·d over the load
            ''' distance a. A zero d returns 0 instead of dividing by zero.
            ''' </summary>
            Public Shared Function DimeTetaMinimo_rad(A As Double, D As Double) As Double
                If D = 0 Then Return 0
                Return Atan(A / (0.85 * D))
            End Function

            ''' <summary>
            ''' Checks corbel geometry in the order: d against its minimum, d1 against d/2, the a ≤
            ''' d and d ≤ H limits, a nonzero cotangent, and finally the strut angle. Info receives
            ''' the first failure message. The a &gt; d and d &gt; H branches set Info with a
            ''' leading line break but do not return early; the function then ends with False.
            ''' </summary>
            Public Shared Function DimensionesOK(H As Double, D As Double, D1 As Double, A As Double, CotgTeta As Double,
                                                 Optional ByRef Info As String = "") As Boolean
                Try

                    ' Minimum effective depth. For example, a 0.3 m and cot 1.4 give 0.3/0.85·1.4
                    ' ≈ 0.494 m. A zero cotangent gives 0 here and is rejected further down.
                    Dim d_min_m As Double = A / 0.85 * CotgTeta

                    If D < d_min_m Then Info = "Canto 'd' insuficiente       EHE Art. 64.1.2" : Return False
                    If D1 < D / 2 Then Info = "D1 insuficiente      EHE Art. 64.1.1" : Return False
                    If A > D Then
                        Info = vbCrLf & "La mensula NO es corta  EHE Art. 64.1.:  La distancia 'a' no puede ser mayor que 'd'"
                    ElseIf D > H Then
                        Info = vbCrLf & "d no puede ser mayor que H"
                    Else
                        ' Checked before 1/CotgTeta is computed so the angle below is finite.
                        If CotgTeta = 0 Then Info = "La Cotg(Teta) no puede ser cero" : Return False
                        Dim TetaMinimo_rad = DimeTetaMinimo_rad(A, D)
                        ' The required angle comes from the cotangent, so cot 1.4 gives about 0.62
                        ' rad. It is compared with the geometric minimum from DimeTetaMinimo_rad.
                        Dim TetaReq_rad As Double = Atan(1 / CotgTeta)
                        If TetaReq_rad < TetaMinimo_rad Then Info = "El angulo teta requerido no cabe en las dimensiones indicadas. Aumente d." : Return False

                        Return True
                    End If
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try

            End Function

            ''' <summary>
            ''' Bearing check under the pad load. Area is in cm² and force in kN, and stresses come
            ''' back in N/mm²; Teta is in radians, as Cos expects. Both stresses are limited to
            ''' 0.7·fcd. It returns True when the area is positive. With a zero or negative area it
            ''' returns False and leaves every output untouched.
            ''' </summary>
            Public Shared Function TensionApoyo(SuperficieApoyo_cm2 As Double, Fvd_kN As Double, fcd_Nmm2 As Double,
                                Teta As Double,
                                Optional ByRef RespTensionApoyo_Nmm2 As Double = 0, Optional ByRef OkTensionApoyo As Boolean = False,
                                Optional ByRef RespTensionBielaInclinadaBajoApoyo_Nmm2 As Double = 0, Optional ByRef OkTensionBiela As Boolean = False) As Boolean
                Try
                    If SuperficieApoyo_cm2 > 0 Then

                        ' cm² × 100 gives mm², so 400 cm² becomes 40000 mm². Fvd 300 kN then gives
                        ' 300000/40000 = 7.5 N/mm².
                        Dim Aasd As Double = SuperficieApoyo_cm2 * 100

                        ' * Comprobar tensón en el apoyo
                        RespTensionApoyo_Nmm2 = Fvd_kN * 1000 / Aasd

                        'Comprobar tensión bajo el apoyo, inclinada
                        Dim f As Double = Pow(Cos(Teta), 2)
                        ' cos² is 0 only at 90°. In that case the inclined stress falls back to
                        ' the direct bearing stress instead of dividing by zero.
                        If f = 0 Then
                            RespTensionBielaInclinadaBajoApoyo_Nmm2 = RespTensionApoyo_Nmm2
                        Else
                            ' The inclined strut stress is the bearing stress over cos²θ. With θ
                            ' 0.6 rad, cos² ≈ 0.681, so 7.5 becomes about 11.0 N/mm².
                            RespTensionBielaInclinadaBajoApoyo_Nmm2 = Fvd_kN * 1000 / Aasd / f
                        End If

                        If RespTensionApoyo_Nmm2 > 0.7 * fcd_Nmm2 Then
                            OkTensionApoyo = False
                        Else
                            OkTensionApoyo = True
                        End If

                        If RespTensionBielaInclinadaBajoApoyo_Nmm2 > 0.7 * fcd_Nmm2 Then
                            OkTensionBiela = False
                        Else
                            OkTensionBiela = True
                        End If

                        Return True
                    End If
                    Return False
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Entry point for the corbel calculation. fyd is ByRef and is capped at 400 N/mm² in
            ''' the caller's variable. The returned Boolean reports only whether the dimensions
            ''' passed DimensionesOK; the tie forces and areas come back through the other ByRef
            ''' parameters.
            ''' </summary>
            Public Shared Function Calcular(Canto_H_m As Double, CantoUtil_d_m As Double, d1_m As Double,
                                            DistanciaCarga_a_m As Double, Fvd_kN As Double, Fhd_kN As Double,
                                            CoTgTeta As Double,
                                            ByRef fyd_Nmm2 As Double, ByRef RespT1d As Double, ByRef RespAs1 As Double,
                                            ByRef RespT2d As Double, ByRef RespAs2 As Double) As Boolean
                Try
                    If fyd_Nmm2 > 400 Then fyd_Nmm2 = 400
                    ' A cotangent of 0 or above 2 leaves the Try block, so the function returns
                    ' False without computing the ties and leaves their outputs unchanged.
                    If CoTgTeta = 0 Or CoTgTeta > 2 Then Exit Try

                    Dim Info As String = ""
                    ' The failure text placed in Info is discarded; only the Boolean result is
                    ' kept.
                    Dim DimensionesCorrectas As Boolean = DimensionesOK(Canto_H_m, CantoUtil_d_m, d1_m, DistanciaCarga_a_m, CoTgTeta, Info)

                    ' Eight arguments select the private overload that fills T1d, As1, T2d and
                    ' As2. The ties are filled even when the dimensions fail, so the screen shows
                    ' them; the result is then False.
                    Calcular(Fvd_kN, Fhd_kN, fyd_Nmm2, CoTgTeta, RespT1d, RespAs1, RespT2d, RespAs2)

                    Return DimensionesCorrectas
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

    End Class

    Partial Public Class Zapata

        ''' <summary>
        ''' Plan geometry of the footing. The sections read by CalculaExcentricidad come through
        ''' GeometriaPlanta, where index 1 of ColContornos is the first contour.
        ''' </summary>
        Private _GeometriaPlantaC As JaldaFen.ClSeccion
        Private _GeometriaPlantaT() As JaldaFen.ClSeccion
        Private _GeometriaDerecha As JaldaFen.ClSeccion
        Private _GeometriaIzquierda As JaldaFen.ClSeccion
        Private _DistDerecha As Double
        Private _Cuadrada As Boolean
        Private _Canto As Double
        Private _CantoUtil As Double
        Private _EHE_Mat As CMaterial
        Private _ProfundidadCalizForzado_m As Double
        Private _Nombre As String
        Private _TipoConexion As TipoDeConexion
        Private _HayMuro As Boolean
        Private _EspesorMuro As Double
        Private _UMuro As Double
        Private _TensionAdm_kg_cm2 As Double
        Private _Kah As Double
        Private _CoeficienteRozamiento As Double
        Private _ComprobarDeslizamiento As Boolean
        Private _ComprobarVuelco As Boolean
        Private _DiametroSup_mm As Double
        Private _DiametroInf_mm As Double
        Private _Muro1s As PointF
        Private _Muro1i As PointF
        Private _Muro2s As PointF
        Private _Muro2i As PointF
        Private _Res_AreaPlanta_m2 As Double
        Private _Res_AreaDerecha_m2 As Double
        Private _Res_AreaIzquierda_m2 As Double
        Private _Res_Volumen_m3 As Double
        Private _Res_PesoPropio_kN As Double
        ''' <summary>
        ''' The per-hypothesis result arrays are read from index 1 up to Hipotesis.Count, as in
        ''' Res_Caliz_F3, so they must hold at least that many entries.
        ''' </summary>
        Private _Res_RestoN_kN() As Double
        Private _Res_TotalN_kN() As Double
        Private _Res_TotalQU_kN() As Double
        Private _Res_TotalQV_kN() As Double
        Private _Res_TotalMU_mkN() As Double
        Private _Res_TotalMV_mkN() As Double
        Private _Res_TotalNDeslizamiento_kN() As Double
        Private _Res_TotalQDeslizamiento_kN() As Double
        Private _Res_Teta_rad() As Double
        Private _Res_TotalMGirado_mkN() As Double
        Private _Res_TotalQUGirado_kN() As Double
        Private _Res_TotalQVGirado_kN() As Double
        ''' <summary>
        ''' Two-dimensional table of soil stresses in kg/cm², kept alongside the per-hypothesis
        ''' maximum, minimum and mean arrays that follow.
        ''' </summary>
        Private _Res_Tension_kg_cm2(,) As Double
        Private _Res_TensionMax_kg_cm2() As Double
        Private _Res_TensionMin_kg_cm2() As Double
        Private _Res_TensionMax125_kg_cm2() As Double
        Private _Res_TensionMedia_kg_cm2() As Double
        Private _Res_MvolcadorU_mkN() As Double
        Private _Res_MestabilizadorU_mkN() As Double
        Private _Res_MvolcadorV_mkN() As Double
        Private _Res_MestabilizadorV_mkN() As Double
        Private _Res_CuantiaLosa() As Double
        Private _Res_PunzTrd_Nmm2() As Double
        Private _Res_PunzTsd_Nmm2() As Double
        Private _Res_PunzCDS() As Double
        Private _Res_LZ_m() As Double
        Private _Res_LE_m() As Double
        Private _Res_eg_m() As Double
        Private _Res_Qud_KNm() As Double
        Private _Res_Qvd_KNm() As Double
        Private _Res_Q_ArmaduraNecesaria() As Boolean
        Private _Res_MdSup_mKNm() As Double
        Private _Res_MdInf_mKNm() As Double
        Private _Res_NRedondosSup() As Integer
        Private _Res_NRedondosInf() As Integer
        Private _Res_AsSup_cm2() As Double
        Private _Res_AsInf_cm2() As Double
        Private _Res_Caliz_F1() As Double
        Private _Res_Caliz_F2() As Double
        Private _Res_Caliz_F3() As Double
        Private _Res_Caliz_CercosSup_N As Integer
        Private _Res_Caliz_CercosSup_D As Double
        Private _Res_Caliz_ArmVertical_N As Integer
        Private _Res_Caliz_ArmVertical_D As Double
        Private _Res_Caliz_CercosInf_D As Double
        Private _Res_Caliz_CercosInf_S As Double
        Private _Res_Ok() As Boolean
        Private _Res_TodoOk As Boolean
        ''' <summary>
        ''' Edge offsets of the column. Each axis has a positive and a negative side, and a nonzero
        ''' positive offset takes precedence over the negative one in CalculaExcentricidad.
        ''' </summary>
        Private _Exc_U_Pos As Double
        Private _Exc_U_Neg As Double
        Private _Exc_V_Pos As Double
        Private _Exc_V_Neg As Double

        ''' <summary>
        ''' Moves the single column of a rectangular footing so that its face lies at the given
        ''' offset from an edge. Footings with another contour or more than one column are left
        ''' untouched and still return True. An exception is swallowed and yields False.
        ''' </summary>
        Public Function CalculaExcentricidad() As Boolean
            Try
                If _PilaresZapata Is Nothing Then Return True

                ' D(2) of the first contour is used as the length along U and D(1) as the width
                ' along V.
                If _PilaresZapata.Count = 1 And GeometriaPlanta.TipoContorno = JaldaFen.ClContorno.TiposContorno.Rectangular Then
                    Dim LargoZapata As Double = GeometriaPlanta.ColContornos(1).D(2)
                    Dim AnchoZapata As Double = GeometriaPlanta.ColContornos(1).D(1)
                    Dim LargoPilar As Double = PilaresZapata(1).LargoU
                    Dim AnchoPilar As Double = PilaresZapata(1).AnchoV

                    If Exc_U_Pos <> 0 Then
                        ' Worked case: length 3 m, offset 0.2 m and column 0.4 m give U = 1.5 −
                        ' 0.2 − 0.2 = 1.1. The column then spans 0.9 to 1.3, leaving 0.2 m to the
                        ' edge at 1.5.
                        _PilaresZapata(1).U = LargoZapata / 2 - Exc_U_Pos - LargoPilar / 2
                    ElseIf Exc_U_Neg <> 0 Then
                        ' Mirror of the positive case, measured from the −L/2 edge. When both
                        ' offsets on an axis are 0, that coordinate keeps its current value.
                        _PilaresZapata(1).U = -LargoZapata / 2 + Exc_U_Neg + LargoPilar / 2
                    End If

                    If Exc_V_Pos <> 0 Then
                        _PilaresZapata(1).V = AnchoZapata / 2 - Exc_V_Pos - AnchoPilar / 2
                    ElseIf Exc_V_Neg <> 0 Then
                        _PilaresZapata(1).V = -AnchoZapata / 2 + Exc_V_Neg + AnchoPilar / 2
                    End If
                End If

                Return True
            Catch ex As Exception
            End Try
        End Function

        Public Property Exc_U_Pos As Double
            Get
                Return _Exc_U_Pos
            End Get
            Set(value As Double)
                ' Every setter recomputes the column position at once. Setting a negative offset
                ' while the positive one on the same axis is nonzero therefore has no visible
                ' effect.
                _Exc_U_Pos = value
                CalculaExcentricidad()
            End Set
        End Property

        Public Property Exc_U_Neg As Double
            Get
                Return _Exc_U_Neg
            End Get
            Set(value As Double)
                _Exc_U_Neg = value
                CalculaExcentricidad()
            End Set
        End Property

        Public Property Exc_V_Pos As Double
            Get
                Return _Exc_V_Pos
            End Get
            Set(value As Double)
                _Exc_V_Pos = value
                CalculaExcentricidad()
            End Set
        End Property

        Public Property Exc_V_Neg As Double
            Get
                Return _Exc_V_Neg
            End Get
            Set(value As Double)
                _Exc_V_Neg = value
                CalculaExcentricidad()
            End Set
        End Property

        Public Property TipoZapata As String


        ReadOnly Property Res_Caliz_ArmVertical_N As Integer
            Get
                Return _Res_Caliz_ArmVertical_N
            End Get
        End Property

        ReadOnly Property Res_Caliz_ArmVertical_D As Double
            Get
                Return _Res_Caliz_ArmVertical_D
            End Get
        End Property

        ReadOnly Property Res_Caliz_CercosSup_N As Integer
            Get
                Return _Res_Caliz_CercosSup_N
            End Get
        End Property

        ReadOnly Property Res_Caliz_CercosSup_D As Double
            Get
                Return _Res_Caliz_CercosSup_D
            End Get
        End Property


        ReadOnly Property Res_Caliz_CercosInf_D As Double
            Get
                Return _Res_Caliz_CercosInf_D
            End Get
        End Property


        ReadOnly Property Res_Caliz_CercosInf_S As Double
            Get
                Return _Res_Caliz_CercosInf_S
            End Get
        End Property

        ''' <summary>
        ''' Default property, so indexing the footing object directly returns the F1 result for that
        ''' hypothesis.
        ''' </summary>
        Default ReadOnly Property Res_Caliz_F1(I As Integer) As Double
            Get
                Return _Res_Caliz_F1(I)
            End Get
        End Property

        ReadOnly Property Res_Caliz_F2(I As Integer) As Double
            Get
                Return _Res_Caliz_F2(I)
            End Get
        End Property

        ReadOnly Property Res_Caliz_F3 As Double
            Get
                Dim S As Double = 0
                ' Largest F3 across all hypotheses, starting from 0. With no hypotheses, or only
                ' negative values, the result is 0.
                For II As Integer = 1 To Me.Hipotesis.Count
                    S = Math.Max(S, _Res_Caliz_F3(II))
                Next
                Return S
            End Get
        End Property

        ReadOnly Property Res_Caliz_F3(I As Integer) As Double
            Get
                Return _Res_Caliz_F3(I)
            End Get
        End Property

        Property NumeroMinimoRedondosSup As Integer

        Property NumeroMinimoRedondosInf As Integer

        ReadOnly Property CantoUtil As Double
            Get
                ' A zero stored value means it was never set, and the effective depth then
                ' defaults to the total depth minus 0.05. For example, 0.60 gives 0.55.
                If _CantoUtil = 0 Then
                    Return _Canto - 0.05
                Else
                    Return _CantoUtil
                End If
            End Get
        End Property

    End Class

End Class
