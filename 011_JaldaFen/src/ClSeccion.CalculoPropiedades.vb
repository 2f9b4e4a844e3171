' Computes a cross-section's mechanical properties (area, second moments, centroid, torsion
' constant) by adding up per-contour results, and provides width, cloning and membership helpers
' over its contour and subsection collections. CalcularPropiedades is the hub. For tension and
' bending it cuts the section down to concrete with RecortarSeccionSoloHormigon and computes the
' cut copy with SinEsfuerzo. For the other cases it adds up each contour's
' ClContorno.CalcularPropiedades output and moves it to the centroid. The stored _A, _I1, _I2 and
' _J are written only when NoCalcular is False, while _UG and _VG are written in either case.
' Clonar rebuilds the contours first, then maps subsections and loads onto them, and finally
' recomputes the copy.
Option Strict Off
Option Explicit On

Imports SW.Util
Imports BelreMex.EHE08


Partial Public Class ClSeccion

    '___________________________________Declaraciones privadas minimas

    Public Function CalcularPropiedades(Optional TipoCalculo As TiposCalculo = TiposCalculo.SinEsfuerzo, Optional TipoAccion As Int32 = 0, Optional Subseccion As Int32 = 0, Optional ByRef Ax As Double = 0, Optional ByRef Ay As Double = 0, Optional ByRef IX As Double = 0, Optional ByRef IY As Double = 0,
                                      Optional ByRef XG As Double = 0, Optional ByRef YG As Double = 0, Optional ByRef JEsCalculada As Boolean = False, Optional OmitirRecalcularDistanciasArmaduras As Boolean = False, Optional ByRef RespSeccionRecortada As ClSeccion = Nothing,
                                      Optional ByRef SX As Double = 0, Optional ByRef SY As Double = 0) As Boolean

        ' Any exception is shown through MostrarError, and the function then returns the Boolean
        ' default, False.
        Try

            Dim JCalculadaResp As Double 'Respuesta de cálculo de J
            Dim Vuelta As Int32
            Dim AXr As Double, AYr As Double, IXr As Double, IYr As Double, XGr As Double, YGr As Double, SXr As Double, SYr As Double

            ' Reinforcement distances are recomputed first unless the caller asks to skip it; the
            ' recursive calls on cut copies below always skip it.
            If Not OmitirRecalcularDistanciasArmaduras Then CalculaDistanciasArmaduras_m(Subseccion, 0, 0, 0, 0)

            ' The modulus handed to every contour is the section material's E, or 0 when the
            ' section has no material.
            If Material Is Nothing Then
                Ehomog_Nmm2 = 0
            Else
                Ehomog_Nmm2 = Material.E_Nmm2
            End If

            Select Case TipoCalculo
                Case TiposCalculo.Traccion

                    'Se supone que en traccion no existe ningun contorno "hueco" dentro del hormigon
                    'por lo que sólo se trabaja con la expansión del polígono.

                    Dim S As ClSeccion = RecortarSeccionSoloHormigon(999999, -999999, -999999, 999999, 0)
                    ' With every limit at ±999999 the copy is reduced only to its concrete; it is
                    ' computed with SinEsfuerzo, so this call does not enter the tension branch
                    ' again.
                    S.CalcularPropiedades(TiposCalculo.SinEsfuerzo, TipoAccion, Subseccion, OmitirRecalcularDistanciasArmaduras:=True)
                    If Not NoCalcular Then
                        _A = S.A
                        _I1 = S.I1
                        _I2 = S.I2
                    End If
                    ' Only the stored fields and RespSeccionRecortada are updated in this branch;
                    ' the ByRef area, inertia and centroid outputs keep the values the caller
                    ' passed in.
                    _UG = S.UG
                    _VG = S.VG
                    RespSeccionRecortada = S
                    Return True

                Case TiposCalculo.FlexionPositiva, TiposCalculo.FlexionNegativa
                    'Si es flexión positiva, la seccion se toma hasta la fibra extrema traccionada,
                    ' por encima de VG. Dado que VG sube al reducir la zona de hormigon hay que ir iterando

                    Dim VGAnterior As Double
                    Dim Diferencia As Double
                    ' The iteration starts from the centroid height currently stored on this
                    ' section.
                    VGAnterior = _VG

doble:
                    ' Fixed-point loop: the section is cut at the previous centroid height and the
                    ' cut's centroid is computed. The cut is repeated at the new height until the
                    ' centroid moves less than 0.0001 or more than 200 passes have run.
                    Vuelta += 1
                    Dim C1 As Double = 999999
                    Dim C2 As Double = -999999
                    'Cerramos la seccion y controlamos las tensiones para dicho plano controlando VG
                    Select Case TipoCalculo
                        Case TiposCalculo.FlexionPositiva
                            ' Positive bending sets C1 to the centroid height and negative bending
                            ' sets C2, leaving the other limit at its wide default.
                            C1 = VGAnterior
                        Case TiposCalculo.FlexionNegativa
                            C2 = VGAnterior
                    End Select

                    Dim S As ClSeccion = RecortarSeccionSoloHormigon(999999, -999999, C1, C2, 0)

                    S.CalcularPropiedades(TiposCalculo.SinEsfuerzo, TipoAccion, Subseccion, OmitirRecalcularDistanciasArmaduras:=True)

                    Select Case TipoCalculo
                        Case TiposCalculo.FlexionPositiva
                            ' Example: if the previous height was 0.30 and the cut's centroid is
                            ' 0.32, Diferencia is -0.02, so the next pass cuts at 0.32; only the
                            ' magnitude is tested.
                            Diferencia = VGAnterior - S.VG
                        Case TiposCalculo.FlexionNegativa
                            Diferencia = VGAnterior - S.VG
                    End Select


                    VGAnterior = S.VG
                    ' Or evaluates both sides. The 200-pass cap guarantees the loop ends, and when
                    ' the cap is hit the last cut is still stored after a message box.
                    If Math.Abs(Diferencia) < 0.0001 Or Vuelta > 200 Then

                        If Not NoCalcular Then
                            _A = S.A
                            _I1 = S.I1
                            _I2 = S.I2
                        End If

                        _UG = S.UG
                        _VG = S.VG
                        If Vuelta > 200 Then
                            MsgBox("+ de 200 iteraciones!!" + vbCrLf + "Diferencia=" + Diferencia.ToString)
                        End If
                        RespSeccionRecortada = S
                        Return True
                    Else
                        ' Jumps back to the label so that Vuelta keeps counting across passes.
                        GoTo doble
                    End If
            End Select

            ' Every other calculation type reaches this point; the torsion flags are cleared so
            ' they end True only when a new J is stored below.
            _JCalculada = False
            JEsCalculada = False
            ' An undefined contour type has no geometry to integrate, so the stored A, I1, I2, UG
            ' and VG are returned unchanged and SX, SY are left as passed.
            If TipoContorno = JaldaFen.ClContorno.TiposContorno.SinDefinir Then
                Ax = Me.A
                Ay = Me.A
                IX = Me.I1
                IY = Me.I2
                XG = Me.UG
                YG = Me.VG
                Return True
            End If

            ' The outputs are reset because the loops below use them as running sums.
            Ax = 0
            Ay = 0
            IX = 0
            IY = 0
            XG = 0
            YG = 0
            SX = 0
            SY = 0

            Dim Q As Integer
            ' Subsection 0 means the whole section; any other value integrates only the contours
            ' listed in that subsection.
            If Subseccion = 0 Then
                Q = Me.ColContornos.Count
                For Vuelta = 1 To Q
                    AXr = 0
                    AYr = 0
                    XGr = 0
                    YGr = 0
                    IXr = 0
                    IYr = 0
                    SXr = 0
                    SYr = 0

                    ' Each contour receives zeroed locals and returns its own areas, centroids,
                    ' inertias and static moments. Each centroid is weighted by its area, so XG
                    ' and YG hold first moments until they are divided below.
                    Me.ColContornos(Vuelta).CalcularPropiedades(Ehomog_Nmm2, TipoCalculo, TipoAccion, False, AXr, AYr, IXr, IYr, XGr, YGr, True, SXr, SYr)
                    Ax += AXr
                    Ay += AYr
                    XG += XGr * AXr
                    YG += YGr * AYr
                    IX += IXr
                    IY += IYr
                    SX += SXr
                    SY += SYr
                Next
            Else
                For Each C As ClContorno In Me.ColSubsecciones(Subseccion).ColContornos
                    AXr = 0
                    AYr = 0
                    XGr = 0
                    YGr = 0
                    IXr = 0
                    IYr = 0
                    SXr = 0
                    SYr = 0
                    C.CalcularPropiedades(Ehomog_Nmm2, TipoCalculo, TipoAccion, False, AXr, AYr, IXr, IYr, XGr, YGr, True, SXr, SYr)
                    Ax += AXr
                    Ay += AYr
                    XG += XGr * AXr
                    YG += YGr * AYr
                    IX += IXr
                    IY += IYr
                    SX += SXr
                    SY += SYr
                Next
            End If
            ' Dividing the first moments by the area gives the centroid, and the zero checks leave
            ' it at 0 for an empty section. Example: areas of 2 at y=1 and 2 at y=3 give YG =
            ' (2+6)/4 = 2.
            If Ax <> 0 Then YG /= Ax
            If Ay <> 0 Then XG /= Ay

            ' Parallel-axis step: the summed inertias and static moments are moved from the
            ' reference axes to axes through the centroid. With the example above and a summed IX
            ' of 24, IX becomes 24 − 4·2² = 8.
            IX = IX - Ax * YG ^ 2
            IY = IY - Ay * XG ^ 2
            SX = SX - Ax * YG
            SY = SY - Ay * XG

            ' The two area sums are expected to agree. When they differ by more than 0.001 a
            ' message is shown and no stored property, centroid included, is updated, although the
            ' ByRef outputs still carry the computed values.
            If Math.Abs(Ax - Ay) > 0.001 Then
                Dim Ms As String
                Ms = "AREA_X=" & Ax
                Ms &= vbCrLf & "AREA_Y=" & Ay
                Ms &= vbCrLf & "Compruebe datos si la diferencia de areas es grande"
                MsgBox(Ms)
            Else
                If Not NoCalcular Then
                    _A = Ax
                    _I1 = IX
                    _I2 = IY
                End If
                _UG = XG
                _VG = YG
            End If

            ' J is obtained only for a single-contour section; a result of 0 keeps the previous _J
            ' and leaves the flags False.
            JCalculadaResp = Calcular_J_Torsion()
            If JCalculadaResp > 0 Then
                If Not NoCalcular Then
                    _J = JCalculadaResp
                    JEsCalculada = True
                    _JCalculada = True
                End If
            End If
            ' In the general case the section itself is handed back as the cut section.
            RespSeccionRecortada = Me
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Public Function DimePlanoDeformacionUltimo_old_NoUsar(Subseccion As Int32, CantoUtil As Double, Distancia_FN_G As Double, Situacion As TiposSituacion) As ClPlanoDeformacion


        Try

            ' The centroid height is used as Kappa, and the lower extreme fibre filled in by
            ' CantoMax fixes the distance from that fibre to the centroid.
            Dim Kappa As Double = Me.VG
            Dim CotaInferior_m As Double
            Dim CotaSuperior_m As Double
            Dim AnchoSeccion As Double = CantoMax(CotaSuperior_m, CotaInferior_m, 0)
            Dim DistanciaEntre_FSN_G As Double = Kappa - CotaInferior_m


            ' The lever arm adds the given neutral-axis-to-centroid distance to the
            ' fibre-to-centroid distance.
            Dim DistanciaBrazoMecanico As Double = Distancia_FN_G + DistanciaEntre_FSN_G

            Dim Mat As BelreMex.CMaterial = Me.Material
            Dim VarObra As Int32

            'Comprobamos si es pretensado o no. Localizamos Acero Pretensado que controla el calculo
            Dim Acero As BelreMex.CMaterial = Nothing
            Dim AceroEsPretensado As Boolean

            Dim CM As BelreMex.CMaterial

            Dim Q As Int32

            Dim ColContornos As JaldaFen.ColContornos
            If Subseccion = 0 Then
                ColContornos = Me.ColContornos
            Else
                ColContornos = Me.ColSubsecciones(Subseccion).ColContornos
            End If

            Q = ColContornos.Count
            ' The prestressing steel is the last contour material of type AceroPretensado. If
            ' there is none, the section material is taken when it is prestressing steel or
            ' prestressed concrete.
            For I As Int32 = 1 To Q
                CM = ColContornos(I).Material
                If CM Is Nothing Then Continue For
                If CM.Tipo = BelreMex.CMaterial.TipoMaterial.AceroPretensado Then Acero = CM
            Next

            If Acero Is Nothing Then
                If Me.Material IsNot Nothing AndAlso (Me.Material.Tipo = BelreMex.CMaterial.TipoMaterial.AceroPretensado Or Me.Material.Tipo = BelreMex.CMaterial.TipoMaterial.HormigonPretensado) Then Acero = Me.Material
            End If

            If Acero Is Nothing Then
                AceroEsPretensado = False
            Else
                AceroEsPretensado = True
            End If

            ' Each contour uses its own material or falls back to the section's; if neither
            ' exists, the function returns Nothing.
            For I As Int32 = 1 To Q

                Dim MatAla As BelreMex.CMaterial = ColContornos(I).Material
                If MatAla Is Nothing Then MatAla = Mat
                Dim CotaMinima As Double = 0
                Dim CotaMaxima As Double = 0

                ColContornos(I).CantoMax(CotaMaxima, CotaMinima)

                If MatAla Is Nothing Then Return Nothing

                ' Reinforced concrete contours call CalculaDominio only when prestressing steel
                ' was found, and then use that steel's passive-steel data; prestressed concrete
                ' contours use their own passive steel.
                Select Case MatAla.Tipo
                    Case BelreMex.CMaterial.TipoMaterial.HormigonArmado
                        If AceroEsPretensado Then
                            VarObra = CalculaDominio(DistanciaBrazoMecanico, CantoUtil, AnchoSeccion, MatAla.Hormigon.ecu, CType(Acero.AceroPasivo, BelreMex.EHE08.Acero).ey(Situacion), CType(Acero.AceroPasivo, BelreMex.EHE08.Acero).EpsMax)
                        End If

                    Case BelreMex.CMaterial.TipoMaterial.HormigonPretensado
                        VarObra = CalculaDominio(DistanciaBrazoMecanico, CantoUtil, AnchoSeccion, MatAla.Hormigon.ecu, CType(MatAla.AceroPasivo, BelreMex.EHE08.Acero).ey(Situacion), CType(MatAla.AceroPasivo, BelreMex.EHE08.Acero).EpsMax)
                End Select
            Next

            ' The plane is built from the centroid, the extreme fibres and the given neutral-axis
            ' distance, with the last three arguments at 0.
            Return New ClPlanoDeformacion(Kappa, CotaInferior_m, CotaSuperior_m, Distancia_FN_G, 0, 0, 0)

        Catch ex As Exception
            ' On an exception the error is shown and Nothing is returned.
            MostrarError(ex)
            Return Nothing
        End Try
    End Function

    Private Function Calcular_J_Torsion() As Double
        Try

            ' Only a single-contour section delegates to its contour. Any other count, or any
            ' exception, yields the Double default 0, which CalcularPropiedades treats as no
            ' result.
            If Me.ColContornos.Count = 1 Then
                Return Me.ColContornos(1).Calcular_J_Torsion()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    Public Function AnchoMax_m(Subseccion As Int32, Optional ByRef Xmax_m As Double = 0, Optional ByRef Xmin_m As Double = 0) As Double
        Dim Xmax As Double
        Dim Xmin As Double
        Try
            ' The width and both bounds come from AnchoMax and are multiplied by _Coef_m; on an
            ' exception 0 is returned.
            Dim L As Double = AnchoMax(Xmax, Xmin, Subseccion)
            Xmax_m = Xmax * _Coef_m
            Xmin_m = Xmin * _Coef_m
            Return L * _Coef_m
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function AnchoMax(Optional ByRef Xmax As Double = 0, Optional ByRef Xmin As Double = 0, Optional Subseccion As Int32 = 0) As Double
        'La longitud debe ser máxima
        'Donde haya huecos interiores se ignoran
        'por tanto no puede ser la diferencia entre las coordenadas máxima y mínima

        Try

            ' Exit Try jumps past the loop, so an undefined section returns 0 and leaves Xmax and
            ' Xmin as passed.
            If Me.TipoContorno = JaldaFen.ClContorno.TiposContorno.SinDefinir Then Exit Try
            Dim VEntrado As Boolean = False
            Dim C As JaldaFen.ClContorno
            Dim ColContornos As JaldaFen.ColContornos
            If Subseccion > 0 Then
                ColContornos = Me.ColSubsecciones.Item(Subseccion).ColContornos
            Else
                ColContornos = Me.ColContornos
            End If

            For C2 As Int32 = 1 To ColContornos.Count
                C = ColContornos.Item(C2)
                Dim U0 As Double = 0
                Dim U1 As Double = 0
                Dim L As Double

                ' For each contour, U0 receives the largest and U1 the smallest coordinate;
                ' contours whose width is 0 are ignored.
                L = C.AnchoMax(U0, U1)

                If L <> 0 Then
                    ' The first contributing contour sets both bounds and later ones can only
                    ' widen them. Example: contours spanning 1..5 and 3..8 give Xmax 8, Xmin 1 and
                    ' a width of 7.
                    If VEntrado = False OrElse U0 > Xmax Then Xmax = U0
                    If VEntrado = False OrElse U1 < Xmin Then Xmin = U1
                    VEntrado = True
                End If
            Next

            ' When no contour contributes, the function returns 0.
            If VEntrado Then
                Return Xmax - Xmin
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function Clonar() As JaldaFen.ClSeccion

        Try
            ' Orden values are assigned on the source contours before copying, because subsections
            ' are later rebuilt by matching Orden between the source contours and the cloned ones.
            Me.ColContornos.AsignaOrden()

            Dim NSec As New ClSeccion
            NSec.Id = Me.Id
            ' NoCalcular stays True while the copy is being filled and is restored from the source
            ' once the contours are copied.
            NSec.NoCalcular = True
            NSec.Material = Me.Material
            'Asignacion de las características de la sección.
            NSec.A = Me.A
            NSec.I1 = Me.I1
            NSec.I2 = Me.I2
            NSec.J = Me.J
            NSec.Nombre = Me.Nombre
            NSec.Familia = Me.Familia
            NSec.UdLon = Me.UdLon
            NSec.UdLonVis = Me.UdLonVis
            NSec.UdFzaDiagrama = Me.UdFzaDiagrama
            NSec.LetraX = Me.LetraX
            NSec.LetraY = Me.LetraY
            NSec.OrdenInicial = Me.OrdenInicial
            NSec.Kar = Me.Kar
            NSec.UG = Me.UG
            NSec.VG = Me.VG

            'Contornos de la sección.

            For Ind As Int32 = NSec.ColContornos.Count To 1 Step -1
                ' Existing items are removed from the end so that the indexes still to be removed
                ' stay valid.
                NSec.ColContornos.Remove(Ind)
            Next

            For Ind As Int32 = 1 To Me.ColContornos.Count
                Dim C As JaldaFen.ClContorno = Me.ColContornos.Item(Ind)
                ' Each contour is added with its basic data in the clone's length unit, then
                ' CopiaContorno completes the newly added last item from the source contour.
                NSec.ColContornos.Add(C.Nombre, C.Circular, C.TipoContorno, C.D(1), C.D(2), C.D(3), C.D(4), C.D(5), C.D(6), C.Material, NSec.UdLon, C.sistema, "")
                NSec.ColContornos.CopiaContorno(Me.ColContornos.Item(Ind), NSec.ColContornos.Item(NSec.ColContornos.Count))
                C = Nothing

            Next

            NSec.NoCalcular = Me.NoCalcular
            NSec.MostrarArmado = Me.MostrarArmado
            NSec.GiroAplicadoGrados = Me.GiroAplicadoGrados

            'Subsecciones de la sección
            For Ind As Int32 = NSec.ColSubsecciones.Count To 1 Step -1
                NSec.ColSubsecciones.Remove(Ind)
            Next

            For Ind As Int32 = 1 To Me.ColSubsecciones.Count
                Dim S As ClSubseccion = Me.ColSubsecciones(Ind)
                Dim S2 As New ClSubseccion
                S2.Nombre = S.Nombre
                For K As Int32 = 1 To S.ColContornos.Count
                    ' A subsection contour is matched to the first cloned contour with the same
                    ' Orden; a contour with no match is left out of the copied subsection.
                    For M As Int32 = 1 To NSec.ColContornos.Count
                        If S.ColContornos(K).Orden = NSec.ColContornos(M).Orden Then
                            S2.ColContornos.Add(NSec.ColContornos(M))
                            Exit For
                        End If
                    Next
                Next
                NSec.ColSubsecciones.Add(S2)
                S = Nothing
            Next

            'Cargas de la sección
            For Ind As Int32 = NSec.Cargas.Count To 1 Step -1
                NSec.Cargas.Remove(Ind)
            Next
            For Ind As Int32 = 1 To Me.Cargas.Count
                Dim C As JaldaFen.ClCarga = Me.Cargas(Ind)
                Dim N As New JaldaFen.ClCarga
                N.Nombre = C.Nombre
                N.DuracionCarga = C.DuracionCarga
                N.ValorAccion = C.ValorAccion
                N.ProfAccion_m = C.ProfAccion_m
                N.Pret_AlfaGrados = C.Pret_AlfaGrados
                N.Pret_PorcRelajacion = C.Pret_PorcRelajacion
                ' Load targets are remapped by their position among the source's subsections onto
                ' the clone's subsection at that position; a position of 0 leaves the new load's
                ' target unset.
                Dim ISub As Int32 = OrdenSubseccion(C.ActuaSobre)
                If ISub > 0 Then N.ActuaSobre = NSec.ColSubsecciones(ISub)
                ISub = OrdenSubseccion(C.SeccionAfectada)
                If ISub > 0 Then N.SeccionAfectada = NSec.ColSubsecciones(ISub)

                N.TipoEsfuerzo = C.TipoEsfuerzo
                NSec.Cargas.Add(N)
                C = Nothing
            Next
            'incrementos de carga
            For Ind As Int32 = NSec.IncrementosCarga.Count To 1 Step -1
                NSec.IncrementosCarga.Remove(Ind)
            Next
            For Ind As Int32 = 1 To Me.IncrementosCarga.Count
                Dim M As JaldaFen.ClIncrementoCarga = Me.IncrementosCarga(Ind)
                Dim M2 As New JaldaFen.ClIncrementoCarga
                M2.Nombre = M.Nombre
                M2.Cargas = M.Cargas
                M2.Coeficientes = M.Coeficientes
                M2.Omitir = M.Omitir
                NSec.IncrementosCarga.Add(M2)
                M = Nothing
            Next

            ' Nothing converts to each parameter's default, so the clone is recomputed with the
            ' zero value of TiposCalculo, action 0 and the whole section.
            NSec.CalcularPropiedades(Nothing, Nothing)
            Return NSec
        Catch ex As Exception
            ' On an exception the function returns Nothing.
            MostrarError(ex)
        End Try
    End Function

    Public Function PantallaCalculoElastico() As Boolean
        Try


            Dim F As New FCalculoElastico
            F.z_Seccion = Me
            ' The dialog is modal, so True is returned only after it closes; an exception yields
            ' False.
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Function ElContornoEstaEnLaSubseccion(Contorno As Int32, Subseccion As Int32) As Boolean
        Try

            'verifica si el contorno pertenece a la subseccion
            If Subseccion = 0 Then Return True

            For I As Int32 = 1 To Me.ColSubsecciones(Subseccion).ColContornos.Count
                ' Membership is tested by reference identity against the section's contour at
                ' index Contorno; when nothing matches, the function returns False.
                If Me.ColSubsecciones(Subseccion).ColContornos(I) Is Me.ColContornos(Contorno) Then Return True
            Next
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
