' Computes and draws an axial-force/moment (N, My, Mz) diagram for the form's section, and checks
' the actions in the StrGr grid against it. CalcularDiagrama builds DiagramaIni through the ELU
' routines. For every type but moment-curvature, CorregirDiagrama then derives Diagrama from it
' and ColocaCoeficientesSeguridad writes a coefficient per grid row. CALC_GEN computes a single
' point, shows it in labels and repaints the panels. The drawing code reads those labels back,
' with CentrarDiagrama fitting _Vista to the _MaxMin bounds and DibujarCurvaDiagrama, Dibujar_NyM
' and DibujarPunto painting through it. Diagrama, _MaxMin and _TipoDiagrama are shared, so
' CalcularDiagrama must run before centring, drawing or InterpolaOrdenada.
Imports BelreMex
Imports EVROLIN
Imports MITEVEX
Imports TallaVik

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that a section with at least one contour exists, writing the reason to FLog only when
    ''' a log is passed. It then reads the axial value and angle from the text boxes and calls
    ''' CalcularPunto, whose results fill the result labels and the contour list. Any exception is
    ''' shown in a message box.
    ''' </summary>
    Private Sub CALC_GEN(Optional ByVal FLog As MITEVEX.FListaMensajes = Nothing)
        Try
            If z_Seccion Is Nothing Then
                If Not FLog Is Nothing Then
                    FLog.NuevaLinea("No hay seccion", False)
                End If
                Exit Sub
            End If
            If z_Seccion.ColContornos.Count = 0 Then
                If Not FLog Is Nothing Then
                    FLog.NuevaLinea("No hay contornos", False)
                End If
                Exit Sub
            End If
            Dim ACC As New ELU.AccionesNormales
            CambiaFN()
            Dim fN As Double = t_x.Text.A_Double(False)
            Dim t As Double = TTeta.Text.A_Double(False)
            ' The angle box is in degrees, for example 30 gives 30 * π / 180 ≈ 0.5236 rad, while
            ' DimeSeccionCalculo below still receives the degree value t.
            Dim T_rad As Double = t * Math.PI / 180.0#
            LProfG.Text = ""
            LDefG.Text = ""
            LDefFibraSup.Text = ""
            LDefFibraInf.Text = ""
            Dim Def() As Double = Nothing
            Dim SelSub As Integer = CoSubseccion.SelectedIndex
            ' SelectedIndex is -1 when nothing is chosen, and that maps to 0, which selects the
            ' whole section's contours further down.
            If SelSub < 0 Then SelSub = 0
            Dim UsarResistenciasCaracteristicas As Boolean = ChResistenciasCaracteristicas.Checked
            Dim DefLimitTraccion As Double = 0.0#
            ' The limit is applied only when the check box is both enabled and checked, otherwise
            ' it stays 0.
            If ChLimitarDefTraccionHormigon.Enabled And ChLimitarDefTraccionHormigon.Checked Then
                ' The box holds a per mille value, so 0.35 becomes 0.00035.
                DefLimitTraccion = TDefTraccionHormigon.Text.A_Double(False) / 1000.0#
            End If
            _SeccionCalculo = ELU.DimeSeccionCalculo(z_Seccion, t)
            Dim DOM As Integer
            Dim ProfG As Double
            Dim EpsG As Double
            Dim EpsMaxAcero As Double

            ' DOM, EpsMaxAcero, Def and the fields of ACC read after this call are the results it
            ' leaves, and _PlanoActual keeps ACC's plane for later use.
            CalcularPunto(_SeccionCalculo, SelSub, fN, T_rad, ACC, DOM, ProfG, EpsG, EpsMaxAcero, Def, UsarResistenciasCaracteristicas, DefLimitTraccion, FLog)
            _PlanoActual = ACC.Pld_m

            ' The strain is shown in per mille, for example 0.0035 * 1000 displays as "3.50‰".
            LDefMaxAcero.Text = Format(EpsMaxAcero * 1000.0#, "0.00") & "‰"

            ' LAciPhi is filled only under ACI, and Dibujar_NyMactual reads it back when it draws
            ' the phi-reduced point.
            Select Case z_NormaHormigon
                Case CMaterial.Normativas.ACI
                    LAciPhi.Text = ACI08.Hormigon.PhiMinoracion(EpsMaxAcero).ToString("0.00")
            End Select
            LDominio.Text = DOM.ToString

            Dim Des_Dom As String = ("Dominio " & DOM.ToString)

            ' Domains 2 to 4 share one description, and a domain outside 1–5 leaves only "Dominio
            ' n".
            Select Case DOM
                Case 1
                    Des_Dom = (Des_Dom & vbNewLine & "Tracción simple o compuesta")
                Case 2 To 4
                    Des_Dom = (Des_Dom & vbNewLine & "Flexión simple o compuesta")
                Case 5
                    Des_Dom = (Des_Dom & vbNewLine & "Compresión simple o compuesta")
            End Select
            P_DOM_1.Text = Des_Dom

            P_Muy.Text = Format(ACC.M_y, "0.00")
            ' N goes through PonSigno for display, and Dibujar_NyMactual applies PonSigno again
            ' when it parses P_Nu back.
            P_Nu.Text = Format(PonSigno(ACC.N), "0.00")
            P_Muz.Text = Format(ACC.M_z, "0.00")
            LvContorno.Items.Clear()
            Dim Cos As ColContornos
            ' Index 0 stands for the whole section, and any other index picks that subsection's
            ' contours.
            If SelSub <= 0 Then
                Cos = _SeccionCalculo.ColContornos
            Else
                Cos = _SeccionCalculo.ColSubsecciones(SelSub).ColContornos
            End If
            ' Def and Cos are walked from index 1, so Def(J) is shown beside contour J. Cos needs
            ' at least as many contours as Def's upper bound.
            For J As Integer = 1 To Def.GetUpperBound(0)
                Dim ItemContorno As New System.Windows.Forms.ListViewItem(J.ToString & "-" & Cos(J).Nombre)
                ItemContorno.SubItems.Add(Format(PonSigno(Def(J)), "0.00"))
                LvContorno.Items.Add(ItemContorno)
            Next
            P_I.Invalidate()
            PictSeccion.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CentrarDiagrama()
        Try
            CentrarDiagrama(P_I.ClientRectangle, _Vista)
            P_I.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when there is no diagram or no view. Otherwise it builds a world rectangle
    ''' from _MaxMin and lets Vista.Centrar fit it into Rect with a margin of 20. In the 2D types X
    ''' is N and Z is the negated moment, so the bounds swap. For example My from -50 to 120 gives Z
    ''' from -120 to 50.
    ''' </summary>
    Private Function CentrarDiagrama(ByVal Rect As System.Drawing.Rectangle, ByRef Vista As Dibujo.__Vista) As Boolean
        Try
            If Diagrama Is Nothing Then Return False
            If Vista Is Nothing Then Exit Try

            Dim XMin As Single = 0.0!
            Dim XMax As Single = 0.0!
            Dim ZMin As Single = 0.0!
            Dim ZMax As Single = 0.0!
            Dim CentrarX As Boolean = True

            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.MomentoCurvatura
                    XMin = _MaxMin.N_Min
                    XMax = _MaxMin.N_Max
                    ZMax = -_MaxMin.My_Min
                    ZMin = -_MaxMin.My_Max
                Case ELU.TipoDiagrama.NoEsviadoMuz
                    XMin = _MaxMin.N_Min
                    XMax = _MaxMin.N_Max
                    ZMax = -_MaxMin.Mz_Min
                    ZMin = -_MaxMin.Mz_Max
                ' The 3D kinds are projected to 2D first. Two opposite corners of the My/Mz/-N
                ' box, the origin and the corner (My_Max, 0, -N_Min) are transformed, and their 2D
                ' bounding box is used.
                Case ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.EsviadoPlano, ELU.TipoDiagrama.CorteHorizontal
                    'Dos puntos esquinas de la malla
                    Dim X As Single = 0.0!
                    Dim Z As Single = 0.0!
                    Vista.Tr_W3D_W2D(_MaxMin.My_Min, _MaxMin.Mz_Min, -_MaxMin.N_Max, X, Z)
                    Dim Xmi As Single = X
                    Dim Zmi As Single = Z
                    Vista.Tr_W3D_W2D(_MaxMin.My_Max, _MaxMin.Mz_Max, -_MaxMin.N_Min, X, Z)
                    Dim Xma As Single = X
                    Dim Zma As Single = Z
                    Vista.Tr_W3D_W2D(0.0#, 0.0#, 0.0#, X, Z)
                    Dim X0 As Single = X
                    Dim Z0 As Single = Z
                    Vista.Tr_W3D_W2D(_MaxMin.My_Max, 0.0#, -_MaxMin.N_Min, X, Z)
                    Dim Xo As Single = X
                    Dim Zo As Single = Z
                    XMin = Math.Min(Xmi, Math.Min(Xma, Math.Min(X0, Xo)))
                    XMax = Math.Max(Xmi, Math.Max(Xma, Math.Max(X0, Xo)))
                    ZMin = Math.Min(Zmi, Math.Min(Zma, Math.Min(Z0, Zo)))
                    ZMax = Math.Max(Zmi, Math.Max(Zma, Math.Max(Z0, Zo)))
            End Select

            ' Raising the maxima to at least 10 keeps the rectangle from collapsing. An all-zero
            ' range gives a 0..10 box instead of width 0.
            ZMax = Math.Max(ZMax, 10.0!)
            XMax = Math.Max(XMax, 10.0!)

            Dim Rect_W3D As New RectangleF(XMin, ZMin, XMax - XMin, ZMax - ZMin)

            ' After fitting, the 3D kinds halve the horizontal scale and put the horizontal screen
            ' origin at the middle of P_I.
            If Vista.Centrar(Rect, Rect_W3D, CentrarX, 20.0, False, False) Then
                Select Case _TipoDiagrama
                    Case ELU.TipoDiagrama.EsviadoPlano, ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.CorteHorizontal
                        Vista.EscalaX = Vista.EscalaX / 2.0#
                        Vista.XsOrigen = P_I.Width / 2.0#
                End Select

                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Draws the current point from the values CALC_GEN last wrote into P_Nu, P_Muy and P_Muz, so
    ''' it keeps their two-decimal rounding. When AplicarReduccionPhi is set, all three are
    ''' multiplied by the phi in LAciPhi. For example N = 1000 with phi 0.65 plots at 650.
    ''' </summary>
    Private Function Dibujar_NyMactual(ByVal SD As System.Drawing.Graphics, _
                                         ByVal EsImpresora As Boolean, _
                                         ByVal Pluma As System.Drawing.Pen, _
                                         ByVal Vista As Dibujo.__Vista, _
                                         ByVal AplicarReduccionPhi As Boolean, _
                                         Optional ByVal Diametro_mm As Single = 1.2!, _
                                         Optional ByVal OmitirCruz As Boolean = False, _
                                         Optional ByVal OmitirRelleno As Boolean = False) As Boolean
        Try

            Dim N As Double = PonSigno(P_Nu.Text.A_Double(False))
            Dim Muz As Double = P_Muz.Text.A_Double(False)
            Dim Muy As Double = P_Muy.Text.A_Double(False)

            If AplicarReduccionPhi Then
                Dim AciPhi As Double = LAciPhi.Text.A_Double(False)
                N = N * AciPhi
                Muy = Muy * AciPhi
                Muz = Muz * AciPhi
            End If

            Dim XP As Single = 0.0!
            Dim YP As Single = 0.0!

            ' A zero width gives a one-pixel pen in GDI+ for the grey guide lines.
            Dim Lapiz_Gris As New System.Drawing.Pen(System.Drawing.Color.Gray, 0.0#)

            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.NoEsviadoMuy
                    Vista.Tr_W3D_SCREEN(N, 0.0#, -Muy, XP, YP)
                Case ELU.TipoDiagrama.NoEsviadoMuz
                    Vista.Tr_W3D_SCREEN(N, 0.0#, -Muz, XP, YP)
                Case ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.EsviadoPlano, ELU.TipoDiagrama.CorteHorizontal

                    ' In 3D the point sits at (My, Mz, -N). Grey lines drop from it to its foot at
                    ' N = 0, and from that foot to the My and Mz axes, showing where it projects.
                    Vista.Tr_W3D_SCREEN(Muy, Muz, -N, XP, YP)
                    Dim Xo As Single = 0.0!
                    Dim Yo As Single = 0.0!
                    Vista.Tr_W3D_SCREEN(Muy, Muz, 0.0#, Xo, Yo)
                    Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, XP, YP)
                    Dim Xy As Single = 0.0!
                    Dim Yy As Single = 0.0!
                    Vista.Tr_W3D_SCREEN(Muy, 0.0#, 0.0#, Xy, Yy)
                    Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, Xy, Yy)
                    Dim Xz As Single = 0.0!
                    Dim Yz As Single = 0.0!
                    Vista.Tr_W3D_SCREEN(0.0#, Muz, 0.0#, Xz, Yz)
                    Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, Xz, Yz)
            End Select
            Lapiz_Gris.Dispose()
            Me.DibujarPunto(SD, _
                            EsImpresora, _
                            XP, YP, _
                            Pluma, Diametro_mm, OmitirCruz, OmitirRelleno)

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Draws the current point according to the concrete code, then every action row. Under ACI the
    ''' unreduced point (with Pluma) and the phi-reduced point (in blue) each depend on their menu
    ''' item, so both, one or neither appear. Other codes draw the unreduced point only.
    ''' </summary>
    Private Sub Dibujar_NyM(ByVal SD As System.Drawing.Graphics, _
                                 ByVal EsImpresora As Boolean, _
                            ByVal Pluma As System.Drawing.Pen, _
                            ByVal Vista As Dibujo.__Vista, _
                           Optional ByVal Diametro_mm As Single = 1.2!, _
                           Optional ByVal OmitirCruz As Boolean = False, _
                           Optional ByVal OmitirRelleno As Boolean = False, _
                           Optional ByVal VerPuntoActual As Boolean = False)
        Try
            Dim T As Single = Dibujo.Convertir.mm_a_SD(Diametro_mm, SD, EsImpresora)
            Dim XP As Single = 0.0!
            Dim YP As Single = 0.0!
            Dim Lapiz_Gris As New System.Drawing.Pen(System.Drawing.Color.Gray, 0.0#)
            If VerPuntoActual Then
                Select Case z_NormaHormigon
                    Case CMaterial.Normativas.ACI
                        If Me.VerDiagramaSinPhiMenuItem.Checked Then
                            Dibujar_NyMactual(SD, EsImpresora, Pluma, Vista,
                                              False,
                                              Diametro_mm, OmitirCruz, OmitirRelleno)
                        End If
                        If VerDiagramaAciConPhiMenuItem.Checked Then
                            Dibujar_NyMactual(SD, EsImpresora, System.Drawing.Pens.Blue, Vista,
                                              True,
                                              Diametro_mm, OmitirCruz, OmitirRelleno)
                        End If
                    Case Else
                        Dibujar_NyMactual(SD, EsImpresora, Pluma, Vista,
                                    False,
                                    Diametro_mm, OmitirCruz, OmitirRelleno)
                End Select
            End If
            'Accioens matriz
            AsignarAcciones()
            ' Rows.Count - 2 leaves out the grid's last row, so with 5 rows indexes 0 to 3 are
            ' drawn. ColocaCoeficientesSeguridad uses the same range.
            For I As Integer = 0 To StrGr.StrGr.Rows.Count - 2
                Dim X As Double = z_Acciones(I).N
                Dim Muy As Double = z_Acciones(I).M_y
                Dim Muz As Double = z_Acciones(I).M_z
                Select Case _TipoDiagrama
                    Case ELU.TipoDiagrama.NoEsviadoMuy
                        Vista.Tr_W3D_SCREEN(PonSigno(X), 0.0#, -Muy, XP, YP)
                    Case ELU.TipoDiagrama.NoEsviadoMuz
                        Vista.Tr_W3D_SCREEN(PonSigno(X), 0.0#, -Muz, XP, YP)
                    Case ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.EsviadoPlano, ELU.TipoDiagrama.CorteHorizontal
                        Vista.Tr_W3D_SCREEN(Muy, Muz, -PonSigno(X), XP, YP)
                        Dim Xo As Single = 0.0!
                        Dim Yo As Single = 0.0!
                        Vista.Tr_W3D_SCREEN(Muy, Muz, 0.0#, Xo, Yo)
                        Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, XP, YP)
                        Dim Xy As Single = 0.0!
                        Dim Yy As Single = 0.0!
                        Vista.Tr_W3D_SCREEN(Muy, 0.0#, 0.0#, Xy, Yy)
                        Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, Xy, Yy)
                        Dim Xz As Single = 0.0!
                        Dim Yz As Single = 0.0!
                        Vista.Tr_W3D_SCREEN(0.0#, Muz, 0.0#, Xz, Yz)
                        Dibujo.DibujaLinea(SD, Lapiz_Gris, Xo, Yo, Xz, Yz)
                End Select
                ' Action points are always drawn hollow with a cross, whatever OmitirCruz and
                ' OmitirRelleno were passed.
                Me.DibujarPunto(SD, EsImpresora, XP, YP, Pluma, Diametro_mm, False, True)
            Next
            Lapiz_Gris.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Converts the diameter from millimetres to drawing units for screen or printer. It draws the
    ''' circle, fills it with the pen's brush unless told not to, and adds an X cross three times
    ''' the diameter. Returns True, or False if any drawing call throws.
    ''' </summary>
    Private Function DibujarPunto(ByVal SD As System.Drawing.Graphics, _
                                 ByVal EsImpresora As Boolean, _
                                 ByVal X As Single, _
                                 ByVal Z As Single, _
                                 ByVal Pluma As System.Drawing.Pen, _
                                 Optional ByVal Diametro_mm As Single = 1.2!, _
                                 Optional ByVal OmitirCruz As Boolean = False, _
                                 Optional ByVal OmitirRelleno As Boolean = False) As Boolean

        Try
            Dim T As Single = Dibujo.Convertir.mm_a_SD(Diametro_mm, SD, EsImpresora)
            Dibujo.DibujaCirculo(SD, Pluma, X, Z, T, False, Nothing)
            If Not OmitirRelleno Then Dibujo.RellenaCirculo(SD, Pluma.Brush, X, Z, T)
            If Not OmitirCruz Then Dibujo.DibujaCruz_X(SD, Pluma, X, Z, CInt(T * 3.0!))
            Return True
        Catch ex As Exception : End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the options and strain values, runs CalcularPresolicitacion so the _Presol_ values
    ''' passed below are current, and builds DiagramaIni. Moment-curvature uses DiagramaIni as
    ''' Diagrama directly. Every other kind goes through CorregirDiagrama and then the safety
    ''' coefficients. Returns False when there is no section or when an exception is shown.
    ''' </summary>
    Private Function CalcularDiagrama() As Boolean
        Try
            If z_Seccion Is Nothing Then Return False
            Dim Teta As Double = TTeta.Text.A_Double(False)
            Dim SoloMuyPositivo As Boolean = MuyValorAbsolutoMenuItem.Checked
            Dim SoloMuzPositivo As Boolean = MuzValorAbsolutoMenuItem.Checked
            ' The flag passed on is the inverse of the tonnes menu item.
            Dim EnTmm As Boolean = Not UdFuerzaTMenuItem.Checked
            Dim SelSub As Integer = CoSubseccion.SelectedIndex
            If SelSub < 0 Then SelSub = 0
            Dim UsarResistenciasCaracteristicas As Boolean = ChResistenciasCaracteristicas.Checked
            ' Both strains are entered in per mille and divided by 1000, for example 2 becomes
            ' 0.002.
            Dim Presol_DefPretensado As Double = TDefPretensado.Text.A_Double(False) / 1000.0#
            ' The field is reset on each call, so a disabled or unchecked limit is passed as 0.
            _DefLimiteTraccionHormigon = 0.0#
            If ChLimitarDefTraccionHormigon.Enabled And ChLimitarDefTraccionHormigon.Checked Then
                _DefLimiteTraccionHormigon = TDefTraccionHormigon.Text.A_Double(False) / 1000.0#
            End If

            'Presolicitacion
            CalcularPresolicitacion()
            'Calculo del diagrama
            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.MomentoCurvatura
                    Dim Curvatura_max As Double = TCurvaturaMaxima.Text.A_Double(False)
                    Me.DiagramaIni = ELU.CalcularDiagramaMomentosCurvatura(z_Situacion, EnTmm, z_Seccion, SelSub, ElimininarHormigonTraccionadoMenuItem.Checked,
                                                                       Me._DivisionesSeccion, TNd.Text.A_Double(False), Curvatura_max, _MaxMin,
                                                                       UsarResistenciasCaracteristicas, Presol_DefPretensado, _Presol_SubseccionAfectada,
                                                                       _Presol_Curvatura(0), _Presol_EpsG(0),
                                                                       ContinuarCalculandoRoturaMenuItem.Checked)
                    ' Both fields then refer to the same array.
                    Me.Diagrama = Me.DiagramaIni
                Case Else
                    Dim Momento As Double = 0.0#
                    Dim AxilN As Double = 0.0#
                    Dim Curvatura As Double = 0.0#
                    Me.DiagramaIni = ELU.CalcularDiagrama(z_Situacion, EnTmm, z_Seccion, SelSub, _TipoDiagrama, ElimininarHormigonTraccionadoMenuItem.Checked, SoloMuyPositivo, SoloMuzPositivo, _DivisionesCuadrante, _DivisionesSeccion, Teta, _MaxMin, Momento, AxilN, Curvatura, _ELU, Presol_DefPretensado, UsarResistenciasCaracteristicas, _DefLimiteTraccionHormigon, _Presol_SubseccionAfectada, _Presol_Curvatura(0), _Presol_EpsG(0))
                    ' This order is needed because the coefficients read Diagrama. If
                    ' CalcularCorteDiagrama yields Nothing, ColocaCoeficientesSeguridad returns
                    ' without writing any row.
                    CorregirDiagrama()
                    ColocaCoeficientesSeguridad()
            End Select
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Derives Diagrama from DiagramaIni using the moment in TST_Mu and the axial value in TNd.
    ''' Returns True only when a diagram comes back, and shows any exception.
    ''' </summary>
    Private Function CorregirDiagrama() As Boolean
        Try
            Dim Mom_c_Tau_Q As Double = TST_Mu.Text.A_Double(False)
            Dim Axil_c_Tau_N As Double = TNd.Text.A_Double(False)
            Diagrama = ELU.CalcularCorteDiagrama(DiagramaIni, _TipoDiagrama, Mom_c_Tau_Q, Axil_c_Tau_N)
            If Not Diagrama Is Nothing Then
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Recomputes the coefficient for each grid row except the last, and does nothing when no
    ''' diagram exists.
    ''' </summary>
    Private Function ColocaCoeficientesSeguridad() As Boolean
        Try
            If Diagrama Is Nothing Then Return False
            For FIla As Integer = 0 To StrGr.StrGr.RowCount - 2
                ColocaCoeficienteSeguridad(FIla)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Reads N (through PonSigno), My and Mz from grid columns 0–2. It filters the diagram only
    ''' under ACI, caps with the value in LCoefMax, and honours the absolute-value menu items. The
    ''' result is written to column 6, after which ComprobarFila checks the row.
    ''' </summary>
    Private Function ColocaCoeficienteSeguridad(ByVal Fila As Integer) As Boolean
        Try
            Dim X As Double = PonSigno(StrGr.ValorD(0, Fila))
            Dim Muy As Double = StrGr.ValorD(1, Fila)
            Dim Muz As Double = StrGr.ValorD(2, Fila)
            Dim M2 As Double = StrGr.ValorD(3, Fila)
            Dim TagV As Double = StrGr.ValorD(4, Fila)
            Dim FiltrarDiagrama As Boolean
            Select Case z_NormaHormigon
                Case CMaterial.Normativas.ACI
                    FiltrarDiagrama = True
                Case Else
                    FiltrarDiagrama = False
            End Select

            Dim CoefMax As Double = LCoefMax.Text.A_Double(False)

            Dim co As Double
            co = ELU.DimeCoeficienteSeguridad(X, Muy, Muz, Diagrama, FiltrarDiagrama, _TipoDiagrama, CoefMax, MuyValorAbsolutoMenuItem.Checked, MuzValorAbsolutoMenuItem.Checked)
            ' Format rounds to two decimals and the string converts back to Double, so 1.23456 is
            ' stored as 1.23.
            co = Format(co, "0.00")
            StrGr.StrGr(6, Fila).Value = co
            ComprobarFila(Fila)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Diagrama is a 2D array, and each first index is drawn as a polyline along the second index.
    ''' A segment is drawn only from the second point of a polyline on, so the lines are not joined
    ''' to each other. X2 and Z2 are ByRef and carry the last screen point out to the caller.
    ''' </summary>
    Private Function DibujarCurvaDiagrama(ByRef SD As Drawing.Graphics, _
                                    ByVal Vista As Dibujo.__Vista, _
                                    ByVal Lapiz As System.Drawing.Pen, _
                                    ByVal AplicarReduccionPhi As Boolean, _
                                    Optional ByRef X2 As Single = 0.0!, _
                                    Optional ByRef Z2 As Single = 0.0!) As Boolean
        Try
            If _Vista Is Nothing Then Exit Try
            Dim X1 As Single = 0
            Dim Z1 As Single = 0
            Dim NPuntos As Integer = Me.Diagrama.GetUpperBound(0) + 1
            Dim NSuppor As Integer = Me.Diagrama.GetUpperBound(1) + 1
            For NP As Integer = 0 To NPuntos - 1
                For NS As Integer = 0 To NSuppor - 1
                    X1 = X2
                    Z1 = Z2
                    Dim N As Double = Me.Diagrama(NP, NS).N
                    Dim Muy As Double = Me.Diagrama(NP, NS).M_y
                    Dim Muz As Double = Me.Diagrama(NP, NS).M_z
                    ' Each point is scaled by its own PhiAci, and N is capped at PhiAci times
                    ' LCoefMax, divided by gl_g in tonnes mode. A cap of 0 means no cap. For
                    ' example phi 0.65 and 2000 give a cap of 1300, so 1500 * 0.65 = 975 is kept.
                    If AplicarReduccionPhi Then
                        N = N * Diagrama(NP, NS).PhiAci
                        Dim NMaxFijada As Double = (Diagrama(NP, NS).PhiAci * LCoefMax.Text.A_Double(False))
                        If UdFuerzaTMenuItem.Checked Then NMaxFijada = NMaxFijada / gl_g
                        If NMaxFijada <> 0 Then
                            N = Math.Min(N, NMaxFijada)
                        End If
                        Muy = Muy * Diagrama(NP, NS).PhiAci
                        Muz = Muz * Diagrama(NP, NS).PhiAci
                    End If
                    Select Case _TipoDiagrama
                        ' Moments are negated as in CentrarDiagrama, so the curve lands inside the
                        ' fitted rectangle. Moment-curvature points also get a small circle of
                        ' size 2.
                        Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.MomentoCurvatura
                            X2 = CSng(Vista.Xsc(N))
                            Z2 = CSng(Vista.Ysc(-Muy))
                            If _TipoDiagrama = ELU.TipoDiagrama.MomentoCurvatura Then
                                Dibujo.DibujaCirculo(SD, Lapiz, X2, Z2, 2, False, Nothing)
                            End If
                        Case ELU.TipoDiagrama.NoEsviadoMuz
                            X2 = CSng(Vista.Xsc(N))
                            Z2 = CSng(Vista.Ysc(-Muz))
                        Case ELU.TipoDiagrama.Esviado3D, ELU.TipoDiagrama.EsviadoPlano, ELU.TipoDiagrama.CorteHorizontal
                            Vista.Tr_W3D_SCREEN(Muy, Muz, -N, X2, Z2)
                    End Select
                    If NS > 0 Then SD.DrawLine(Lapiz, X1, Z1, X2, Z2)
                Next
            Next
            ' Esviado3D and CorteHorizontal also draw the cross lines along the first index,
            ' turning the curves into a mesh. EsviadoPlano draws only the first set.
            If _TipoDiagrama = ELU.TipoDiagrama.Esviado3D Or _TipoDiagrama = ELU.TipoDiagrama.CorteHorizontal Then
                For NS As Integer = 0 To NSuppor - 1
                    For NP As Integer = 0 To NPuntos - 1
                        X1 = X2
                        Z1 = Z2
                        Dim N As Double = Me.Diagrama(NP, NS).N
                        Dim Muy As Double = Me.Diagrama(NP, NS).M_y
                        Dim Muz As Double = Me.Diagrama(NP, NS).M_z
                        If AplicarReduccionPhi Then
                            N = N * Diagrama(NP, NS).PhiAci
                            Muy = Muy * Diagrama(NP, NS).PhiAci
                            Muz = Muz * Diagrama(NP, NS).PhiAci
                            Dim NMaxFijada As Double = (Diagrama(NP, NS).PhiAci * LCoefMax.Text.A_Double(False))
                            If UdFuerzaTMenuItem.Checked Then NMaxFijada = NMaxFijada / gl_g
                            If NMaxFijada <> 0 Then
                                N = Math.Min(N, NMaxFijada)
                            End If
                        End If
                        Vista.Tr_W3D_SCREEN(Muy, Muz, -N, X2, Z2)
                        If NP > 0 Then SD.DrawLine(Lapiz, X1, Z1, X2, Z2)
                    Next
                Next
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' For each diagram row it finds the segments whose end N values bracket X and interpolates the
    ''' moment (My when Direccion_y, else Mz) and X_FN linearly. It keeps the candidate nearest
    ''' MRaton, then picks the nearest across rows. The moment is returned and X_FN goes out through
    ''' XFN. On an exception the result is 0.
    ''' </summary>
    Private Function InterpolaOrdenada(ByVal X As Double, _
                                       ByVal Direccion_y As Boolean, _
                                       Optional ByVal MRaton As Double = 0.0#, _
                                       Optional ByRef XFN As Double = 0.0#) As Double

        Try
            Dim FilasN As Integer = Me.Diagrama.GetUpperBound(0)
            Dim MJ(FilasN) As Double
            Dim NJ(FilasN) As Double
            XFN = 0.0#

            For I As Integer = 0 To FilasN
                Dim MBueno As Double = 0.0#
                Dim XFN_Bueno As Double = 0.0#
                ' A large starting distance lets the first bracketing segment always win.
                Dim DMin As Double = 999999999999.0#
                For L As Integer = 1 To Me.Diagrama.GetUpperBound(1)
                    Dim X0 As Double = Me.Diagrama(I, L - 1).N
                    With Me.Diagrama(I, L)
                        If (.N >= X And X0 <= X) Or (.N <= X And X0 >= X) Then
                            Dim Xt0 As Double = Me.Diagrama(I, L - 1).Pld_m.X_FN
                            Dim XtA As Double = .Pld_m.X_FN
                            Dim Mt0 As Double
                            Dim MtA As Double
                            If Direccion_y Then
                                Mt0 = Diagrama(I, L - 1).M_y
                                MtA = .M_y
                            Else
                                Mt0 = Diagrama(I, L - 1).M_z
                                MtA = .M_z
                            End If
                            Dim dmt As Double = (.N - X0)
                            Dim Mt As Double = 0.0#
                            Dim XFNt As Double = 0.0#
                            ' When both ends have the same N, and so equal X, the midpoint of the
                            ' segment's moments and X_FN is used.
                            If dmt = 0 Then
                                Mt = Mt0 + (MtA - Mt0) / 2.0#
                                XFNt = Xt0 + (XtA - Xt0) / 2.0#
                            Else
                                ' The fraction along the segment comes from X. With X0 =
                                ' 100, .N = 200 and X = 150 the fraction is 0.5, so Mt is
                                ' the midpoint of Mt0 and MtA, and XFNt is the midpoint of Xt0 and
                                ' XtA.
                                Mt = Mt0 + (MtA - Mt0) * (X - X0) / dmt
                                XFNt = Xt0 + (XtA - Xt0) * (X - X0) / dmt
                            End If
                            Dim DAct As Double = Math.Abs(MRaton - Mt)
                            If DAct < DMin Then
                                MBueno = Mt
                                XFN_Bueno = XFNt
                                DMin = DAct
                            End If
                        End If
                    End With
                Next
                ' A row with no bracketing segment keeps 0 for both values, and that 0 still
                ' competes in the selection below.
                MJ(I) = MBueno
                NJ(I) = XFN_Bueno
            Next
            Dim Resultado As Double = 0.0#
            Dim Daux As Double
            For I As Integer = 0 To FilasN
                Dim DAct As Double = Math.Abs(MRaton - MJ(I))
                ' Daux starts at 0, so I = 0 is accepted unconditionally to seed the comparison.
                If DAct < Daux Or I = 0 Then
                    Resultado = MJ(I)
                    XFN = NJ(I)
                    Daux = DAct
                End If
            Next
            Return Resultado
        Catch ex As Exception : End Try
    End Function

End Class
