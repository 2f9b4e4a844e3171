' Sizes one footing by repeated trial and computes the soil pressure beneath it for one load
' hypothesis. Dimensionar runs up to 1000 passes. Each pass calls Calcular and then reads the
' per-hypothesis result arrays in order: bearing stress, overturning, sliding, punching and
' reinforcement. The first check that fails decides the single change made in that pass: the plan
' grows, the depth grows, or the minimum bar count rises. The pass then repeats. CalculaTensiones
' fills the stress, width and eccentricity arrays for a rotated and possibly trimmed plan. Clonar
' copies the input data into a new footing, and DimePlantilla builds a DXF template path from its
' shape and connection.
Imports BelreMex.EHE08
Imports System.Math
Imports RenlaVan.EHE08.Armadura
Imports JaldaFen
Imports MITEVEX

Partial Public Class EHE08
    Partial Public Class Zapata

        ''' <summary>Cuando el deslizamiento obliga a redimensionar, se alterna entre incrementar el canto
        ''' y incrementar la zapata; cada vez que ocurre esta variable cambia de estado</summary>
        Private _IncrementarCantoAlDeslizar As Boolean

        ''' <summary> Dimensionar la zapata </summary>
        ''' <param name="ReiniciarDimensiones">Forzar el dimensionamiento a partir de las dimensiones mínimas</param>
        Public Function Dimensionar(ByVal ListaZap As EHE08.Zapatas, Optional ReiniciarDimensiones As Boolean = False, Optional ByRef FLog As FListaMensajes = Nothing) As Boolean

            ' Any exception is reported through Util.MostrarError, and because the Catch has no
            ' Return the function then yields the default False.
            Try

                ' Without a reset, sizing continues from the current dimensions, so a second call
                ' keeps growing what an earlier call left.
                If ReiniciarDimensiones Then
                    ' Poner todas las zapatas al mín
                    For Each zap As EHE08.Zapata In ListaZap.Zapatas
                        ' The reset is applied to every footing in the list, not only to this one.
                        zap.AsignarDimensionMinima(ListaZap.LargoMin_m, ListaZap.AnchoMin_m, ListaZap.CantoMin_m, ListaZap.LargoCanto)
                    Next
                End If

                ' Each pass either returns or changes exactly one thing (plan size, depth or bar
                ' minimum) and recalculates, so 1000 bounds the number of changes.
                For n As Integer = 1 To 1000

                    Dim Iterar As Boolean = True
                    ' The current dimensions are rechecked against the list minimums, the
                    ' connection type and the column length on every pass, and a failure stops
                    ' sizing at once.
                    If ComprobarDimensiones(ListaZap.LargoMin_m, ListaZap.AnchoMin_m, ListaZap.CantoMin_m, ListaZap.LargoCanto, TipoConexion, LMaxPilar_m) = False Then
                        If FLog Is Nothing Then
                            ' With no log supplied, every message in this method goes to a
                            ' blocking message box instead.
                            MsgBox("Error en dimensiones mínimas de la zapata " & Nombre)
                        Else
                            FLog.NuevaLinea("Error en dimensiones mínimas de la zapata " & Nombre, False)
                        End If
                        Return False
                    End If

                    ' A False from Calcular means some hypothesis could not be computed, and the
                    ' Else branch responds by enlarging the footing.
                    If Calcular(ListaZap) Then
                        Dim TensAdm As Double = TensionAdm_kg_cm2
                        ' The footing's own allowable stress wins. If it is zero or negative, the
                        ' list-wide value is used; for example, own 0 and list 2.5 gives 2.5.
                        If TensAdm <= 0 Then TensAdm = ListaZap.TensionAdm_kg_cm2
                        If TensAdm = 0 Then
                            If FLog Is Nothing Then
                                MsgBox("Tensión admisible no definida. Zapata " & Nombre)
                            Else
                                FLog.NuevaLinea("Tensión admisible no definida. Zapata " & Nombre, False)
                            End If
                            Return False
                        End If

                        'Recorrer todas las hipótesis hasta encontrar alguna cuyas tensiones exceden a las admisibles
                        '---------------------------------------------------------------------------------------------
                        For n1 As Integer = 1 To Hipotesis.Count
                            ' Peak stress is divided by 1.25 before comparing, so it may exceed
                            ' the allowable by 25 percent while the mean may not. For example,
                            ' allowable 2.0 with peak 2.4 gives 1.92 and passes, but a mean of 2.1
                            ' fails.
                            If Res_TensionMax125_kg_cm2(n1) > TensAdm Or
                               Res_TensionMedia_kg_cm2(n1) > TensAdm Then
                                ' A False from IncrementaZapata means the footing cannot grow any
                                ' further, so this hypothesis cannot be satisfied and sizing
                                ' stops.
                                If IncrementaZapata() = False Then
                                    If FLog Is Nothing Then
                                        MsgBox("Tensión admisible. Zapata " & Nombre)
                                    Else
                                        FLog.NuevaLinea("Tensión admisible. Zapata " & Nombre, False)
                                    End If
                                    Return False
                                End If
                                Iterar = False
                                Exit For
                            ElseIf Res_CDS_Vuelco(n1) < 1 Then
                                If IncrementaZapata() = False Then
                                    If FLog Is Nothing Then
                                        MsgBox("No cumple vuelco. Zapata " & Nombre)
                                    Else
                                        FLog.NuevaLinea("No cumple vuelco. Zapata " & Nombre, False)
                                    End If
                                    Return False
                                End If
                                Iterar = False
                                Exit For
                            ElseIf Res_CDS_Deslizamiento(n1) < 1 Then
                                ' Sliding is answered alternately with 0.05 more depth or a larger
                                ' plan. The flag flips after either action, so consecutive sliding
                                ' failures switch between the two.
                                If _IncrementarCantoAlDeslizar Then
                                    Canto += 0.05
                                Else
                                    If IncrementaZapata() = False Then
                                        If FLog Is Nothing Then
                                            MsgBox("No cumple deslizamiento. Zapata " & Nombre)
                                        Else
                                            FLog.NuevaLinea("No cumple deslizamiento. Zapata " & Nombre, False)
                                        End If
                                        Return False
                                    End If
                                End If
                                _IncrementarCantoAlDeslizar = Not _IncrementarCantoAlDeslizar
                                Iterar = False
                                Exit For
                            ElseIf _Res_PunzCDS(n1) < 1 Then
                                Canto += 0.05
                                Iterar = False
                                Exit For
                            ElseIf Res_Q_ArmaduraNecesaria(n1) Then
                                'Subir el número de redondos
                                '---------------------------
                                If Res_NRedondosSup(n1) > 0 Then
                                    ' The top-bar minimum rises only when the current result
                                    ' already uses top bars, always to one above the count just
                                    ' obtained.
                                    _NumeroMinimoRedondosSup = Res_NRedondosSup(n1) + 1
                                End If
                                ' The bottom minimum always rises to one above the current count;
                                ' for example, a result of 6 bars gives a minimum of 7 next pass.
                                _NumeroMinimoRedondosInf = Res_NRedondosInf(n1) + 1
                                Iterar = False
                                Exit For
                            End If
                        Next

                        ' Reaching here with Iterar still True means every hypothesis passed every
                        ' check, so the current size is final.
                        If Iterar Then
                            Return True
                        End If

                    Else
                        'No ha podido calcular una hipótesis, Intentar subir el canto o el ancho
                        '-----------------------------------------------------------------------
                        If IncrementaZapata() = False Then
                            If FLog Is Nothing Then
                                MsgBox("No cumple cálculo. Zapata " & Nombre)
                            Else
                                FLog.NuevaLinea("No cumple cálculo. Zapata " & Nombre, False)
                            End If
                            Return False
                        End If
                        Iterar = False

                    End If

                Next

                ' This point is reached only when 1000 passes ended without success.
                If FLog Is Nothing Then
                    MsgBox("Más de 1000 iteraciones calculando la zapata " & Nombre)
                Else
                    FLog.NuevaLinea("Más de 1000 iteraciones calculando la zapata " & Nombre, False)
                End If
                Return False

            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try

        End Function

        ''' <summary>
        ''' Finds vertex soil pressures for hypothesis Hipo from the load plus self weight and the
        ''' moment about the rotated axis. When the full plan shows tension, it trims the
        ''' low-pressure side by bisection until the minimum stress is close to zero.
        ''' </summary>
        Private Function CalculaTensiones(ByVal Hipo As Integer) As Boolean

            Try

                ' The vertical resultant is the remaining axial load of the hypothesis plus the
                ' footing's self weight.
                Dim C_Res_RestoN_kN As Double = _Res_RestoN_kN(Hipo) + Res_PesoPropio_kN
                Dim M_Girado As Double = _Res_TotalMGirado_mkN(Hipo)
                Dim TensMax As Double = -9.99999999E+08
                Dim TensMin As Double = 9.99999999E+08

                ' Recortar a la derecha de LE para calcular el Momento equivalente (estado 1 de tensiones), para este cálculo
                ' el momento equivalente supone que no hay tensiones negativas.

                Dim Sgn As Boolean
                ' The plan is cloned before rotating so the stored plan keeps its orientation.
                ' Rotation by the hypothesis angle, converted from radians to degrees, makes U the
                ' lever arm of the moment.
                Dim GeometriaGirada As ClSeccion = _GeometriaPlantaC.Clonar
                GeometriaGirada.Girar(_Res_Teta_rad(Hipo) * 180 / PI)
                Dim UMax As Double
                Dim UMin As Double
                ' AnchoMax returns the width along U and outputs its extreme coordinates UMax and
                ' UMin, which are the reference for the cuts.
                Dim U_cara_zapata As Double = GeometriaGirada.AnchoMax(UMax, UMin, 0)

                Dim Aumento As Double = 0
                ' The bisection step starts at a quarter of the width and halves after each
                ' trimmed pass.
                Dim Disminucion As Double = U_cara_zapata / 4

                ' A positive moment lowers the stress at large U, so trimming starts from UMax. A
                ' zero or negative moment trims from UMin.
                If M_Girado > 0 Then
                    Sgn = True
                Else
                    Sgn = False
                End If

                Dim IteraRef As Integer = 0
                Dim IncrDecr As Boolean = True
                ' The first pass uses the full plan. Later passes move the cut by the step in the
                ' direction set by the previous pass.
                Do

                    IteraRef += 1
                    TensMax = -9.99999999E+08
                    TensMin = 9.99999999E+08

                    ' Copia de la geometria girada
                    Dim GeometriaParaCalcularTensiones As ClSeccion = GeometriaGirada.Clonar

                    If IteraRef > 1 Then
                        If IncrDecr Then
                            ' For example, with a 4 m width the cut first moves 1, then 0.5 more
                            ' or back, then 0.25, and so on.
                            Aumento += Disminucion
                        Else
                            Aumento -= Disminucion
                        End If
                        If Sgn Then
                            GeometriaParaCalcularTensiones = GeometriaParaCalcularTensiones.RecortarSeccion(UMax - Aumento, -999999, 999999, -999999)
                        Else
                            GeometriaParaCalcularTensiones = GeometriaParaCalcularTensiones.RecortarSeccion(999999, UMin + Aumento, 999999, -999999)
                        End If
                        Dim VRecortados As Integer = GeometriaParaCalcularTensiones.NumeroVertices(0)
                        ' The stress array's vertex dimension is enlarged, keeping earlier values,
                        ' when the trimmed outline has more vertices than it holds.
                        If VRecortados > _Res_Tension_kg_cm2.GetUpperBound(1) Then ReDim Preserve _Res_Tension_kg_cm2(Hipotesis.Count, VRecortados)
                        Disminucion /= CDbl(2)
                    End If

                    ' Calculo de las dos variables del cálculo en flexión compuesta
                    Dim A2 As Double = GeometriaParaCalcularTensiones.A
                    Dim I2 As Double = GeometriaParaCalcularTensiones.I2
                    Dim Mcompuesto As Double

                    If IteraRef = 1 Then
                        Mcompuesto = M_Girado
                    Else
                        ' Trimming shifts the centroid, so the moment is moved to the new
                        ' centroid. For example, N = 500 and a shift of -0.3 subtract 150 from M.
                        Mcompuesto = M_Girado + C_Res_RestoN_kN * (GeometriaParaCalcularTensiones.UG - GeometriaGirada.UG)
                    End If

                    ' Recorrer los vertices de la seccion recortada y calcular la tension en cada uno
                    Dim nv As Integer = 0
                    For co As Integer = 1 To GeometriaParaCalcularTensiones.ColContornos.Count
                        For vert As Integer = 1 To GeometriaParaCalcularTensiones.ColContornos(co).ColVertices.Count
                            nv += 1
                            Dim U As Double = GeometriaParaCalcularTensiones.ColContornos(co).ColVertices(vert).U
                            Dim DistFibraNeutra As Double = U - GeometriaParaCalcularTensiones.UG

                            ' Combined bending σ = N/A − M·d/I gives kN/m², and dividing by 98
                            ' converts this to roughly kg/cm²; for example, 196 becomes 2.
                            Dim Tension As Double = C_Res_RestoN_kN / A2 - Mcompuesto * DistFibraNeutra / I2
                            Tension /= CDbl(98)

                            ' Vertices are numbered consecutively across all contours starting at
                            ' 1, matching the second index of the result array.
                            _Res_Tension_kg_cm2(Hipo, nv) = Tension
                            ' Tensiones extremas
                            If Tension > TensMax Then TensMax = Tension
                            If Tension < TensMin Then TensMin = Tension
                        Next
                    Next

                    ' Comprobar que las tensiones no son negativas
                    If (TensMin > 0 And IteraRef = 1) Or (Abs(TensMin) < 0.001) Then

                        ' LZ is the full rotated width and LE is the width of the compressed,
                        ' trimmed part.
                        _Res_LZ_m(Hipo) = GeometriaGirada.AnchoMax(0, 0, 0)

                        Dim UMaxRecortada As Double
                        Dim UMinRecortada As Double
                        _Res_LE_m(Hipo) = GeometriaParaCalcularTensiones.AnchoMax(UMaxRecortada, UMinRecortada, 0)

                        ' A zero load gives zero eccentricity instead of dividing by zero.
                        If [C_Res_RestoN_kN] = 0 Then
                            _Res_eg_m(Hipo) = 0
                        Else
                            _Res_eg_m(Hipo) = Mcompuesto / [C_Res_RestoN_kN]
                        End If

                        ' Posición de la geometria en planta girada y recortada de la tension equivalente 1 (Hipo)
                        _GeometriaPlantaT(Hipo) = GeometriaParaCalcularTensiones.Clonar
                        ' The stored pressure outline is rotated back to the plan's original
                        ' orientation.
                        _GeometriaPlantaT(Hipo).Girar(-_Res_Teta_rad(Hipo) * 180 / PI)

                        _Res_TensionMax_kg_cm2(Hipo) = TensMax
                        _Res_TensionMin_kg_cm2(Hipo) = TensMin
                        _Res_TensionMax125_kg_cm2(Hipo) = TensMax / CDbl(1.25)
                        ' The mean stress uses the trimmed area, not the full plan.
                        _Res_TensionMedia_kg_cm2(Hipo) = [C_Res_RestoN_kN] / A2 / CDbl(98)

                        Return True
                    End If

                    'Para zapatas con la tensión en un punto virtual:
                    '-----------------------------------------------------------
                    If TensMin < 0 Then
                        IncrDecr = True
                    Else
                        IncrDecr = False
                    End If

                    ' After 51 passes without convergence, the last trimmed outline is still
                    ' stored and the hypothesis reports failure.
                    If IteraRef > 50 Then
                        _GeometriaPlantaT(Hipo) = GeometriaParaCalcularTensiones.Clonar
                        _GeometriaPlantaT(Hipo).Girar(-_Res_Teta_rad(Hipo) * 180 / PI)

                        Return False
                    End If
                Loop

            Catch ex As Exception
                ' After a reported exception the function returns the default False.
                Util.MostrarError(ex, "")
            End Try

        End Function

        ''' <summary>
        ''' Opens the interactive section editor on the plan geometry with no materials collection,
        ''' and returns True unless an exception occurs.
        ''' </summary>
        Public Function EditarGeometriaPlanta() As Boolean
            Try

                Dim PlantaZapata As ClSeccion = GeometriaPlanta

                Dim col As BelreMex.ColMateriales = Nothing
                PlantaZapata.PantallaEditar(col, True, False)
                Return True

            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try

        End Function

        ''' <summary>
        ''' Builds a new footing from the input data: settings, cloned side and plan geometries,
        ''' hypotheses with their wall and per-column loads, and the columns. The result arrays are
        ''' not copied here, so the clone must be recalculated.
        ''' </summary>
        Public Function Clonar() As RenlaVan.EHE08.Zapata
            Try

                Dim EzN As New Zapata

                EzN.Canto = Canto
                EzN.CoeficienteRozamiento = CoeficienteRozamiento
                EzN.ComprobarDeslizamiento = ComprobarDeslizamiento
                EzN.ComprobarVuelco = ComprobarVuelco
                EzN.Cuadrada = Cuadrada
                EzN.DiametroInf_mm = DiametroInf_mm
                EzN.DiametroSup_mm = DiametroSup_mm
                EzN.EHE_Mat = EHE_Mat
                EzN.EspesorMuro = EspesorMuro
                EzN.Exc_U_Neg = Exc_U_Neg
                EzN.Exc_U_Pos = Exc_U_Pos
                EzN.Exc_V_Neg = Exc_V_Neg
                EzN.Exc_V_Pos = Exc_V_Pos
                ' A missing geometry stays Nothing; otherwise an independent Clonar copy is
                ' assigned.
                If GeometriaDerecha Is Nothing Then
                    EzN.GeometriaDerecha = Nothing
                Else
                    EzN.GeometriaDerecha = GeometriaDerecha.Clonar
                End If

                If GeometriaIzquierda Is Nothing Then
                    EzN.GeometriaIzquierda = Nothing
                Else
                    EzN.GeometriaIzquierda = GeometriaIzquierda.Clonar
                End If

                If GeometriaPlanta Is Nothing Then
                    EzN.GeometriaPlanta = Nothing
                Else
                    EzN.GeometriaPlanta = GeometriaPlanta.Clonar
                End If
                EzN.HayMuro = HayMuro
                For n As Integer = 1 To Hipotesis.Count

                    Dim hZ As HipotesisZapata = Hipotesis(n)
                    ' Each hypothesis is re-added with its per-column arrays sized to this
                    ' footing's column count, and then filled column by column.
                    Dim hZc As HipotesisZapata = EzN.Hipotesis.Add(hZ.Nombre, hZ.Tipo, PilaresZapata.Count, "")

                    hZc.Muro_MU = Hipotesis(n).Muro_MU
                    hZc.Muro_MV = Hipotesis(n).Muro_MV
                    hZc.Muro_N = Hipotesis(n).Muro_N
                    hZc.Muro_QU = Hipotesis(n).Muro_QU
                    hZc.Muro_QV = Hipotesis(n).Muro_QV
                    For n2 = 1 To PilaresZapata.Count
                        hZc.Pilar_MU(n2) = Hipotesis(n).Pilar_MU(n2)
                        hZc.Pilar_MV(n2) = Hipotesis(n).Pilar_MV(n2)
                        hZc.Pilar_N(n2) = Hipotesis(n).Pilar_N(n2)
                        hZc.Pilar_QU(n2) = Hipotesis(n).Pilar_QU(n2)
                        hZc.Pilar_QV(n2) = Hipotesis(n).Pilar_QV(n2)
                    Next
                    hZc.SC_Dcha = Hipotesis(n).SC_Dcha
                    hZc.SC_Izda = Hipotesis(n).SC_Izda
                    hZc.SC_TierrasSolera = Hipotesis(n).SC_TierrasSolera
                    hZc.SCL_Dcha = Hipotesis(n).SCL_Dcha
                    hZc.SCL_Izda = Hipotesis(n).SCL_Izda
                Next
                EzN.Kah = Kah
                EzN.Nombre = Nombre
                EzN.NumeroMinimoRedondosInf = NumeroMinimoRedondosInf
                EzN.NumeroMinimoRedondosSup = NumeroMinimoRedondosSup
                ' Columns are re-added with the same name, position, dimensions and node.
                For n As Integer = 1 To PilaresZapata.Count
                    With PilaresZapata(n)
                        EzN.PilaresZapata.Add(.Nombre, .U, .V, .LargoU, .AnchoV, .Nudo, "")
                    End With
                Next
                EzN.TensionAdm_kg_cm2 = TensionAdm_kg_cm2
                EzN.TipoConexion = TipoConexion
                EzN.ProfundidadCalizForzado_m = ProfundidadCalizForzado_m
                EzN.TipoZapata = TipoZapata
                EzN.UMuro = UMuro

                Return EzN

            Catch ex As Exception
                ' On failure the error is shown and Nothing is returned, so callers must check for
                ' it.
                Util.MostrarError(ex, "")
                Return Nothing
            End Try

        End Function

        ''' <summary>
        ''' Builds the template path as folder, shape, position tag, connection tag, column
        ''' proportion tag and ".dxf". For example, a square footing with a centred in-situ square
        ''' column gives CuadradaCentradaInSitu.dxf.
        ''' </summary>
        Public Function DimePlantilla(ByRef FLog As FListaMensajes) As String
            Try

                ' Every failure below is written to FLog and returns an empty string.
                Dim ruta = My.Settings.ZapatasRutaPlantillas

                If ruta = "" Then
                    FLog.NuevaLinea("Ruta de plantilla no indicada en parámetros generales", False)
                    Return ""
                End If

                ' Templates exist only for footings with exactly one column.
                If PilaresZapata.Count = 1 Then
                    ' The shape is matched ignoring case, but it is appended to the path with its
                    ' original casing.
                    Select Case Forma.ToUpper
                        Case "CUADRADA", "RECTANGULAR"

                            If ruta.Substring(ruta.Length - 1) <> "\" Then ruta &= "\"
                            ruta &= Forma

                            ' A column off-centre in both U and V adds no position tag.
                            If PilaresZapata(1).U = 0 And PilaresZapata(1).V = 0 Then
                                ruta &= "Centrada"
                            ElseIf PilaresZapata(1).V = 0 Then
                                ruta &= "U"
                            ElseIf PilaresZapata(1).U = 0 Then
                                ruta &= "V"
                            End If

                            Select Case TipoConexion
                                Case TipoDeConexion.InSitu
                                    ruta &= "InSitu"
                                Case TipoDeConexion.CalizInterior
                                    ruta &= "Caliz"
                                Case TipoDeConexion.CalizExterior
                                    ruta &= "CalizExterior"
                                Case TipoDeConexion.Vainas
                                    ruta &= "Vainas"
                            End Select

                            ' A column with equal sides adds no proportion tag; otherwise the
                            ' longer side, U or V, is named.
                            If PilaresZapata(1).LargoU = PilaresZapata(1).AnchoV Then
                            ElseIf PilaresZapata(1).LargoU > PilaresZapata(1).AnchoV Then
                                ruta &= "PU"
                            Else
                                ruta &= "PV"
                            End If

                            ruta &= ".dxf"
                            ' The path is returned only if the file actually exists.
                            If IO.File.Exists(ruta) Then Return ruta

                            FLog.NuevaLinea("Plantilla no encontrada " & ruta, False)
                            Return ""
                    End Select
                    ' Reached for single-column footings whose shape is neither square nor
                    ' rectangular.
                    FLog.NuevaLinea("La zapata " & Nombre & " no es rectangular. Plantilla cancelada", False)
                    Return ""
                End If

                FLog.NuevaLinea("La zapata " & Nombre & " no tiene un pilar. Plantilla cancelada.", False)
                Return ""
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try

        End Function

    End Class

End Class
