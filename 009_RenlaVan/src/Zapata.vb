' Writes the plain-text calculation report for one footing to a StrPrint object, one DibujaTexto
' call per line with style "N". The sections run in order: project header, geometry, materials,
' soil, safety coefficients, columns, actions per hypothesis, calculation results, punching,
' reinforcement and, for socket connections, socket bars. Project data and the safety coefficients
' come from the Zapatas argument. Geometry, settings and the Res_* results come from this footing.
' Results are read as arrays indexed by hypothesis number from 1 to Hipotesis.Count, and column
' actions by column number from 1 to PilaresZapata.Count.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class EHE08
    Partial Public Class Zapata

#Region "Imprimir zapata"
    ''' <summary>
    ''' Returns True once every section has been written. Any exception is shown to the user and
    ''' returns False, and lines already sent to CLP stay in the output. Zap is only read here, even
    ''' though it is passed ByRef.
    ''' </summary>
    Public Function Imprimir(CLP As StrPrint.StrPrint, ByRef Zap As Zapatas) As Boolean
        Dim BM As New Bitmap(250, 150)
        Dim g = Graphics.FromImage(BM)
        Try
            Dim St As String

            'Nombre de la zapata
            St = Zap.ProyectoCodigo
            ' The separator is added only when a project code exists. For example, code "P1" and
            ' name "Nave" give "P1 - Nave", and the name alone prints unchanged. When both are
            ' empty, the PROYECTO line is omitted.
            If St <> "" Then St = St & " - "
            St = St & Zap.ProyectoNombre
            If St <> "" Then CLP.DibujaTexto("N", "  PROYECTO:       " & St)
            ' Each optional project field gets its own line, and only when it is not empty.
            If Zap.ProyectoSituacion <> "" Then CLP.DibujaTexto("N", "  SITUACIÓN:      " & Zap.ProyectoSituacion)
            If Zap.ProyectoAutor <> "" Then CLP.DibujaTexto("N", "  AUTOR:          " & Zap.ProyectoAutor)
            If Zap.ProyectoFecha <> "" Then CLP.DibujaTexto("N", "  FECHA PROYECTO: " & Zap.ProyectoFecha)

            St = _Nombre
            ' The footing type is appended to the name only when one is set.
            If _TipoZapata <> "" Then St = St & "  -  Tipo: " & _TipoZapata

            CLP.DibujaTexto("N", "  ZAPATA:         " & St)
            CLP.DibujaTexto("N", "")

            ' ------------------------------------------
            ' 1.- Geometría
            ' ------------------------------------------
            CLP.DibujaTexto("N", "  GEOMETRÍA:")
            CLP.DibujaTexto("N", "  ——————————")
            Dim StForma As String = ""
            ' Only the first contour of the plan geometry (item 1 of the collection) decides the
            ' printed shape.
            Select Case GeometriaPlanta.ColContornos.Item(1).TipoContorno
                Case JaldaFen.ClContorno.TiposContorno.Rectangular
                    ' A rectangular contour is reported as square or rectangular depending on Cuadrada.
                    ' Other contour types print their enum name.
                    If Cuadrada Then StForma = "Zapata cuadrada" Else StForma = "Rectangular" 'Contorno 1 Óvalo (Cuadrado y rectangular)
                Case Else
                    StForma = GeometriaPlanta.ColContornos.Item(1).TipoContorno.ToString()
            End Select

            ' The connection type is printed through its enum name, next to the plan shape.
            CLP.DibujaTexto("N", "     Forma en planta / Tipo = " & StForma & " / " & TipoConexion.ToString())
            ' The three figures printed are the plan geometry's AnchoMax, then its CantoMax, then
            ' the footing's own Canto.
            CLP.DibujaTexto("N", "     Largo x Ancho x Canto = " & GeometriaPlanta.AnchoMax & " x " & GeometriaPlanta.CantoMax & " x " & Canto & " (m)")
            ' Wall thickness and wall position are printed only for footings that carry a wall.
            If Me.HayMuro Then
                CLP.DibujaTexto("N", "     Espesor del muro    = " & EspesorMuro.ToString & " m")
                CLP.DibujaTexto("N", "     Posición del muro U = " & UMuro.ToString & " m")
            End If
            CLP.DibujaTexto("N", "")

            ' ------------------------------------------
            ' 2.- Materiales
            ' ------------------------------------------

            'EHE08
            Dim TSit As BelreMex.EHE08.TiposSituacion
            ' The situation type defaults to persistent when there are no hypotheses. Otherwise it
            ' takes the type of hypothesis 1.
            TSit = BelreMex.EHE08.TiposSituacion.Persistente
            If Hipotesis.Count > 0 Then TSit = Me.Hipotesis(1).Tipo

            ' The materials section is written by the EHE_Mat object straight into the same print
            ' object, between geometry and soil.
            EHE_Mat.Imprimir_EHE_HA(CLP)

            ' ------------------------------------------
            ' 3.- Terreno
            ' ------------------------------------------
            CLP.DibujaTexto("N", "  TERRENO:")
            CLP.DibujaTexto("N", "  ————————")
            ' The footing's own admissible stress takes priority. A value of zero means unset, and
            ' the project-wide value from Zap is used instead.
            Dim T As Double = Me.TensionAdm_kg_cm2
            If T = 0 Then T = Zap.TensionAdm_kg_cm2
            ' Converts kg/cm² to MPa with the factor 0.098. For example, 2 kg/cm² gives 0.196,
            ' printed as "0.20".
            Dim q As Double = T * 0.098
            CLP.DibujaTexto("N", "     Tensión admisible = " & T.ToString & " kg/cm² = " & Format(q, "0.00") & " Mpa")
            ' The friction coefficient is only relevant, and only printed, when the sliding check
            ' is enabled.
            If Me.ComprobarDeslizamiento Then
                CLP.DibujaTexto("N", "     Coeficiente rozamiento = " & Me.CoeficienteRozamiento)
            End If
            CLP.DibujaTexto("N", "     Kah = " & Me.Kah)
            CLP.DibujaTexto("N", "")

            ' ------------------------------------------
            ' Coeficientes de seguridad
            ' ------------------------------------------
            Dim CTGHIP_Accidentales As Boolean = False
            ' Sets the flag if any hypothesis is accidental, which decides whether the second
            ' coefficient block below is printed.
            For i = 1 To Me.Hipotesis.Count
                If Me.Hipotesis(i).Tipo = BelreMex.EHE08.TiposSituacion.Accidental Then CTGHIP_Accidentales = True
            Next

            CLP.DibujaTexto("N", "  COEFICIENTES DE SEGURIDAD PARA SITUACIÓN PERMANENTE/TRANSITORIA:")
            CLP.DibujaTexto("N", "  ————————————————————————————————————————————————————————————————")
            ' These coefficients come from the Zapatas object, not the footing. The Min value is
            ' labelled favourable and the May value unfavourable.
            CLP.DibujaTexto("N", "     Vuelco:        " & Zap.CoefVuelcoMin.ToString & " (Fav)  " & Zap.CoefVuelcoMay.ToString & " (Desfav)")
            CLP.DibujaTexto("N", "     Deslizamiento: " & Zap.CoefDeslizaMin.ToString & " (Fav)  " & Zap.CoefDeslizaMay.ToString & " (Desfav)")
            ' The reinforcement line also shows the accidental-situation coefficient, even when
            ' there are no accidental hypotheses.
            CLP.DibujaTexto("N", "     Armado:        " & Zap.CoefArmadoMay.ToString & "      Sit.Acc.:" & Zap.CoefArmadoMayS.ToString)
            CLP.DibujaTexto("N", "")
            'Si hay hipotesis de accidentales:
            If CTGHIP_Accidentales Then
                CLP.DibujaTexto("N", "  COEFICIENTES DE SEGURIDAD PARA SITUACIÓN ACCIDENTAL/SISMO:")
                CLP.DibujaTexto("N", "  ——————————————————————————————————————————————————————————")
                CLP.DibujaTexto("N", "     Vuelco:        " & Zap.CoefVuelcoMinS.ToString & " (Fav)  " & Zap.CoefVuelcoMayS.ToString & " (Desfav)")
                CLP.DibujaTexto("N", "     Deslizamiento: " & Zap.CoefDeslizaMinS.ToString & " (Fav)  " & Zap.CoefDeslizaMayS.ToString & " (Desfav)")
                CLP.DibujaTexto("N", "     Armado:        " & Zap.CoefArmadoMayS.ToString)
                CLP.DibujaTexto("N", "")
            End If


            ' ------------------------------------------
            ' 4.- Pilares
            ' ------------------------------------------
            If Me.PilaresZapata.Count > 0 Then
                ' The columns section appears only when the footing has columns. The loop counter
                ' is the number printed for each column.
                CLP.DibujaTexto("N", "  PILARES:")
                CLP.DibujaTexto("N", "  ——————————")
                For i = 1 To Me.PilaresZapata.Count
                    CLP.DibujaTexto("N", "     Pilar " & i.ToString & " - " & Me.PilaresZapata(i).Nombre & " - Nudo:" & Me.PilaresZapata(i).Nudo)
                    CLP.DibujaTexto("N", "     Largo(U)xAncho(V) = " & Me.PilaresZapata(i).LargoU & "x" & Me.PilaresZapata(i).AnchoV & " m²")
                    CLP.DibujaTexto("N", "     Posición (U;V)    = (" & Me.PilaresZapata(i).U & ";" & Me.PilaresZapata(i).V & ")")
                    CLP.DibujaTexto("N", "")
                Next
            End If

            ' ------------------------------------------
            ' 5.- Acciones sobre la zapata
            ' ------------------------------------------

            CLP.DibujaTexto("N", "  ACCIONES SOBRE LA ZAPATA:")
            CLP.DibujaTexto("N", "  —————————————————————————")

            ' Each hypothesis lists its wall actions and surcharges first, then one line of
            ' actions for each column.
            For i = 1 To Hipotesis.Count
                CLP.DibujaTexto("N", "     Hipótesis " & i & " = " & Hipotesis.Item(i).Nombre & " - Tipo = " & Hipotesis.Item(i).Tipo.ToString)
                If Me.HayMuro Then
                    ' Wall loads are printed only for footings with a wall. Each value goes
                    ' through STR_PonEspacios with 7 as its second argument.
                    CLP.DibujaTexto("N", "     Acciones en muro:    N=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Muro_N.ToString, 7) & "kN" & _
                                    "     QU=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Muro_QU.ToString, 7) & "kN" & _
                                    "     QV=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Muro_QV.ToString, 7) & "kN" & _
                                    "     MU=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Muro_MU.ToString, 7) & "m·kN" & _
                                    "     MV=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Muro_MV.ToString, 7) & "m·kN")

                    ' The right and left surcharges are printed as a pair whenever either of them
                    ' is non-zero.
                    If Hipotesis.Item(i).SC_Dcha <> 0 Or Hipotesis(i).SC_Izda <> 0 Then
                        CLP.DibujaTexto("N", "     SC derecha         =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SC_Dcha.ToString, 7) & "kN/m²" & _
                             "     SC izquierda   =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SC_Izda.ToString, 7) & "kN/m²")
                    End If
                    If Hipotesis(i).SCL_Dcha <> 0 Or Hipotesis(i).SCL_Izda <> 0 Then
                        CLP.DibujaTexto("N", "     SC líquido derecha =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SCL_Dcha.ToString, 7) & "kN/m²" & _
                             "     SC líquido izq.=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SCL_Izda.ToString, 7) & "kN/m²")
                    End If
                Else
                    ' Without a wall, only the left-side values are used. They are printed as a
                    ' single surcharge and a single liquid surcharge.
                    If Hipotesis.Item(i).SC_Izda <> 0 Then
                        CLP.DibujaTexto("N", "     Sobrecarga         =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SC_Izda.ToString, 7) & "kN/m²")
                    End If
                    If Hipotesis(i).SCL_Izda <> 0 Then
                        CLP.DibujaTexto("N", "     SC líquido  =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SCL_Izda.ToString, 7) & "kN/m²")
                    End If
                End If
                ' The soil-plus-slab surcharge is printed in both the wall and no-wall cases,
                ' whenever it is non-zero.
                If Hipotesis(i).SC_TierrasSolera <> 0 Then
                    CLP.DibujaTexto("N", "     Sc tierras+solera  =" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).SC_TierrasSolera.ToString, 7) & "kN/m²")
                End If
                ' Column actions are read per column index j from the hypothesis arrays, so j must
                ' match the column numbering used in the columns section.
                For j = 1 To Me.PilaresZapata.Count
                    CLP.DibujaTexto("N", "     Acciones en pilar " & TallaVik.Extensiones.STR_PonEspacios(j.ToString, 2, False) & " N=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Pilar_N(j).ToString, 6) & "kN" & _
                             "    QU=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Pilar_QU(j).ToString, 6) & "kN" & _
                             "    QV=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Pilar_QV(j).ToString, 6) & "kN" & _
                             "    MU=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Pilar_MU(j).ToString, 6) & "m·kN" & _
                             "    MV=" & TallaVik.Extensiones.STR_PonEspacios(Hipotesis.Item(i).Pilar_MV(j).ToString, 6) & "m·kN")
                    CLP.DibujaTexto("N", "")
                Next
            Next

            ' ------------------------------------------
            ' 6.- Cálculo
            ' ------------------------------------------
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "  CÁLCULO:")
            CLP.DibujaTexto("N", "  ————————")
            ' Plan area, volume and self-weight are single results, independent of any hypothesis.
            CLP.DibujaTexto("N", "     Area zapata = " & Me.Res_AreaPlanta_m2 & " m²    Volumen zapata = " & Me.Res_Volumen_m3 & " m³    Peso propio = " & Me.Res_PesoPropio_kN & " kN")
            CLP.DibujaTexto("N", "")
            ' Header for the per-hypothesis load totals. Each figure below is formatted to two
            ' decimals and passed to STR_PonEspacios with 13.
            CLP.DibujaTexto("N", "     HIPÓTESIS      Resto N(kN)       Ng(kN)       QUg(kN)       QVg(kN)     MUg(m·kN)     MVg(m·kN)")

            For i = 1 To Me.Hipotesis.Count
                ' The hypothesis number is joined to its name with no separator. For example,
                ' hypothesis 2 named "Viento" of type Persistente gives "2Viento - Persistente",
                ' which is then passed to AjustaLongitud with 12.
                Dim St1 As String = i & Me.Hipotesis.Item(i).Nombre & " - " & Me.Hipotesis(i).Tipo.ToString
                St1 = TallaVik.Extensiones.AjustaLongitud(St1, 12)
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_RestoN_kN(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_TotalN_kN(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_TotalQU_kN(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_TotalQV_kN(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_TotalMU_mkN(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Res_TotalMV_mkN(i), "0.00"), 13)
                CLP.DibujaTexto("N", "     " & St1)
            Next
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "     HIPÓTESIS     Tmed(kg/cm²) Tmax(kg/cm²)    CDS vuelco   CDS Desliz.  CDS Punzonam.")
            ' Accumulators for the summary below. The maxima start at 0, so a negative value is
            ' never recorded. HipInf and HipSup stay 0 if no moment is positive.
            Dim AsInfMax As Double = 0
            Dim AsSupMax As Double = 0
            Dim HipInf, HipSup As Integer
            Dim MInfMax As Double = 0, MSupMax As Double = 0
            ' Starts at a large value so the first hypothesis replaces it. With no hypotheses,
            ' this value is what gets printed as the punching C.D.S.
            Dim CDS_PunzMin As Double = 9999999999
            Dim VsdMax As Double = 0
            Dim VrdMax As Double = 0

            ' A single pass updates every extreme and also writes that hypothesis's row of
            ' stresses and safety factors.
            For i = 1 To Me.Hipotesis.Count
                If Me.Res_PunzCDS(i) < CDS_PunzMin Then CDS_PunzMin = Me.Res_PunzCDS(i)
                If Me.Res_PunzTsd_Nmm2(i) > VsdMax Then VsdMax = Me.Res_PunzTsd_Nmm2(i)
                If Me.Res_PunzTrd_Nmm2(i) > VrdMax Then VrdMax = Me.Res_PunzTrd_Nmm2(i)
                ' The strict comparison keeps the first hypothesis on ties, and that hypothesis
                ' number is reported with the design moment.
                If Me.Res_MdInf_mKNm(i) > MInfMax Then
                    MInfMax = Me.Res_MdInf_mKNm(i)
                    HipInf = i
                End If
                If Me.Res_MdSup_mKNm(i) > MSupMax Then
                    MSupMax = Me.Res_MdSup_mKNm(i)
                    HipSup = i
                End If
                If Me.Res_Asinf_cm2(i) > AsInfMax Then AsInfMax = Me.Res_Asinf_cm2(i)
                If Me.Res_AsSup_cm2(i) > AsSupMax Then AsSupMax = Me.Res_AsSup_cm2(i)

                Dim St1 As String = i & Me.Hipotesis.Item(i).Nombre & " - " & Me.Hipotesis(i).Tipo.ToString
                St1 = TallaVik.Extensiones.AjustaLongitud(St1, 12)
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Me.Res_TensionMedia_kg_cm2(i), "0.00"), 13) & " "
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Me.Res_TensionMax_kg_cm2(i), "0.00"), 13) & " "
                ' When the check is disabled, 14 spaces (a width of 13 plus the separating space)
                ' keep the following columns aligned.
                If Me.ComprobarVuelco Then
                    St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Me.Res_CDS_Vuelco(i), "0.00"), 13) & " "
                Else
                    St1 = St1 & StrDup(14, " ")
                End If
                If Me.ComprobarDeslizamiento Then
                    St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Me.Res_CDS_Deslizamiento(i), "0.00"), 13) & " "
                Else
                    St1 = St1 & StrDup(14, " ")
                End If
                St1 = St1 & TallaVik.Extensiones.STR_PonEspacios(Format(Me.Res_PunzCDS(i), "0.00"), 13)
                CLP.DibujaTexto("N", "     " & St1)
            Next
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "  PUNZONAMIENTO:")
            CLP.DibujaTexto("N", "  ——————————————")
            ' The acting and resisting stresses are separate maxima, so they may come from
            ' different hypotheses. The C.D.S. shown is the minimum over all hypotheses.
            CLP.DibujaTexto("N", "     Tau,sd =" & TallaVik.Extensiones.STR_PonEspacios(Format(VsdMax, "0.00"), 9) & " MPa")
            CLP.DibujaTexto("N", "     Tau,rd =" & TallaVik.Extensiones.STR_PonEspacios(Format(VrdMax, "0.00"), 9) & " MPa")
            CLP.DibujaTexto("N", "     C.D.S. =" & TallaVik.Extensiones.STR_PonEspacios(Format(CDS_PunzMin, "0.00"), 9))
            CLP.DibujaTexto("N", "")
            CLP.DibujaTexto("N", "  ARMADO:")
            CLP.DibujaTexto("N", "  ———————")
            ' Top bars are reported as not needed when either the required area or the bar count
            ' is zero. This also keeps the 100 / count division below from running with zero.
            If AsSupMax = 0 Or Me.Res_NumeroRedondosSup = 0 Then
                CLP.DibujaTexto("N", "     Armadura superior no necesaria")
            Else
                ' The spacing figure is 100 divided by the bar count. For example, 5 bars give
                ' "a20" and 3 bars give "a33.33".
                CLP.DibujaTexto("N", "     Md(sup)=" & TallaVik.Extensiones.STR_PonEspacios(Format(MSupMax, "0.00"), 9) & "m·kN (hip." & HipSup.ToString & ")    As(sup)=" & TallaVik.Extensiones.STR_PonEspacios(Format(AsSupMax, "0.00"), 9) & " cm²  -->  Superior: " & Me.Res_NumeroRedondosSup & "Ø" & Me.DiametroSup_mm.ToString & "pml  ==  #Ø" & Me.DiametroSup_mm.ToString & "a" & Format(100 / Me.Res_NumeroRedondosSup, "0.##"))
            End If
            ' The bottom-bars line is skipped entirely when the bar count is zero, which avoids
            ' dividing by zero in the spacing.
            If Me.Res_NumeroRedondosInf <> 0 Then
                CLP.DibujaTexto("N", "     Md(inf)=" & TallaVik.Extensiones.STR_PonEspacios(Format(MInfMax, "0.00"), 9) & "m·kN (hip." & HipInf.ToString & ")    As(inf)=" & TallaVik.Extensiones.STR_PonEspacios(Format(AsInfMax, "0.00"), 9) & " cm²  -->  Inferior: " & Me.Res_NumeroRedondosInf & "Ø" & Me.DiametroInf_mm.ToString & "pml  ==  #Ø" & Me.DiametroInf_mm.ToString & "a" & Format(100 / Me.Res_NumeroRedondosInf, "0.##"))
            End If
            ' Socket reinforcement is printed only for the two socket connection types. Any other
            ' type adds nothing after the bars.
            Select Case Me.TipoConexion
                Case Zapata.TipoDeConexion.CalizInterior, Zapata.TipoDeConexion.CalizExterior
                    CLP.DibujaTexto("N", "")
                    CLP.DibujaTexto("N", "     Cáliz:      Armadura vertical:   " & Me.Res_Caliz_ArmVertical_N.ToString & "Ø" & Me.Res_Caliz_ArmVertical_D.ToString())
                    CLP.DibujaTexto("N", "                 Cercos superiores: " & Me.Res_Caliz_CercosSup_N.ToString & "Ø" & Me.Res_Caliz_CercosSup_D.ToString())
                    CLP.DibujaTexto("N", "                 Cercos inferiores: Ø" & Me.Res_Caliz_CercosInf_D.ToString & " a " & Me.Res_Caliz_CercosInf_S.ToString())
            End Select

            Return True
        Catch ex As Exception
            ' The error is shown to the user and False is returned. The lines already written are
            ' not removed.
            MITEVEX.Util.MostrarError(ex)
            Return False
        Finally
            g.Dispose()
            BM.Dispose()
        End Try
    End Function
#End Region

    End Class
End Class
