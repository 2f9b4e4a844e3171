' Event handlers and drawing routines for a simple-bending concrete section form, rectangular or
' T-shaped depending on the selected tab. Edits to bar counts turn diameters and counts into steel
' areas and compute the section's ultimate moment, which is compared with the design moment in
' LMd. They then invalidate PictSeccion, whose Paint handler draws the section, bars and
' neutral-axis line and then invalidates PictDef for the strain diagram. The material and
' element-type dialogs update the shared EHE_Mat and z_TipoElemento before calling Calcular.
' Printing renders both drawings into one bitmap, and the cracked-inertia dialog sees the
' reinforcement only while it is attached to the section's contour at index 1.
Imports SL.Dibujo
Imports TallaVik

Partial Public Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both bar-count boxes, so a change to either count recomputes both areas, the
    ''' ultimate moment and the drawing from the current text of all inputs.
    ''' </summary>
    Private Sub _t_nt_1_TextChanged(sender As Object, e As EventArgs) Handles t_nt_1.TextChanged, t_nt_0.TextChanged
        Try
            Dim Diametro_T As Double
            Dim Diametro_C As Double
            Dim NumBarras_T As Integer
            Dim NumBarras_C As Integer
            Dim As_T As Double
            Dim As_c As Double
            Dim Mud As Double

            Dim ALfyd As Double
            Dim MdArma As Double
            Dim fcd As Double

            Dim LLDD As Double
            Dim Mlim As Double

            Dim AsMax_0 As Double
            Dim AsMax_1 As Double

            Diametro_T = CoDiametroT.Text.A_Double
            Diametro_C = CoDiametroC.Text.A_Double
            NumBarras_T = t_nt_0.Text.A_Integer
            NumBarras_C = t_nt_1.Text.A_Integer
            As_T = EHE08.As_cm2(Diametro_T, NumBarras_T)
            As_c = EHE08.As_cm2(Diametro_C, NumBarras_C)
            _p_asfinal_0.Text = Format(As_T, "0.00")
            _p_asfinal_1.Text = Format(As_c, "0.00")

            AsMax_0 = _p_asmax_0.Text.A_Double
            AsMax_1 = _p_AsMax_1.Text.A_Double

            ' An area is shown red when the value in the matching _p_asmax label exceeds the area
            ' supplied by the chosen bars; equal values count as enough and stay dark blue.
            If AsMax_0 > As_T Then
                _p_asfinal_0.ForeColor = Color.Red
            Else
                _p_asfinal_0.ForeColor = Color.DarkBlue
            End If

            If AsMax_1 > As_c Then
                _p_asfinal_1.ForeColor = Color.Red
            Else
                _p_asfinal_1.ForeColor = Color.DarkBlue
            End If
            ' Design yield strength in N/mm² for the current design situation; it is multiplied by
            ' areas in cm² below.
            ALfyd = DirectCast(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyd_Nmm2(z_Situacion)
            LLDD = P_dPrima.Text.A_Double()
            Dim Uc_alma As Double
            Dim Uc_ala As Double
            Uc_ala = P_Uc_ala.Text.A_Double()
            Uc_alma = P_Uc_alma.Text.A_Double
            Dim hmin As Double
            hmin = P_d.Text.A_Double

            If TabSeccion.SelectedIndex = 0 Then
                ' As·fyd/10 turns cm² times N/mm² into kN: 10 cm² at 434.78 N/mm² is 1000 mm² ×
                ' 434.78 N = 434.78 kN, and 10 × 434.78 / 10 gives the same 434.78.
                Mlim = EHE08.ELU.Flexion.MomentoUltimoSeccionR(hmin, LLDD, Uc_alma, As_T * ALfyd / 10, As_c * ALfyd / 10)
            Else
                ' The T branch also needs t_st_0, t_st_2, the flange Uc and the concrete design
                ' strength fcd, which the rectangular call does not take.
                Dim ast_0 As Double = t_st_0.Text.A_Double
                Dim ast_2 As Double = t_st_2.Text.A_Double
                Mlim = EHE08.ELU.Flexion.MomentoUltimoSeccionT(hmin, ast_0, ast_2, LLDD, Uc_ala, Uc_alma, As_T * ALfyd / 10, As_c * ALfyd / 10, EHE_Mat.Hormigon.fcd_Nmm2(z_Situacion))
            End If

            Mud = LMd.Text.A_Double()

            Dim DifMud As Double
            ' A non-negative margin means the section's capacity reaches the design moment, e.g.
            ' Mlim 120 and Mud 100 leave 20 and keep the value dark blue.
            DifMud = Mlim - Mud
            If DifMud >= 0 Then
                P_Mu.ForeColor = Color.DarkBlue
            Else
                P_Mu.ForeColor = Color.Red
            End If

            P_Mu.Text = Format(Mlim, "0.00")

            ' Invalidate only queues a repaint; PictSeccion_Paint then reads the same text boxes
            ' again to draw the bars.
            PictSeccion.Invalidate()

        Catch ex As Exception
            ' Any conversion or calculation error is shown with the full exception text instead of
            ' stopping the form.
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the minimum-reinforcement dialog and, only when it returns True, stores the element
    ''' type and refreshes the stirrup diameter, minimums and results.
    ''' </summary>
    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        Try
            ' A local copy is passed to the dialog so z_TipoElemento stays unchanged when the
            ' dialog is cancelled.
            Dim TipoElem As BelreMex.EHE08.TipoElemento = z_TipoElemento
            If JaldaFen.EHE08.ArmaduraMinima.MostrarPantallaFlexion(_Seccion, P_As1.Text.A_Double, EHE_Mat, TipoElem) Then
                z_TipoElemento = TipoElem

                Select Case TipoElem
                    Case BelreMex.EHE08.TipoElemento.ESTRUCTURA_ENTERRADA, BelreMex.EHE08.TipoElemento.PRETENSADA
                        ' Buried and prestressed elements get a default stirrup diameter of 10
                        ' when none is entered; any other type clears a non-zero stirrup diameter.
                        If CoDiametroCercos.Text = "" Then
                            CoDiametroCercos.Text = "10"
                        End If
                    Case Else
                        If Not CoDiametroCercos.Text.A_Double = 0 Then
                            CoDiametroCercos.Text = ""
                        End If
                End Select

                ' Minimums are written before Calcular runs, so the recalculation sees the element
                ' type just chosen.
                ColocaMinimos()
                Calcular()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the element type's name on its button and, unless manual minimums are checked, fills
    ''' the geometric tension and compression minimums from the element type and the steel's
    ''' characteristic strength fyk.
    ''' </summary>
    Private Function ColocaMinimos() As Boolean
        Try
            BTipo.Text = BelreMex.EHE08.Elementos.DimeNombre(z_TipoElemento)

            ' With manual minimums checked the boxes are left alone, so values typed by the user
            ' survive a change of element type.
            If Not ChMinimosManuales.Checked Then
                TMinGeoTraccion.Text = JaldaFen.EHE08.ArmaduraMinima.CuantiaMinimaGeometricaTraccion(z_TipoElemento, DirectCast(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2).ToString
                TMinGeoCompresion.Text = JaldaFen.EHE08.ArmaduraMinima.CuantiaMinimaGeometricaCompresion(z_TipoElemento, DirectCast(EHE_Mat.AceroPasivo, BelreMex.EHE08.Acero).fyk_Nmm2).ToString
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub _t_st_0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_st_0.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub _t_st_0_KeyDown(sender As Object, e As KeyEventArgs) Handles t_st_0.KeyDown
        ' Enter is turned into a Tab keystroke so the user moves to the next field as with Tab.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub


    ''' <summary>
    ''' Both material buttons share this handler: after the edit dialog, PonMaterial refreshes the
    ''' buttons and the fcd/fyd labels for the current situation, then everything is recalculated.
    ''' </summary>
    Private Sub BHormigon_Click(sender As Object, e As EventArgs) Handles BHormigon.Click, BAcero.Click
        EHE_Mat.MostrarPantallaEditar()
        PonMaterial(EHE_Mat, BHormigon, BAcero, LFcd, LFyd, z_Situacion)
        Calcular()
    End Sub

    Private Sub t_md_Leave(sender As Object, e As EventArgs) Handles t_md.Leave
        PonMomento()
    End Sub

    ''' <summary>
    ''' Copies the typed moment into LMd in the working unit picked by CoUds; LMd is what the
    ''' calculation and the cracking check read as the design moment.
    ''' </summary>
    Private Function PonMomento() As Boolean
        Try

            Select Case CoUds.SelectedIndex
                ' Index 0 needs no conversion, so the converted value and its unit label are
                ' hidden; index 1 multiplies by gl_g and index 2 divides by 1000, e.g. 25000
                ' becomes 25. Any other index leaves LMd as it was.
                Case 0
                    LMd.Text = t_md.Text.A_Double.ToString
                    LMd.Visible = False
                    LUds.Visible = False
                Case 1
                    LMd.Text = t_md.Text.A_Double * gl_g
                    LMd.Visible = True
                    LUds.Visible = True
                Case 2
                    LMd.Text = t_md.Text.A_Double / 1000
                    LMd.Visible = True
                    LUds.Visible = True
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' A unit change has to convert the moment again before recalculating, otherwise Calcular would
    ''' use a value in the old unit.
    ''' </summary>
    Private Sub CoUds_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoUds.SelectedIndexChanged
        PonMomento()
        Calcular()
    End Sub

    Private Sub TabSeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabSeccion.SelectedIndexChanged

        ' The flange Uc fields exist only for the T section. The cracking button is hidden there
        ' because its handler reads only the rectangular width and depth boxes.
        Select Case TabSeccion.SelectedIndex
            Case 0    'Rectangular
                LUcAla.Visible = False
                P_Uc_ala.Visible = False
                LUcAlaUd.Visible = False
                LUcAlma.Text = "Uc"
                Me.Text = "Dimensionamiento a flexión simple - Sección rectangular"
                TSB_Fisuracion.Visible = True
            Case 1    'T
                LUcAla.Visible = True
                P_Uc_ala.Visible = True
                LUcAlaUd.Visible = True
                LUcAlma.Text = "Uc alma"
                Me.Text = "Dimensionamiento a flexión simple - Sección en T"
                TSB_Fisuracion.Visible = False
        End Select
    End Sub

    Private Sub C_Geom_CheckedChanged(sender As Object, e As EventArgs) Handles C_Geom.CheckedChanged
        GrMinimosGeometricos.Visible = C_Geom.Checked
    End Sub

    Private Sub C_Meca_CheckedChanged(sender As Object, e As EventArgs) Handles C_Meca.CheckedChanged
        GrMinimosMecanicos.Visible = C_Meca.Checked
    End Sub

    Private Sub TAncho_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TAncho.KeyPress, TCanto.KeyPress
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub


    Private Sub t_md_Enter(sender As Object, e As EventArgs) Handles t_md.Enter
        t_md.SelectAll()
    End Sub


    Private Sub TAncho_KeyDown(sender As Object, e As KeyEventArgs) Handles TAncho.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Centres the section, draws its outline, bars and stirrups, and a line at the neutral-axis
    ''' depth. AreaDibujo defaults to an empty rectangle, which means fit to the Graphics itself;
    ''' printing passes an explicit 250×150 area.
    ''' </summary>
    Private Function Dibujar(ByRef SD As System.Drawing.Graphics, Optional ByVal AreaDibujo As System.Drawing.RectangleF = Nothing) As Boolean
        Try
            If AreaDibujo.Width = 0 And AreaDibujo.Height = 0 Then
                _Seccion.Centrar(SD, _Vista)
            Else
                _Seccion.Centrar(AreaDibujo, _Vista)
            End If

            _Seccion.DibujarSeccion(SD, 1, _Vista, z_TipoElemento, True, 0)

            Dim NumBarrasT As Integer
            Dim NumBarrasC As Integer
            Dim Diametro_T As Double
            Dim Diametro_C As Double
            Dim Diametro_Cercos As Double
            NumBarrasT = t_nt_0.Text.A_Integer
            NumBarrasC = t_nt_1.Text.A_Integer
            Diametro_T = CoDiametroT.Text.A_Double
            Diametro_C = CoDiametroC.Text.A_Double
            Diametro_Cercos = CoDiametroCercos.Text.A_Double


            Dim Dib As New EVROLIN.Dibujo.__Dibujo(SD)
            Dim Ancho As Double
            Dim Canto As Double
            Select Case TabSeccion.SelectedIndex
                Case 0    'Rectangular
                    Ancho = TAncho.Text.A_Double()
                    Canto = TCanto.Text.A_Double

                    ModFunciones.Dib_Redondos_Fl(Dib, _
                                                 z_TipoElemento, _
                                                 EHE_Mat, _
                                                 1, _
                                                 _Vista,
                                                 Ancho, Canto, _
                                                 NumBarrasT, _
                                                 NumBarrasC, _
                                                  Diametro_T, _
                                                  Diametro_C, _
                                                Diametro_Cercos)

                ' The T section is drawn in two passes: tension bars only, across the larger of
                ' t_st_3 and t_st_4, then compression bars only across the width below. With
                ' t_st_0 = 100, t_st_3 = 30 and t_st_2 = 10, that width is Min(100, 30 + 80) =
                ' 100.
                Case 1    'T
                    Ancho = Math.Max(t_st_3.Text.A_Double, t_st_4.Text.A_Double)
                    Canto = t_st_1.Text.A_Double
                    ModFunciones.Dib_Redondos_Fl(Dib, _
                                                 z_TipoElemento, _
                                                 EHE_Mat, _
                                                 1, _
                                                 _Vista,
                                                 Ancho, Canto, _
                                                 NumBarrasT, _
                                                 0, _
                                                  Diametro_T, _
                                                  Diametro_C, _
                                                    Diametro_Cercos)

                    'Dibujar alma
                    Ancho = Math.Min(t_st_0.Text.A_Double, t_st_3.Text.A_Double + 8 * t_st_2.Text.A_Double)
                    ModFunciones.Dib_Redondos_Fl(Dib, _
                                                 z_TipoElemento, _
                                                 EHE_Mat, _
                                                 1, _
                                                 _Vista,
                                                 Ancho, Canto, _
                                                 0, _
                                                 NumBarrasC, _
                                                  Diametro_T, _
                                                  Diametro_C, _
                                                    Diametro_Cercos)

            End Select

            Dim Xfn As Double
            Dim y As Double
            Xfn = P_Xfn.Text.A_Double

            y = _Vista.YsOrigen - (Canto - Canto - Xfn) * _Vista.EscalaZ
            ' The neutral-axis line spans the whole picture width, not just the section.
            DibujaLinea(SD, Pens.RosyBrown, 0.0#, y, CDbl(PictSeccion.Width), y)

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Repainting the section also invalidates the strain diagram, so both pictures always show the
    ''' same result labels; drawing errors are swallowed so painting never raises.
    ''' </summary>
    Private Sub PictSeccion_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictSeccion.Paint
        Try
            Dibujar(e.Graphics)
            PictDef.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictDef_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictDef.Paint
        DibujarDeformada(e.Graphics, New PointF(0, 0))
    End Sub

    ''' <summary>
    ''' Collects total depth (from the active tab), effective depth d, neutral-axis depth Xfn and
    ''' the strain domain from the result labels and passes them to Dib_Def. Ancho_px 0 means use
    ''' PictDef's width; printing passes 200 px with an origin of (250, 0).
    ''' </summary>
    Private Function DibujarDeformada(ByRef SD As System.Drawing.Graphics, ByVal OrigenScreen As PointF, Optional Ancho_px As Integer = 0) As Boolean
        Try
            Dim Canto As Double
            Select Case TabSeccion.SelectedIndex
                Case 0    'Rectangular
                    Canto = TCanto.Text.A_Double
                Case 1    'T
                    Canto = t_st_1.Text.A_Double
            End Select
            Dim d As Double
            Dim Xfn As Double
            Dim Dominio As Integer
            d = P_d.Text.A_Double()
            Xfn = P_Xfn.Text.A_Double()
            Dominio = P_Domi.Text.A_Integer()

            If Ancho_px = 0 Then Ancho_px = PictDef.Width
            Dib_Def(SD, Ancho_px, OrigenScreen, _Vista,
                    Canto, d, Xfn, Dominio)


        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Draws the strain diagram beside the section. The vertical axis sits at the middle of the
    ''' given width, shifted by OrigenScreen, and depths map to pixels through the view's origin and
    ''' EscalaZ. Each strain branch may extend up to 45% of the width; domain values other than 1 to
    ''' 4 draw only the axis.
    ''' </summary>
    Sub Dib_Def(ByVal SD As System.Drawing.Graphics, _
                ByVal AnchoDibujo_px As Double, _
                ByVal OrigenScreen As PointF, _
                ByVal Vista As EVROLIN.Dibujo.__Vista, _
                ByRef H As Double, ByRef D As Double, ByRef XFN As Double, ByRef Dominio As Integer)
        Try
            'Dibuja diagrama de deformacion un una seccion dada

            Dim Xs As Single = Vista.XsOrigen
            Dim ys As Single = Vista.YsOrigen
            Dim Esx As Single = Vista.EscalaX
            Dim Esy As Single = Vista.EscalaZ

            Dim Dib As New EVROLIN.Dibujo.__Dibujo(SD)

            Dim ancho As Double
            Dim x1 As Double
            Dim x2 As Double

            ancho = AnchoDibujo_px * 0.45


            Xs = OrigenScreen.X + (AnchoDibujo_px / 2)
            ys = ys + OrigenScreen.Y

            ' A 5 px tick at the top of the section, then the vertical axis down the full depth H.
            Dib.Linea(CSng(Xs), CSng(ys), _
                      CSng(Xs - 5), CSng(ys), Nothing)
            Dib.Linea(CSng(Xs), CSng(ys), _
                      CSng(Xs), CSng(ys + H * Esy), Nothing)
            Dib.LineaR(-5, 0)

            H = 0

            Select Case Dominio
                ' In domains 1 and 2 the steel strain is fixed at 10‰ and drawn the full branch
                ' width to the left at depth D. The concrete strain at the top follows from
                ' similar triangles: ancho·XFN/(D−XFN).
                Case 1, 2
                    Dib.Linea(CSng(Xs), CSng(ys + XFN * Esy), CSng(Xs - ancho), CSng(ys + D * Esy), Pens.Blue, "")
                    Dib.Texto("10‰")
                    Dib.Linea(CSng(Xs), CSng(ys + D * Esy), CSng(Xs - ancho), CSng(ys + D * Esy), Nothing)

                    Dim Ec As Double
                    Dim EcPos_10MDiam As Double
                    Dim EsNeg_10MDiam As Double
                    Dim EcPos As Double
                    Dim EsNeg As Double
                    Dim Diametro As Double

                    ' Dividing by ancho/10 makes ancho stand for 10‰: with ancho 90, D 50 and XFN
                    ' 10, x1 = 90·10/40 = 22.5 px, labelled 22.5/9 = 2.50‰. When D equals XFN, x1
                    ' stays 0.
                    Diametro = ancho / 10
                    If D - XFN <> 0 Then
                        x1 = ancho * XFN / (D - XFN)
                    End If

                    Dib.Linea(CSng(Xs), CSng(ys + XFN * Esy), CSng(Xs + x1), CSng(ys), Nothing)
                    Dib.Texto(Format(x1 / Diametro, "0.00") + "‰")

                    Dib.Linea(CSng(Xs), CSng(ys), CSng(Xs + x1), CSng(ys), Nothing)

                ' In domains 3 and 4 the concrete strain is fixed at ecu, converted to ‰, and the
                ' steel strain is ecu·(D−XFN)/XFN. Both are scaled so the larger one spans ancho.
                Case 3, 4
                    Dim Ecu As Double
                    Dim Dif_s1 As Double    'DiferenciaY de deformacion del hormigon
                    Dim Dif_s2 As Double
                    Dim DifMax As Double
                    Dim VAlordifMayor As Double
                    Ecu = EHE_Mat.Hormigon.ecu * 1000

                    If XFN <> 0 Then
                        Dif_s1 = Ecu * (D - XFN) / XFN
                    End If

                    ' Example: ecu 3.5‰, D 50 and XFN 20 give a steel strain of 3.5·30/20 = 5.25‰.
                    ' With ancho 90 that is 90/5.25 ≈ 17.14 px per ‰, so steel is drawn 90 px wide
                    ' and concrete 60 px. If XFN is 0 the steel strain stays 0 and ecu sets the
                    ' scale.
                    DifMax = Math.Max(Dif_s1, Ecu)
                    If Not DifMax = 0 Then
                        Dif_s2 = ancho / DifMax
                    End If

                    Dif_s1 = Dif_s1 * Dif_s2
                    x1 = Ecu * Dif_s2

                    Dib.Linea(CSng(Xs), CSng(ys + XFN * Esy), CSng(Xs - Dif_s1), CSng(ys + D * Esy), Nothing)
                    Dib.Texto(Format(Dif_s1 / Dif_s2, "0.00") + "‰")

                    Dib.Linea(CSng(Xs), CSng(ys + D * Esy), CSng(Xs - Dif_s1), CSng(ys + D * Esy), Nothing)

                    Dib.Linea(CSng(Xs), CSng(ys + XFN * Esy), CSng(Xs + x1), CSng(ys), Nothing)

                    ' The ecu label is placed at a third of the concrete branch, 15 px above the
                    ' top edge.
                    Dib.Texto(Format(Ecu, "0.0###") + "‰", CSng(Xs + x1 / 3), CSng(ys - 15))

                    Dib.Linea(CSng(Xs), CSng(ys), CSng(Xs + x1), CSng(ys), Nothing)
            End Select
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        Calcular()
    End Sub

    ''' <summary>
    ''' Builds the printed report: a framed page with title, description and date, the data written
    ''' by impr_f_s_t, then a 450×150 bitmap with the section in the left 250 px and the strain
    ''' diagram in the right 200 px.
    ''' </summary>
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Try

            Dim email As String = ""
            Dim nombre As String = ""
            Dim telefono As String = ""
            If EsDemo(email, nombre, telefono) Then
            End If

            Dim Prn As New StrPrint.StrPrint
            Prn.IniciarSelraTra()
            Dim Titulo As String
            Titulo = "Flexión simple - "
            If (TabSeccion.SelectedIndex = 0) Then
                Titulo += "Sección rectangular"
            Else
                Titulo += "Sección en T"
            End If
            Prn.SelraTra.ColocarMarco = True
            Prn.SelraTra.TituloNombre = Titulo
            Prn.SelraTra.TituloDescripcion = TTitulo.Text
            Prn.SelraTra.TituloFecha = Format(Now, "dd/MM/yyyy")
            Prn.SelraTra.PiePaginaIzquierda = "STR-Hormigón"
            Prn.SelraTra.PiePaginaDerecha = "www.producer.example"
            Prn.DibujaTexto("N", "")
            impr_f_s_t(Prn)

            Dim BM As New Bitmap(450, 150)
            Dim SD As System.Drawing.Graphics
            SD = Graphics.FromImage(BM)
            ' The Graphics is disposed in Finally before the bitmap is handed to the printout, so
            ' the drawing is complete even if one of the draw calls throws.
            Try
                Dibujar(SD, New System.Drawing.RectangleF(0, 0, 250, 150))
                DibujarDeformada(SD, New PointF(250, 0), 200)
            Finally
                SD.Dispose()
            End Try

            Prn.DibujaImagen("N", BM)


            IniciaImpresionDoc(Prn)


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the cracking check with data taken from this form. The service moment is the design
    ''' moment divided by the factor the user enters, e.g. 150 / 1.5 = 100; a factor that converts
    ''' to 0 stops with a message.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TSB_Fisuracion.Click
        Try
            Dim Diametro As Double
            Dim s As Double
            Dim Dato As String

            Diametro = CoDiametroT.Text.A_Double()

            Dato = InputBox("Coeficiente de mayoración:", "", 1.5)
            Dim Cm As Double = Dato.A_Double()
            If Cm = 0 Then
                MsgBox("Cancelado")
                Return
            End If
            Dim Fis As New FFisuracion
            Fis.TTitulo.Text = Me.TTitulo.Text
            Fis.t_ancho.Text = Me.TAncho.Text
            Fis.t_canto.Text = Me.TCanto.Text
            Fis.T_Mk.Text = Format(CDbl(LMd.Text) / Cm, "0.00")
            Fis.t_As.Text = _p_asfinal_0.Text

            Fis.o_esf_0.Checked = True

            Select Case z_TipoElemento
                Case BelreMex.EHE08.TipoElemento.ESTRUCTURA_ENTERRADA, _
                     BelreMex.EHE08.TipoElemento.PRETENSADA, _
                     BelreMex.EHE08.TipoElemento.ESTRUCTURA_IN_SITU
                    ' For these element types the clear spacing is the width in cm, minus two
                    ' covers (DimeRL_cm plus the stirrup diameter in cm), minus one bar diameter,
                    ' divided by the gaps between bars. For example, 0.30 m with cover 3, stirrup
                    ' 8 mm, bar 16 mm and 4 bars gives (30 − 7.6 − 1.6)/3 ≈ 6.93.
                    s = (TAncho.Text.A_Double * 100.0# - 2 * (EHE_Mat.Hormigon.DimeRL_cm(Diametro) + CoDiametroCercos.Text.A_Double / 10) - Diametro / 10) / (t_nt_0.Text.A_Double - 1)
                    Fis.t_s.Text = Format(s, "0.00")
                Case Else
                    ' Other types use the plain width per bar, e.g. 30 cm / 4 = 7.50.
                    s = TAncho.Text.A_Double * 100.0# / t_nt_0.Text.A_Double
                    Fis.t_s.Text = Format(s, "0.00")

            End Select

            Fis.CoDiametroT.Text = CoDiametroT.Text

            Fis.ShowDialog()
            Fis.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes AsignarArmadoSeccion: empties the bar list of contour 1 and hides reinforcement on
    ''' both the section and the contour.
    ''' </summary>
    Private Function QuitarArmadoSeccion() As Boolean
        Try

            _Seccion.MostrarArmado = False
            _Seccion.ColContornos.Item(1).ColArmaduras.Clear()
            _Seccion.ColContornos.Item(1).MostrarArmado = False

            Return True
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Puts the current design reinforcement on contour 1 as two groups in the contour's coordinate
    ''' system: compression area _p_asfinal_1 at depth P_dPrima and tension area _p_asfinal_0 at
    ''' depth P_d.
    ''' </summary>
    Private Function AsignarArmadoSeccion() As Boolean
        Try

            Dim ArmaduraC As New JaldaFen.CArmado(0, _
                                                 P_dPrima.Text.A_Double, _
                                                 _p_asfinal_1.Text.A_Double, _
                                                 _Seccion.ColContornos.Item(1).sistema)

            Dim ArmaduraT As New JaldaFen.CArmado(0, _
                                                   P_d.Text.A_Double, _
                                                   _p_asfinal_0.Text.A_Double, _
                                                   _Seccion.ColContornos.Item(1).sistema)
            ' The list is cleared first so repeated calls replace the two groups rather than add
            ' more.
            _Seccion.ColContornos.Item(1).ColArmaduras.Clear()
            _Seccion.ColContornos.Item(1).HayArmadoPorCoordenadas = True


            _Seccion.ColContornos.Item(1).ColArmaduras.Add(ArmaduraC)
            _Seccion.ColContornos.Item(1).ColArmaduras.Add(ArmaduraT)


            _Seccion.MostrarArmado = True
            _Seccion.ColContornos.Item(1).MostrarArmado = True

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' The cracked-inertia dialog works on the section object itself, so the bars are attached just
    ''' before it opens and removed after it closes. Both depth labels must be filled because they
    ''' position the bars.
    ''' </summary>
    Private Sub InerciaFisurada_Click(sender As Object, e As EventArgs) Handles TSB_InerciaFisurada.Click
        Try
            If P_d.Text = "" Or P_dPrima.Text = "" Then
                MsgBox("Los datos de canto útil están vacios.")
                Return
            End If

            AsignarArmadoSeccion()
            Dim Fis As New JaldaFen.FInerciaFisurada
            Fis.z_Seccion = _Seccion
            Fis.EHE_Mat = EHE_Mat
            Fis.z_TipoElemento = z_TipoElemento

            Fis.ShowDialog()


            QuitarArmadoSeccion()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


End Class
