' Designs the reinforcement of a selected beam, or a group of beams laid end to end, and draws it
' on screen or into DXF text. Calc_Viga repeatedly calls Calc_viga_DiamDado, which configures an
' EHE08 flexure design, runs Calc_Barra on each bar and draws the result. When Calc_Barra finds
' too many bars it returns 1 or 2, and Calc_Viga moves to the next top or bottom diameter and
' redraws from scratch. The passes share form state: the Peso array, Actual, _Vista, _CantoMaximo
' and _Lmaxima. ColocaMedicion turns Peso into text afterwards, and Crear_Dxf wraps a pass in DXF
' sections.
Imports SL.Dibujo.DXF
Imports SL.Dibujo
Imports SelraTra.ClEntidades
Imports JaldaFen.ClContorno

Imports BelreMex.EHE08
Imports SW.Util

Imports EVROLIN
Imports TallaVik

Imports RenlaVan.EHE08.ELU
Imports RenlaVan.EHE08

Partial Public Class FVigas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finishes one end of a drawn bar and adds that end's extra length to the running total L_TOT
    ''' and the label TT. Comienzo picks the start-end options (o_acab_0..2) or the far-end options
    ''' (o_acab_4..6). When no option is checked, Anc_L stays 0 and neither L_TOT nor TT changes.
    ''' </summary>
    Private Sub Acab_Barra(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef xcpp As Double, ByRef zcpp As Double, ByRef Esc As Double, ByRef Comienzo As Boolean, ByRef Cara As Integer, ByRef Canto As Double, ByRef Anclaje As Double, ByRef L_TOT As Double, ByRef TT As String, ByRef DatosDxf As String)
        Dim T_Final As String = ""
        Dim Anc_L As Double
        If Comienzo Then
            If o_acab_0.Checked Then
                T_Final = "R"
            ElseIf o_acab_1.Checked Then
                T_Final = "P"
            ElseIf o_acab_2.Checked Then
                T_Final = "S"
            End If
        Else
            If o_acab_4.Checked Then
                T_Final = "R"
            ElseIf o_acab_5.Checked Then
                T_Final = "P"
            ElseIf o_acab_6.Checked Then
                T_Final = "S"
            End If
        End If
        ' R draws a straight extension of the full anchorage length. P draws a hook, whose length
        ' COLOCA_PATILLA returns. S draws half of the lap length typed in centimetres.
        If T_Final = "R" Then
            COLOCA_SOLAPE(Dib, Device, xcpp, zcpp, Esc, Comienzo, Anclaje, DatosDxf)
            Anc_L = Anclaje
        ElseIf T_Final = "P" Then
            Anc_L = COLOCA_PATILLA(Dib, Device, xcpp, zcpp, Esc, Comienzo, Cara, Canto, DatosDxf)
        ElseIf T_Final = "S" Then
            Dim Solape As Double
            If Cara = 1 Then
                ' Cara 1 reads the first lap field and any other face reads the second; for
                ' example 80 gives 80/100/2 = 0.40.
                Solape = p_sola_0.Text.A_Double(False) / 100 / 2
            Else
                Solape = p_sola_1.Text.A_Double(False) / 100 / 2
            End If
            COLOCA_SOLAPE(Dib, Device, xcpp, zcpp, Esc, Comienzo, Solape, DatosDxf)
            Anc_L = Solape
        End If
        If Anc_L <> 0 Then
            L_TOT = L_TOT + Anc_L
            ' Start-end lengths are prefixed and far-end lengths are suffixed, so with TT "5.20" a
            ' start lap of 0.40 gives "0.40+5.20".
            If Comienzo Then
                TT = Format(Anc_L, "0.00") & "+" & TT
            Else
                TT = TT & "+" & Format(Anc_L, "0.00")
            End If
        End If
    End Sub

    Private Sub Calc_Viga(ByVal SD As System.Drawing.Graphics, ByRef Device As Integer, Optional ByRef DatosDXF As String = "")
        Try
            ' Re-entrancy guard. The Finally block clears _CalculandoViga even after the early Exit Sub below.
            If _CalculandoViga Then Exit Sub
            _CalculandoViga = True

            If NBarras > 0 Then
                ' Moments are scaled by gl_g when OUds_1 is set, so a forces file with neither
                ' unit marked is refused before any design is attempted.
                If Not OUds_0.Checked And Not OUds_1.Checked And TBarra.Text <> "" Then
                    MsgBox("Marque la UD de fuerza que se ha empleado en el cálculo T o kN")
                    TBarra.Text = ""
                    Exit Sub
                End If
                ' With automatic diameters, every pass starts from the minimum diameters, and the
                ' loop below only ever moves them up.
                If CDAuto.Checked Then
                    CoDSuperior.SelectedIndex = CoDSuperiorMin.SelectedIndex
                    t_d_1.SelectedIndex = CoDInferiorMin.SelectedIndex
                    CoDCercos.SelectedIndex = t_d_5.SelectedIndex
                End If
                Dim Info As String = ""
                ' Each pass clears the canvas and Info, so only the drawing and DXF text of the
                ' last pass, the accepted one, survive. Codes 1 and 2 only come back while a
                ' larger diameter exists, so each retry moves an index up and the loop ends.
                Do
                    SD.Clear(Color.White)
                    Info = ""
                    Select Case Calc_viga_DiamDado(SD, Device, Info)
                        Case -1, 0
                            Exit Do
                        Case 1
                            If CoDSuperior.SelectedIndex < CoDSuperior.Items.Count - 1 Then CoDSuperior.SelectedIndex += 1
                        Case 2
                            If t_d_1.SelectedIndex < t_d_1.Items.Count - 1 Then t_d_1.SelectedIndex += 1
                    End Select
                Loop
                DatosDXF = DatosDXF & Info

                ColocaMedicion()
            End If
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            _CalculandoViga = False
        End Try
    End Sub

    ''' <summary>
    ''' Per-length weights go to the text boxes. p_peso_5 is (box 0 + box 1 + box 4) divided by box
    ''' 3, computed from the rounded texts; for example (12.00 + 8.00 + 4.00) / 6.00 = 4.00. It is
    ''' left blank when box 3 is zero.
    ''' </summary>
    Private Function ColocaMedicion() As Boolean
        Try
            '//por metro lineal
            p_peso_0.Text = Format(Peso(0), "0.00")
            p_peso_1.Text = Format(Peso(1), "0.00")
            p_peso_2.Text = Format(Peso(2), "0.00")
            p_peso_3.Text = Format(Peso(3), "0.00")
            p_peso_4.Text = Format(Peso(4), "0.00")
            Dim C_2 As Double = p_peso_0.Text.A_Double(False) + p_peso_1.Text.A_Double(False) + p_peso_4.Text.A_Double(False)
            Dim C_3 As Double = p_peso_3.Text.A_Double(False)
            If C_3 <> 0 Then p_peso_5.Text = Format(C_2 / C_3, "0.00") Else p_peso_5.Text = ""
            Return True
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Runs one design-and-draw pass and returns 0 when it completes or stops, or 1 or 2 when
    ''' Calc_Barra asks for a larger top or bottom diameter. Every early Return and Exit Function,
    ''' and the Catch, give 0. Device 3 marks DXF output.
    ''' </summary>
    Private Function Calc_viga_DiamDado(ByVal SD As System.Drawing.Graphics, ByVal Device As Integer, Optional ByRef DatosDxf As String = "") As Integer
        Dim ii, K_MAX, CampoRetorno, K_C As Integer
        Dim ML, LMax, C_Acum_Tot, L_Cercos As Double, N_R_D(,) As Integer, Necesita_ArmCortante_Global As Boolean
        Dim Dibujar_PLano_Seccion As Boolean, CCC As Double, CantoPrimero As Double, Dist_LSobre_Canto As Double
        Dim ERRORES As Boolean = True

        Try
            Dim Dib As New EVROLIN.Dibujo.__Dibujo(SD, Nothing, EVROLIN.Dibujo.__Dibujo.Dispositivos.control)
            If Device = 3 Then Dib.EsDxf = True
            Dim SepMax As Double = 0
            If c_sep_max.Checked Then SepMax = t_sep_max.Text.A_Double(False)
            Dim rec_sup As Double = CoDSuperior.Text.A_Double(False)
            Dim rec_inf As Double = t_d_1.Text.A_Double(False)
            Dim rec_lat As Double = CoDCercos.Text.A_Double(False)
            Dim Montaje As Double = 0 : If ChMontaje.Checked Then Montaje = CoMontaje.Text.A_Double(False)

            ' Cover, stirrup and assembly-bar diameters come from the combo boxes that Calc_Viga
            ' may have just stepped up.
            Dim Flexion As New EHE08.ELU.Flexion()
            With Flexion
                .AsignaPropiedades(EHE_Mat, z_Situacion, rec_sup, rec_inf, rec_lat, Montaje, C_Min_C.Checked, C_Geom.Checked, C_Mecanic.Checked, SepMax, z_TipoElemento)
            End With

            ' Weight and length totals are reset, because this method runs again on every retry.
            Peso(0) = 0 : Peso(1) = 0 : Peso(2) = 0 : Peso(3) = 0 : Peso(4) = 0
            ML = 0
            LMax = 0
            ' A view with zero scale would collapse the drawing, so a default 1:100 elevation is
            ' used instead.
            If _Vista Is Nothing OrElse _Vista.EscalaX = 0 OrElse _Vista.EscalaZ = 0 Then
                _Vista = New __Vista("Defecto", __Vista.TiposVista.AlzadoXZ, 20, 80)
                _Vista.EscalaX = 100
                _Vista.EscalaZ = 100
            End If

            Ancl_Sola()

            Dim Ind As Integer
            Dim Mult As Integer
            ' Group mode treats TBarra as an index into N_B_GR and fills Actual from Barra_GR. An
            ' index past the last group is written back as the highest valid one, and the pass
            ' returns 0 without drawing.
            If o_t_sel_1.Checked = False Then
                Ind = TBarra.Text.A_Integer(False)
                If Ind < 0 Then Return CampoRetorno
                If Ind <= N_B_GR.GetUpperBound(0) Then
                Else
                    TBarra.Text = N_B_GR.GetUpperBound(0).ToString()
                    Return CampoRetorno
                End If
                Mult = N_B_GR(Ind)
                _CantoMaximo = 0
                ReDim Actual(N_B_GR(Ind))
                For ii = 1 To Mult
                    Actual(ii) = DimeIndice(Barra_GR(Ind, ii))
                    Dim Val As Double = Barras(Actual(ii)).Canto
                    If Val > _CantoMaximo Then _CantoMaximo = Val
                Next
            Else
                ' ERRORES is True at this point, so this is single-bar mode. Ind 0 makes the loop
                ' below read the bar index straight from TBarra.
                If o_t_sel_1.Checked = ERRORES Then
                    Ind = 0
                    Mult = 1
                    ReDim Actual(1)
                    Actual(1) = TBarra.Text.A_Integer(False)
                    _CantoMaximo = Barras(Actual(1)).Canto
                End If
            End If

            Dim NumCamp(Mult) As Integer, Cx_P(Mult, Num_Max_Puntos) As Double, N_R_DK(Mult + 1, Num_Max_Puntos, 2) As Integer, Sep_C(3) As Integer
            ' The maximum depth is recomputed below from the first dimension of each section's
            ' first contour, replacing the value taken from Barras().Canto above.
            _CantoMaximo = 0
            For i = 1 To Mult
                Dim BPos As Integer = 0
                If Ind = 0 Then
                    K_MAX = TBarra.Text.A_Integer(False)
                    ' An index past the bar array becomes 0, which ends the pass at the next
                    ' check.
                    If K_MAX > Barras.GetUpperBound(0) Then K_MAX = 0
                    BPos = Barras(K_MAX).Numero
                Else
                    BPos = Barra_GR(Ind, i)
                    K_MAX = DimeIndice(BPos)
                End If
                If K_MAX = 0 Then Return CampoRetorno

                Dim NSec As Integer = Barras(K_MAX).NSeccion
                ' Circular and free (by coordinates) contours cannot be designed here. If the user
                ' picks a replacement, the bar's section, width and depth are overwritten
                ' permanently. Cancelling ends the pass with 0.
                If Secciones(NSec).TipoContorno = TiposContorno.Circular Or Secciones(NSec).TipoContorno = TiposContorno.PorCoordenadas Then
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MsgBox("Tipo de sección no permitido Barra:" & BPos & "   Seccion:" & NSec)
                    NSec = Secciones.SeleccionarElemento()
                    If NSec > 0 Then
                        Barras(K_MAX).NSeccion = NSec
                        Barras(K_MAX).Ancho = Secciones(NSec).AnchoMax(0, 0, 0)
                        Barras(K_MAX).Canto = Secciones(NSec).CantoMax(0, 0, 0)
                    Else
                        Exit Function
                    End If
                End If

                CCC = Secciones(Barras(K_MAX).NSeccion).ColContornos(1).D(1)
                If CCC > _CantoMaximo Then _CantoMaximo = CCC
                ' A zero width, zero depth or zero design strength for concrete or steel would
                ' make the section design meaningless, so the pass stops with 0.
                If Barras(K_MAX).Ancho = 0 Or CCC = 0 Or EHE_Mat.Hormigon.fcd_Nmm2(z_Situacion) = 0 Or CType(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(z_Situacion) = 0 Then
                    Exit Function
                End If

                n_red_fila222(Barras(K_MAX).Ancho, CCC)
                DimeMedicion(Secciones(Barras(K_MAX).NSeccion), Barras(K_MAX).L, ML, LMax)

                NumCamp(i) = Barras(K_MAX).NPuntos
                ReDim N_R_D(Barras(K_MAX).NPuntos, 2)
                ' Dist_LSobre_Canto is passed as the accumulated length of the preceding bars, so
                ' the abscissas stored in Cx_P run continuously along the whole group.
                K_C = Calc_Barra(Flexion, i, K_MAX, N_R_D, N_R_DK, Dist_LSobre_Canto, Cx_P, Barras(Actual(i)).Canto, Necesita_ArmCortante_Global, Sep_C)
                Select Case K_C
                    Case 1, 2
                        CampoRetorno = K_C
                        Return CampoRetorno
                End Select

                If ChDibujarSeccion.Checked Then
                    If o_secc_0.Checked Then
                        Dibujar_PLano_Seccion = True
                    Else
                        ' Only one section is drawn unless o_secc_0 is set. CInt rounds half to
                        ' even, so Mult 1 gives bar 1, Mult 3 gives CInt(1.5)+1 = 3, and Mult 4 or
                        ' 5 gives 3.
                        If i = (CInt(Mult / 2) + 1) Then
                            Dibujar_PLano_Seccion = True
                        Else
                            Dibujar_PLano_Seccion = False
                        End If
                    End If
                Else
                    Dibujar_PLano_Seccion = False
                End If

                ' Bars are aligned against the first bar's depth. A bar of 0.80 after a first bar
                ' of 0.60 gets an offset of (0.80-0.60)/2 = 0.10.
                If i = 1 Then C_Acum_Tot = CCC
                CCC = (CCC - C_Acum_Tot) / 2
                Dibuja_Viga(Dib, Device, _Vista, i, N_R_D, Dist_LSobre_Canto, CCC, Sep_C, Dibujar_PLano_Seccion, CantoPrimero, DatosDxf)
                ' L_Cercos sums the CantoPrimero value returned by each Dibuja_Viga call and later
                ' drives the stirrup weight.
                L_Cercos += CantoPrimero
                Dist_LSobre_Canto += Barras(K_MAX).L
            Next i
            _Lmaxima = Dist_LSobre_Canto

            DXF.capaActual = "Armado"
            If ChDibujarDespiece.Checked Then
                ' The longitudinal bar schedule is drawn twice, once for face 1 and once for face
                ' 2, using the bar counts of every bar in N_R_DK.
                DIB_REDONDOS_L(Dib, Device, Mult, NumCamp, Cx_P, _Vista, N_R_DK, 1, DatosDxf)
                DIB_REDONDOS_L(Dib, Device, Mult, NumCamp, Cx_P, _Vista, N_R_DK, 2, DatosDxf)
            End If

            Peso(2) = LMax
            Peso(3) = ML

            ' The stirrup weight scales with L_Cercos times the circle area of diameter/200. A
            ' diameter of 8 gives π·0.04²·78.7 ≈ 0.396 per unit of L_Cercos.
            If L_Cercos > 0 Then Peso(4) = L_Cercos * Math.PI * (CoDCercos.Text.A_Double(False) / 200) ^ 2 * 78.7

            If Necesita_ArmCortante_Global Then
                Dim Msg As String = "Necesita armadura de cortante... !"
                MsgBox(Msg)
            End If
            LInfo.Text = ""
            ' K_C holds the code of the last bar, which is 0 here because codes 1 and 2 have
            ' already returned.
            CampoRetorno = K_C
            Return CampoRetorno
        Catch ex As System.Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Designs every computed point of one bar. It fills that bar's AsInf and AsSup, N_R_D and the
    ''' group table NRED_C, the group abscissas and the stirrup spacings Sep_C(1..3). It returns 1
    ''' or 2 to ask for a larger top or bottom diameter. Otherwise it ends without a Return and so
    ''' gives 0.
    ''' </summary>
    Private Function Calc_Barra(ByRef YY As EHE08.ELU.Flexion, ByRef i As Integer, ByRef Pos_i As Integer, ByRef N_R_D(,) As Integer, ByRef NRED_C(,,) As Integer, ByRef L_Acum As Double, ByRef cx_punto(,) As Double, ByRef Canto As Double, ByRef NecesitaArmCortante As Boolean, ByRef Sep_C() As Integer) As Integer
        Dim Codigo_D As Double
        Dim A_Inf, A_Sup As Double
        Dim NRedComp, NRedTrac As Integer
        Dim Aux_C As Double
        Try
            Dim Ned_C(3) As Double
            Dim rLC(3) As Double, Sep_MX_Comp, Sep_MX_Trac As Integer
            YY.Seccion = Secciones(Barras(Pos_i).NSeccion)
            If CDAuto.Checked Then
                ' The allowed bar count is the count field times TCambDiam, less 2 when assembly
                ' bars are used; for example 4·2 - 2 = 6. Without automatic diameters, 9999 acts
                ' as no limit.
                Sep_MX_Comp = p_red_0.Text.A_Integer(False) * TCambDiam.Text.A_Integer(False)
                Sep_MX_Trac = p_red_1.Text.A_Integer(False) * TCambDiam.Text.A_Integer(False)
                If ChMontaje.Checked Then
                    Sep_MX_Comp = Sep_MX_Comp - 2
                    Sep_MX_Trac = Sep_MX_Trac - 2
                End If
            Else
                Sep_MX_Comp = 9999
                Sep_MX_Trac = Sep_MX_Comp
            End If

            For r = 1 To Barras(Pos_i).NPuntos
                ' The bar and point being computed are shown and repainted at once, because the
                ' loop holds the UI thread.
                LInfo.Text = Pos_i & " - " & r
                LInfo.Refresh()

                Dim M_max_mg As Double = Barras(Pos_i).MdpMax(r)
                Dim M_min_mg As Double = Barras(Pos_i).MdpMin(r)
                If OUds_1.Checked Then
                    M_max_mg *= gl_g
                    M_min_mg *= gl_g
                End If
                Calc_Punto(YY, Barras(Pos_i).NSeccion, Barras(Pos_i).QdpMax(r), Barras(Pos_i).QdPMin(r), M_max_mg, M_min_mg, Codigo_D, NRedTrac, NRedComp, A_Inf, A_Sup)
                Barras(Pos_i).AsInf(r) = A_Inf
                ' Top steel is stored with its sign reversed.
                Barras(Pos_i).AsSup(r) = -A_Sup

                Dim As_Trac As Double = EHE08.As_cm2(YY.DT_mm, NRedTrac)
                Dim As_Comp As Double = EHE08.As_cm2(YY.DC, NRedComp)

                N_R_D(r, 1) = NRedComp
                N_R_D(r, 2) = NRedTrac
                NRED_C(i, r, 1) = NRedComp
                NRED_C(i, r, 2) = NRedTrac

                ' A count over the limit only triggers a retry while a larger diameter remains. At
                ' the largest diameter the excess count is kept.
                If Sep_MX_Comp < NRED_C(i, r, 1) Then
                    If CoDSuperior.SelectedIndex < CoDSuperior.Items.Count - 1 Then
                        Return 1
                    End If
                End If

                If Sep_MX_Trac < NRED_C(i, r, 2) Then
                    If t_d_1.SelectedIndex < t_d_1.Items.Count - 1 Then
                        Return 2
                    End If
                End If

                cx_punto(i, r) = Barras(Pos_i).Cxp(r) + L_Acum
                ' Only points at least half a depth from either end count for shear. They fall
                ' into three zones: the first quarter, the middle half and the last quarter. With
                ' L 6, Cxp 1.2 is zone 1, 3.0 is zone 2 and 5.0 is zone 3.
                If Barras(Pos_i).Cxp(r) >= (Canto / 2) And Barras(Pos_i).Cxp(r) <= (Barras(Pos_i).L - Canto / 2) Then
                    Dim gga As Integer
                    Dim CxP_r As Double = Barras(Pos_i).Cxp(r)
                    Dim L_Barra As Double = Barras(Pos_i).L
                    If CxP_r < L_Barra / 4 Then
                        gga = 1
                    ElseIf CxP_r < L_Barra * 3 / 4 Then
                        gga = 2
                    Else
                        gga = 3
                    End If
                    Dim Q1 As Double = Math.Abs(Barras(Pos_i).QdpMax(r))
                    Dim Q2 As Double = Math.Abs(Barras(Pos_i).QdPMin(r))
                    Dim V As Double = Math.Max(Q1, Q2)
                    ' Each zone keeps its largest absolute shear, together with the larger of the
                    ' tension and compression steel areas at that same point.
                    If V > rLC(gga) Then
                        rLC(gga) = V
                        Ned_C(gga) = Math.Max(As_Trac, As_Comp)
                    End If
                End If
            Next r
            For j = 1 To 3
                Sep_C(j) = CInt(Separacion_CERCOS(Secciones(Barras(Pos_i).NSeccion), rLC(j), Ned_C(j), Aux_C))
                ' A spacing of -1 sets the caller's flag, which makes Calc_viga_DiamDado warn that
                ' shear reinforcement is needed.
                If Sep_C(j) = -1 Then NecesitaArmCortante = True
            Next j
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Splits a drawn bar at C_COM with a lap. It ends the current bar with a forward lap and
    ''' writes its label with "+lap" appended. It then starts a new bar on a shifted level with a
    ''' backward lap and resets the label state.
    ''' </summary>
    Private Sub Col_Solape_Int(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef Vista As __Vista, ByRef cota As Double, ByRef Solape As Double, ByRef Canto As Double, ByRef L_Acum As Double, ByRef C_COM As Double, ByRef X_FIN As Double, ByRef X_FIN_ANT As Double, ByRef cara As Integer, ByRef L_TOT As Double, ByRef L_VIGAS As Double, ByRef N_RED As Integer, ByRef T_INI As String, ByRef DatosDxf As String)
        Dim L_Aux As Double
        Try
            COLOCA_SOLAPE(Dib, Device, Vista.Xsc(C_COM), cota, Vista.EscalaX, False, Solape, DatosDxf)
            Dim Sol As String = "+" & Format(Solape, "0.00")
            ESCR_VALOR(Dib, Device, Vista, cota, cara, L_Acum, Canto, L_Aux, L_TOT, X_FIN_ANT, X_FIN, L_VIGAS, N_RED, T_INI, Sol, DatosDxf)
            ' The lap length goes into L_TOT twice: here for the ending bar and at the end for the
            ' starting one.
            L_TOT = L_TOT + Solape
            ' The new bar moves by 0.05 view units scaled by EscalaZ. With EscalaZ 100 it moves +5
            ' for an even face and -5 for an odd face, so laps on the two faces separate in
            ' opposite directions.
            cota = cota + 0.05 * Vista.EscalaZ * (-1) ^ cara
            L_Acum = 0
            COLOCA_SOLAPE(Dib, Device, Vista.Xsc(C_COM), cota, Vista.EscalaX, True, Solape, DatosDxf)
            T_INI = Format(Solape, "0.00") & "+"
            ' The new bar's length is measured from the lap point, with L_Acum at zero and the
            ' label starting with "lap+".
            X_FIN_ANT = C_COM
            L_TOT = L_TOT + Solape
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a hook at one bar end and returns the anchorage length read in centimetres for face
    ''' Posicion 0..3. A length that is not positive draws nothing and returns 0.
    ''' </summary>
    Private Function COLOCA_PATILLA(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef cxp As Double, ByRef CZP As Double, ByRef Esc As Double, ByRef COMIENZO As Boolean, ByRef Posicion As Integer, ByRef Canto As Double, ByRef DatosDxf As String) As Double
        Dim PATILLA As Double, Longitud_Anclaje As Double
        Select Case Posicion
            Case 0
                Longitud_Anclaje = p_anc_0.Text.A_Double(False) / 100
            Case 1
                Longitud_Anclaje = p_anc_1.Text.A_Double(False) / 100
            Case 2
                Longitud_Anclaje = p_anc_2.Text.A_Double(False) / 100
            Case 3
                Longitud_Anclaje = p_anc_3.Text.A_Double(False) / 100
        End Select
        If Longitud_Anclaje > 0 Then
            ' The horizontal run is the anchorage less half the depth plus 0.025, with 0.14 as the
            ' minimum, and the vertical leg takes the remainder. Anchorage 0.60 with depth 0.50
            ' gives 0.375 and 0.225.
            PATILLA = Math.Max((Longitud_Anclaje - Canto / 2) + 0.025, 0.14)
            Dim HVER As Double = Longitud_Anclaje - PATILLA
            PATILLA = PATILLA * Esc
            HVER = HVER * Esc
            ' A tick 0.1·Esc tall, centred on the end point, marks where the bar stops.
            Dib.LineaR(cxp, CZP - 0.05 * Esc, 0, 0.1 * Esc, Pens.DarkBlue, DatosDxf)
            If COMIENZO Then
                Dib.LineaR(cxp, CZP, -PATILLA, 0, Pens.DarkBlue, DatosDxf)
            Else
                Dib.LineaR(cxp, CZP, PATILLA, 0, Pens.DarkBlue, DatosDxf)
            End If
            ' The leg is drawn with positive HVER for Posicion 1 and negative HVER for every other
            ' face.
            If Posicion = 1 Then
                Dib.LineaR(0, HVER, Pens.DarkBlue, DatosDxf)
            Else
                Dib.LineaR(0, -HVER, Pens.DarkBlue, DatosDxf)
            End If
            COLOCA_PATILLA = Longitud_Anclaje
        End If
    End Function

    Private Sub COLOCA_SOLAPE(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef cxp As Double, ByRef CZP As Double, ByRef Esc As Double, ByRef COMIENZO As Boolean, ByRef Solape As Double, ByRef DatosDxf As String)
        ' Draws a straight lap or extension: an end tick, then a horizontal run Solape·Esc long,
        ' pointing back for a bar start and forward for a bar end.
        Dim LSOLAPE As Double = Solape * Esc

        Dib.LineaR(cxp, CZP - 0.05 * Esc, 0, 0.1 * Esc, Pens.DarkBlue, DatosDxf)
        If COMIENZO Then
            Dib.LineaR(cxp, CZP, -LSOLAPE, 0, Pens.DarkBlue, DatosDxf)
        Else
            Dib.LineaR(cxp, CZP, LSOLAPE, 0, Pens.DarkBlue, DatosDxf)
        End If
    End Sub

    ''' <summary>
    ''' Writes the reinforcement drawing as a DXF file. The HEADER section is empty, TABLES declares
    ''' five layers, and ENTITIES is filled by a full Calc_Viga run with Device 3. It returns True
    ''' only when the file is written.
    ''' </summary>
    Private Function Crear_Dxf(ByRef SD As System.Drawing.Graphics, ByVal ArchivoDXF As String) As Boolean
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim TextoDxf As String = ""
            TextoDxf = OPEN_SECTION("HEADER")
            TextoDxf = TextoDxf & CLOSE_SECTION()
            TextoDxf = TextoDxf & OPEN_SECTION("TABLES")
            TextoDxf = TextoDxf & "  0" & vbCrLf
            TextoDxf = TextoDxf & "TABLE" & vbCrLf
            TextoDxf = TextoDxf & "  2" & vbCrLf
            TextoDxf = TextoDxf & "LAYER" & vbCrLf
            ' The count after group 70 matches the five LAYER entries that follow.
            TextoDxf = TextoDxf & " 70" & vbCrLf
            TextoDxf = TextoDxf & "    5" & vbCrLf
            TextoDxf = TextoDxf & LAYER("Viga", "7", "CONTINUOUS")
            TextoDxf = TextoDxf & LAYER("Armado", "4", "CONTINUOUS")
            TextoDxf = TextoDxf & LAYER("Flector", "1", "CONTINUOUS")
            TextoDxf = TextoDxf & LAYER("Cortante", "2", "CONTINUOUS")
            TextoDxf = TextoDxf & LAYER("As", "5", "CONTINUOUS")
            TextoDxf = TextoDxf & "  0" & vbCrLf
            TextoDxf = TextoDxf & "ENDTAB" & vbCrLf
            TextoDxf = TextoDxf & CLOSE_SECTION()
            TextoDxf = TextoDxf & OPEN_SECTION("ENTITIES")
            Calc_Viga(SD, 3, TextoDxf)
            TextoDxf = TextoDxf & CLOSE_SECTION()
            TextoDxf = TextoDxf & DXF.EOF()
            ' Ø becomes %%C, the DXF text code for the diameter symbol.
            TextoDxf = TextoDxf.Replace("Ø", "%%C")
            If EVROLIN.Sistema.Archivo.GrabarTexto(ArchivoDXF, TextoDxf, False, Nothing) Then
                MsgBox("DXF Generado")
                Return True
            Else
                MsgBox("Error grabando")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Plots the minimum and maximum diagrams of bar Ib, with values divided by escm for the
    ''' vertical scale. Each curve begins with a zero-length segment at the view origin and ends
    ''' with a segment back to the axis at length larg.
    ''' </summary>
    Private Sub Dib_Ley(ByRef Dib As EVROLIN.Dibujo.__Dibujo, ByRef Device As Integer, ByRef Ib As Integer, ByRef larg As Double, ByRef Vista As __Vista, ByRef LeyMin() As Double, ByRef LeyMax() As Double, ByRef Pluma As System.Drawing.Pen, ByRef escm As Double, ByRef EnValorAbsoluto As Boolean, ByRef DatosDxf As String)
        Dim Texto As String

        Dim TipoLetra As Font = New Font("Courier New", 8, FontStyle.Regular)

        Dim Inc As Integer = t_inc.Text.A_Integer(False)
        ' Starting the counter at Inc-1 labels the first point, then every Inc-th point: with Inc
        ' 3 that is points 1, 4 and 7. The counter is not reset between the curves, so the maximum
        ' curve continues the count. Zero values are never labelled.
        Dim Ini As Integer = Inc - 1

        Dib.Linea(Vista.XsOrigen, Vista.YsOrigen, Vista.XsOrigen, Vista.YsOrigen, Nothing, DatosDxf)
        For i = 1 To Barras(Ib).NPuntos
            Dib.Linea(Vista.Xsc(Barras(Ib).Cxp(i)), Vista.YsOrigen + LeyMin(i) / escm, Pluma, DatosDxf)
            ' With value labels turned off, each point only extends the curve.
            If C_Val.Checked = False Then GoTo 26
            Ini = Ini + 1
            If Ini <> Inc Then GoTo 26
            Ini = 0
            If EnValorAbsoluto Then
                Texto = Format(Math.Abs(LeyMin(i)), "0.00")
            Else
                Texto = Format(LeyMin(i), "0.00")
            End If
            If LeyMin(i) <> 0 Then Dib.Texto(Texto, TipoLetra, Brushes.Black, Nothing, 0, DatosDxf)
26:     Next i
        Dib.Linea(Vista.XsOrigen + larg, Vista.YsOrigen, Pluma, DatosDxf)

        Dib.Linea(Vista.XsOrigen, Vista.YsOrigen, Vista.XsOrigen, Vista.YsOrigen, Nothing, DatosDxf)
        For i = 1 To Barras(Ib).NPuntos
            Dib.Linea(Vista.Xsc(Barras(Ib).Cxp(i)), Vista.YsOrigen + LeyMax(i) / escm, Pluma, DatosDxf)
            If C_Val.Checked = False Then GoTo 37
            Ini = Ini + 1
            If Ini <> Inc Then GoTo 37
            Ini = 0
            If EnValorAbsoluto Then
                Texto = Format(Math.Abs(LeyMax(i)), "0.00")
            Else
                Texto = Format(LeyMax(i), "0.00")
            End If
            If LeyMax(i) <> 0 Then Dib.Texto(Texto, TipoLetra, Brushes.Black, Nothing, 0, DatosDxf)
37:     Next i
        Dib.Linea(Vista.XsOrigen + larg, Vista.YsOrigen, Pluma, DatosDxf)
    End Sub
End Class
