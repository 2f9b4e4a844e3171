Imports System.Drawing.Printing
Imports TallaVik.Extensiones

''' <summary>
''' Núcleo de la pantalla de solicitaciones normales: cálculo del diagrama de interacción y del
''' punto actual, dibujo del diagrama y de la sección con su plano de deformaciones, impresión
''' y los manejadores de la barra de herramientas y de los dibujos.
''' </summary>
Partial Public Class FSolicitacionesNormales

    ''' <summary> Plano de deformaciones del punto actual (CALC_GEN) </summary>
    Private _PlanoActual As ClPlanoDeformacion

#Region "Cálculo"
    ''' <summary>
    ''' Vuelve a calcular el diagrama con las opciones de la pantalla, los coeficientes de
    ''' seguridad de las acciones y el punto actual. Con CentrarVista el diagrama se encaja de nuevo
    ''' en el dibujo.
    ''' </summary>
    Private Function Calcular(CentrarVista As Boolean) As Boolean
        Try
            ' Nothing can be computed without a section, at least one contour and a diagram view.
            ' P_I is still invalidated so that its Paint handler redraws from whatever state
            ' remains.
            If z_Seccion Is Nothing OrElse z_Seccion.ColContornos.Count = 0 OrElse _Vista Is Nothing Then
                P_I.Invalidate()
                Return False
            End If
            Cursor = Cursors.WaitCursor
            ' The actions and their safety coefficients are assigned before the diagram is
            ' computed. Both printing paths make the same call, so they also work from current
            ' values.
            AsignarAcciones()
            If CalcularDiagrama() Then
                ' The view is re-fitted only when the diagram was computed. It happens on request,
                ' or when EscalaX is still 0 because the view has never been scaled. Otherwise the
                ' user's zoom and pan are kept.
                If CentrarVista Or _Vista.EscalaX = 0 Then CentrarDiagrama(P_I.ClientRectangle, _Vista)
            End If
            ' CALC_GEN runs whether or not the diagram succeeded, and before both panels are
            ' invalidated. This lets DibujarSeccion read the refreshed current point on its next
            ' paint.
            CALC_GEN(Nothing)
            P_I.Invalidate()
            PictSeccion.Invalidate()
            Return True
        Catch ex As Exception
            ' After showing the error, the function falls through and returns the default False.
            MITEVEX.Util.MostrarError(ex, "")
        Finally
            ' The cursor is reset on every path, including the early Return False that runs before
            ' the wait cursor is set.
            Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Prepara la pantalla para la sección actual (al cargar y tras editarla): subsecciones,
    ''' título, giro, propiedades, vistas y cálculo.
    ''' </summary>
    Private Function IniciaSeccion() As Boolean
        Try
            If z_Seccion Is Nothing Then Return False
            ' The current subsection choice is remembered so it can be restored after the list is
            ' rebuilt. A SelectedIndex of -1 (nothing selected) becomes 0.
            Dim Sel As Integer = Math.Max(CoSubseccion.SelectedIndex, 0)
            Do While CoSubseccion.Items.Count > 1
                CoSubseccion.Items.RemoveAt(CoSubseccion.Items.Count - 1)
            Loop
            For I As Integer = 1 To z_Seccion.ColSubsecciones.Count
                CoSubseccion.Items.Add(I & " - " & z_Seccion.ColSubsecciones(I).Nombre)
            Next
            CoSubseccion.Enabled = z_Seccion.ColSubsecciones.Count > 0
            ' The remembered index falls back to 0 if it no longer exists. For example, Sel = 3
            ' with a new section of one subsection gives only 2 items, so item 0 is selected.
            If Sel >= CoSubseccion.Items.Count Then Sel = 0
            CoSubseccion.SelectedIndex = Sel
            TTitulo.Text = z_Seccion.Nombre
            TST_Giro.Text = z_Seccion.GiroAplicadoGrados.ToString
            ' Properties are recomputed first. Clearing _SeccionCalculo and _VistaSeccion then
            ' makes DibujarSeccion fall back to z_Seccion and build a freshly centred view on its
            ' next paint.
            z_Seccion.CalcularPropiedades()
            _SeccionCalculo = Nothing
            _VistaSeccion = Nothing
            RellenaListaMateriales()
            CambiaSeccion()
            ' Recalculating with True re-fits the diagram to the new section.
            Calcular(True)
            Return True
        Catch ex As Exception
            ' On error the message is shown and the function returns the default False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Dibujo del diagrama"
    ''' <summary>
    ''' Dibuja el diagrama (ejes, curvas, acciones y, en pantalla, el punto del ratón). Con
    ''' BorrarFondo se limpia antes; con VerPuntoActual se marca el punto calculado.
    ''' </summary>
    Private Function DibujarDiagrama(SD As Graphics, EsImpresora As Boolean, Vista As EVROLIN.Dibujo.__Vista, BorrarFondo As Boolean, VerPuntoActual As Boolean) As Boolean
        Try
            ' The background is cleared before the null check, so with no diagram or view the
            ' panel is left blank white.
            If BorrarFondo Then SD.Clear(Color.White)
            If Diagrama Is Nothing OrElse Vista Is Nothing Then Return False
            ' A pen of width 0 draws one-pixel lines whatever the graphics transform is.
            Dim Ejes As New Pen(Color.Gray, 0)
            Dim Fuente As New Font("Arial", 7)
            ' Plane diagram types get two screen axes crossing at the projected origin and
            ' spanning the whole visible area. Every other type projects three axis ends from the
            ' 3D origin.
            Select Case _TipoDiagrama
                Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.NoEsviadoMuz, ELU.TipoDiagrama.MomentoCurvatura
                    ' Printer graphics use ClipBounds, while the screen uses VisibleClipBounds to
                    ' get the drawable area.
                    Dim Limites As RectangleF = If(EsImpresora, SD.ClipBounds, SD.VisibleClipBounds)
                    Dim X0 As Single = CSng(Vista.Xsc(0.0#))
                    Dim Y0 As Single = CSng(Vista.Ysc(0.0#))
                    SD.DrawLine(Ejes, Limites.Left, Y0, Limites.Right, Y0)
                    SD.DrawLine(Ejes, X0, Limites.Top, X0, Limites.Bottom)
                    Dim TextoM As String = If(_TipoDiagrama = ELU.TipoDiagrama.NoEsviadoMuz, t_Mu() & ",z", t_Mu() & ",y")
                    If _TipoDiagrama = ELU.TipoDiagrama.MomentoCurvatura Then TextoM = "M"
                    ' The axial label sits 60 units in from the right edge, just below the
                    ' horizontal axis. The moment label sits at the top of the vertical axis. Both
                    ' carry the units from LNu and LMu, which UdFuerzaTMenuItem switches between T
                    ' and kN.
                    EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Gray, Fuente, t_Nu() & " (" & LNu.Text & ")", Limites.Right - 60, Y0 + 2)
                    EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Gray, Fuente, TextoM & " (" & LMu.Text & ")", X0 + 2, Limites.Top + 2)
                Case Else
                    Dim Xa, Ya, Xb, Yb As Single
                    ' Each axis runs from the projected origin towards the maxima in _MaxMin. The
                    ' axial axis goes towards -N_Max.
                    Vista.Tr_W3D_SCREEN(0.0#, 0.0#, 0.0#, Xa, Ya)
                    Vista.Tr_W3D_SCREEN(_MaxMin.My_Max, 0.0#, 0.0#, Xb, Yb)
                    SD.DrawLine(Ejes, Xa, Ya, Xb, Yb)
                    EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Gray, Fuente, t_Mu() & ",y", Xb, Yb)
                    Vista.Tr_W3D_SCREEN(0.0#, _MaxMin.Mz_Max, 0.0#, Xb, Yb)
                    SD.DrawLine(Ejes, Xa, Ya, Xb, Yb)
                    EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Gray, Fuente, t_Mu() & ",z", Xb, Yb)
                    Vista.Tr_W3D_SCREEN(0.0#, 0.0#, -_MaxMin.N_Max, Xb, Yb)
                    SD.DrawLine(Ejes, Xa, Ya, Xb, Yb)
                    EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Gray, Fuente, t_Nu(), Xb, Yb)
            End Select

            ' Under ACI, the curve without phi (black) and the curve with phi (blue) are each
            ' drawn only when their menu item is checked. Every other code draws only the black
            ' curve, with the last argument False.
            Select Case z_NormaHormigon
                Case BelreMex.CMaterial.Normativas.ACI
                    If VerDiagramaSinPhiMenuItem.Checked Then DibujarCurvaDiagrama(SD, Vista, New Pen(Color.Black, 0), False)
                    If VerDiagramaAciConPhiMenuItem.Checked Then DibujarCurvaDiagrama(SD, Vista, New Pen(Color.Blue, 0), True)
                Case Else
                    DibujarCurvaDiagrama(SD, Vista, New Pen(Color.Black, 0), False)
            End Select

            ' Actions are drawn in red. Whether the current point is marked comes straight from
            ' the caller, and the Paint handler passes True.
            Dibujar_NyM(SD, EsImpresora, New Pen(Color.Red, 0), Vista, 1.2!, False, False, VerPuntoActual)

            ' Punto del ratón y su punto último en el diagrama plano, solo en pantalla.
            If Not EsImpresora AndAlso TSB_PuntoRaton.Checked Then
                ' The mouse point is drawn only for the plane diagram types. With no Case Else, 3D
                ' diagrams show none.
                Select Case _TipoDiagrama
                    Case ELU.TipoDiagrama.NoEsviadoMuy, ELU.TipoDiagrama.NoEsviadoMuz, ELU.TipoDiagrama.MomentoCurvatura
                        Dim XP As Single = CSng(Vista.Xsc(_Nd_Raton))
                        Dim YP As Single = CSng(Vista.Ysc(_Md_Raton))
                        DibujarPunto(SD, False, XP, YP, Pens.Green, 1.2!, False, True)
                        ' The text shows Md with its sign flipped relative to the plotted Y. For
                        ' example, _Md_Raton = 12.5 is plotted at Ysc(12.5) and labelled -12.50.
                        Dim Texto As String = t_Nd() & "=" & Format(_Nd_Raton, "0.00") & "  " & t_Md() & "=" & Format(-_Md_Raton, "0.00")
                        ' With tracking on, except for moment-curvature, the ultimate moment for
                        ' the same Nd is also marked, in blue at Ysc(-_Myu_Raton). The
                        ' neutral-axis depth is multiplied by 100 for the cm label, so 0.153
                        ' prints as 15.30 cm.
                        If TSB_Seguimiento.Checked And _TipoDiagrama <> ELU.TipoDiagrama.MomentoCurvatura Then
                            Dim YU As Single = CSng(Vista.Ysc(-_Myu_Raton))
                            DibujarPunto(SD, False, XP, YU, Pens.Blue, 1.2!, False, False)
                            Texto &= "  " & t_Mu() & "=" & Format(_Myu_Raton, "0.00") & "  " & t_PFN().Trim & "=" & Format(_XFN_Raton * 100, "0.00") & " cm"
                        End If
                        ' The label is offset 6 units right and down from the green point.
                        SD.DrawString(Texto, Fuente, Brushes.Green, XP + 6, YP + 6)
                End Select
            End If
            Return True
        Catch ex As Exception
            ' Any drawing error is swallowed. A failure during Paint leaves a partial drawing with
            ' no message.
            Return False
        End Try
    End Function

    Private Sub P_I_Paint(sender As Object, e As PaintEventArgs) Handles P_I.Paint
        ' On screen the background is always cleared and the current point is marked.
        DibujarDiagrama(e.Graphics, False, _Vista, True, True)
    End Sub
    Private Sub P_I_DoubleClick(sender As Object, e As EventArgs) Handles P_I.DoubleClick
        ' Double-clicking re-fits the diagram to the panel.
        CentrarDiagrama()
    End Sub
#End Region

#Region "Dibujo de la sección"
    ''' <summary>
    ''' Dibuja la sección calculada (girada) con su centro de gravedad, la fibra neutra y el plano
    ''' de deformaciones según los botones, y rellena la profundidad del centro de gravedad y las
    ''' deformaciones del punto actual.
    ''' </summary>
    Private Function DibujarSeccion(SD As Graphics, ByRef Vista As EVROLIN.Dibujo.__Vista) As Boolean
        Try
            ' With no section or no contours the panel is cleared and nothing else is drawn.
            If z_Seccion Is Nothing OrElse z_Seccion.ColContornos.Count = 0 Then
                SD.Clear(Color.White)
                Return False
            End If
            ' The rotated calculation section is preferred when present, otherwise the edited
            ' section is used. Ss maps a SelectedIndex of -1 to subsection 0.
            Dim S As ClSeccion = If(_SeccionCalculo, z_Seccion)
            Dim Ss As Integer = Math.Max(CoSubseccion.SelectedIndex, 0)
            ' Vista is ByRef, so a view created here is stored in the caller's _VistaSeccion and
            ' centring happens only on the first paint after a reset. The section is fitted into
            ' 70% of the width, which leaves room on the right for the strain diagram.
            If Vista Is Nothing Then
                Vista = New EVROLIN.Dibujo.__Vista("Defecto", EVROLIN.Dibujo.__Vista.TiposVista.Planta, 0, 0)
                S.Centrar(PictSeccion.Width * 0.7!, PictSeccion.Height, Vista)
            End If
            S.Dibuja(SD, Vista, True, False, 0, TSB_SeccionVerG.Checked, False, Ss)

            ' Without a current plane only the section is drawn, and the strain labels keep their
            ' previous text.
            If _PlanoActual Is Nothing Then Return True
            With _PlanoActual
                LProfG.Text = Format(.X_G, "0.0000")
                ' Strains are multiplied by 1000 after PonSigno and shown in per mille. For
                ' example, 0.0035 becomes "3.500".
                LDefG.Text = Format(PonSigno(.Eps_G) * 1000, "0.000")
                LDefFibraSup.Text = Format(PonSigno(.Deformacion(0)) * 1000, "0.000")
                ' The two fibre strains are read at depth 0 and at depth CantoH.
                LDefFibraInf.Text = Format(PonSigno(.Deformacion(.CantoH)) * 1000, "0.000")
            End With

            Dim Umax, Umin, Vmax, Vmin As Double
            S.AnchoMax(Umax, Umin, Ss)
            S.CantoMax(Vmax, Vmin, Ss)
            Dim Coef As Double = S.Coef_m
            ' A Coef_m of 0 is replaced by 1 so the neutral-axis conversion below never divides by
            ' zero.
            If Coef = 0 Then Coef = 1
            ' The margin is 10% of the section width on each side. With a width of 0.4, the
            ' neutral-axis line runs from Umin-0.04 to Umax+0.04.
            Dim Margen As Double = (Umax - Umin) * 0.1
            Dim X1, Y1, X2, Y2 As Single
            If TSB_SeccionVerFN.Checked Then
                Dim XFN As Double = _PlanoActual.X_FN
                ' A depth of 99999 or more in absolute value is treated as having no neutral axis
                ' to draw.
                If Math.Abs(XFN) < 99999 Then
                    ' The depth is divided by Coef and measured from Vmin. For example, XFN = 0.15
                    ' with Coef = 1 is drawn at Vmin + 0.15.
                    Dim VFN As Double = Vmin + XFN / Coef
                    ClSeccion.CoordenadasDibujo(Vista, Umin - Margen, VFN, X1, Y1)
                    ClSeccion.CoordenadasDibujo(Vista, Umax + Margen, VFN, X2, Y2)
                    Dim P As New Pen(Color.Red, 0) With {.DashStyle = Drawing2D.DashStyle.Dash}
                    SD.DrawLine(P, X1, Y1, X2, Y2)
                    SD.DrawString("f.n.", New Font("Arial", 7), Brushes.Red, X2, Y2)
                End If
            End If
            If TSB_SeccionVerCurvatura.Checked Then
                ' Deformaciones de las caras superior e inferior a la derecha de la sección.
                Dim Ub As Double = Umax + (Umax - Umin) * _CoefCurvaturaSep / 10
                ' Strains are scaled by _CoefCurvatura times the larger section dimension, so the
                ' diagram's size follows the section's size.
                Dim Ancho As Double = Math.Max(Umax - Umin, Vmax - Vmin)
                Dim ESup As Double = _PlanoActual.Deformacion(0) * _CoefCurvatura * Ancho
                Dim EInf As Double = _PlanoActual.Deformacion(_PlanoActual.CantoH) * _CoefCurvatura * Ancho
                ' The quadrilateral runs along the baseline from Vmin to Vmax. The depth-0 strain
                ' is offset at Vmin and the depth-CantoH strain at Vmax.
                Dim Pts(3) As PointF
                ClSeccion.CoordenadasDibujo(Vista, Ub, Vmin, Pts(0).X, Pts(0).Y)
                ClSeccion.CoordenadasDibujo(Vista, Ub + ESup, Vmin, Pts(1).X, Pts(1).Y)
                ClSeccion.CoordenadasDibujo(Vista, Ub + EInf, Vmax, Pts(2).X, Pts(2).Y)
                ClSeccion.CoordenadasDibujo(Vista, Ub, Vmax, Pts(3).X, Pts(3).Y)
                SD.FillPolygon(New SolidBrush(Color.FromArgb(60, Color.Orange)), Pts)
                SD.DrawPolygon(New Pen(Color.DarkOrange, 0), Pts)
                ' The baseline is redrawn in black over the filled shape to mark zero strain.
                SD.DrawLine(New Pen(Color.Black, 0), Pts(0), Pts(3))
                Dim F As New Font("Arial", 7)
                ' The labels reuse the text just written to the side panel, so both show identical
                ' values.
                SD.DrawString(LDefFibraSup.Text & "‰", F, Brushes.DarkOrange, Pts(1))
                SD.DrawString(LDefFibraInf.Text & "‰", F, Brushes.DarkOrange, Pts(2))
            End If
            Return True
        Catch ex As Exception
            ' Drawing errors are swallowed and the function returns False.
            Return False
        End Try
    End Function

    Private Sub PictSeccion_Paint(sender As Object, e As PaintEventArgs) Handles PictSeccion.Paint
        DibujarSeccion(e.Graphics, _VistaSeccion)
    End Sub
    Private Sub PictSeccion_MouseDown(sender As Object, e As MouseEventArgs) Handles PictSeccion.MouseDown
        ' Dragging starts only with the hand tool and an existing view. The mouse position and the
        ' view origin at that moment are kept so later moves can be measured from them.
        If TSB_SeccionMano.Checked AndAlso _VistaSeccion IsNot Nothing Then
            _MoviendoSeccion = True
            _OrigenSeccion = e.Location
            _X_O_IniSeccion = _VistaSeccion.XsOrigen
            _Z_O_IniSeccion = _VistaSeccion.YsOrigen
        End If
    End Sub
#End Region

#Region "Impresión"
    ''' <summary>
    ''' Imprime (o muestra la vista previa de) la página del diagrama: cabecera, materiales,
    ''' sección, diagrama, puntos principales y tabla de acciones (Pd_ImprimirPagina).
    ''' </summary>
    Private Function ImprimirDiagrama(VistaPrevia As Boolean) As Boolean
        Try
            ' Actions are reassigned so the printed table matches the current grid.
            AsignarAcciones()
            Dim Pd As New PrintDocument
            ' Stored printer settings are reused when present; otherwise the document keeps its
            ' defaults.
            If _ImpresoraDiagrama IsNot Nothing Then Pd.PrinterSettings = _ImpresoraDiagrama
            Pd.DocumentName = TTitulo.Text
            ' Each print run starts again at page 1 and the first action. This covers the
            ' preview's own rendering and a print launched from the preview.
            AddHandler Pd.BeginPrint, Sub(s, a)
                                          _ImprimirDiagramaPaginaActual = 1
                                          _ImprimirDiagramaAccionActual = 0
                                      End Sub
            ' Pd_ImprimirPagina draws each page and advances the two counters set above.
            AddHandler Pd.PrintPage, AddressOf Pd_ImprimirPagina
            If VistaPrevia Then
                ' The preview dialog is disposed when it closes, while the document itself is not.
                Using Pr As New PrintPreviewDialog
                    Pr.Document = Pd
                    Pr.WindowState = FormWindowState.Maximized
                    Pr.ShowDialog(Me)
                End Using
            Else
                Pd.Print()
            End If
            Return True
        Catch ex As Exception
            ' After the message, the function returns the default False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary> Materiales de la sección y de sus contornos, sin repetir </summary>
    Private Function MaterialesSeccion() As List(Of BelreMex.CMaterial)
        Dim L As New List(Of BelreMex.CMaterial)
        ' With no section an empty list is returned.
        If z_Seccion Is Nothing Then Return L
        ' The section's own material comes first, followed by each contour material not already
        ' listed. Duplicates are detected with List.Contains, which uses the material type's
        ' equality.
        If z_Seccion.Material IsNot Nothing Then L.Add(z_Seccion.Material)
        For Each C As ClContorno In z_Seccion.ColContornos
            If C.Material IsNot Nothing AndAlso Not L.Contains(C.Material) Then L.Add(C.Material)
        Next
        Return L
    End Function

    ''' <summary>
    ''' Bloque de materiales de la página: nombre, tipo y resistencias de cálculo para la
    ''' situación de proyecto. Y vuelve con la posición de la línea siguiente.
    ''' </summary>
    Private Function ImprimirMateriales(SD As Graphics, X_mm As Single, ByRef Y_mm As Single, Ancho_mm As Single) As Boolean
        Try
            ' A fixed-pitch font keeps the 15- and 20-character columns from AjustaLongitud
            ' aligned.
            Dim Fuente As New Font("Courier New", 7, FontStyle.Regular)
            Dim FuenteNegrita As New Font("Courier New", 7, FontStyle.Bold)
            ' Y_mm advances one 3-unit line before each material and once after the last, so the
            ' caller receives the position below the block. For example, starting at 50 with two
            ' materials, the header is at 50, the lines at 53 and 56, and 59 is returned.
            Dim AltRenglon As Single = 3
            EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Black, FuenteNegrita, "Materiales (" & CoSituacion.Text & ")", X_mm, Y_mm, Nothing)
            For Each M As BelreMex.CMaterial In MaterialesSeccion()
                Y_mm += AltRenglon
                Dim Texto As String = AjustaLongitud(M.Nombre, 15, True) & AjustaLongitud(M.TipoTexto, 20, True)
                Select Case M.Tipo
                    Case BelreMex.CMaterial.TipoMaterial.Hormigon, BelreMex.CMaterial.TipoMaterial.HormigonArmado, BelreMex.CMaterial.TipoMaterial.HormigonPretensado
                        ' ACI 08 concrete prints f'c. Any other concrete prints fcd for the
                        ' current situation. Types with passive steel also append that steel's
                        ' fyd.
                        If M.Norma = BelreMex.CMaterial.Normativas.Aci08 AndAlso M.HormigonAci IsNot Nothing Then
                            Texto &= M.HormigonAci.Denominacion & "  f'c=" & Format(M.HormigonAci.fc_Nmm2, "0.0") & " N/mm²"
                        ElseIf M.Hormigon IsNot Nothing Then
                            Texto &= M.Hormigon.Denominacion & "  fcd=" & Format(M.Hormigon.fcd_Nmm2(z_Situacion), "0.00") & " N/mm²"
                        End If
                        If M.AceroPasivo IsNot Nothing Then
                            Texto &= "  " & M.AceroPasivo.Denominacion & "  fyd=" & Format(M.AceroPasivo.fyd_Nmm2(z_Situacion), "0.0") & " N/mm²"
                        End If
                    Case BelreMex.CMaterial.TipoMaterial.ArmaduraPasiva
                        If M.AceroPasivo IsNot Nothing Then Texto &= M.AceroPasivo.Denominacion & "  fyd=" & Format(M.AceroPasivo.fyd_Nmm2(z_Situacion), "0.0") & " N/mm²"
                    Case BelreMex.CMaterial.TipoMaterial.ArmaduraActiva
                        If M.AceroActivo IsNot Nothing Then Texto &= M.AceroActivo.Denominacion & "  fyd=" & Format(M.AceroActivo.fyd_Nmm2(z_Situacion), "0.0") & " N/mm²"
                    Case BelreMex.CMaterial.TipoMaterial.Acero
                        If M.AE IsNot Nothing Then Texto &= M.AE.Denominacion & "  fyd=" & Format(M.AE.fyd_Nmm2(z_Situacion), "0.0") & " N/mm²"
                    Case Else
                        ' Any other type prints its minimum compressive and tensile strengths in
                        ' its own stress units. E is appended in N/mm² for every material.
                        Texto &= "fc=" & Format(M.FC_Min_Ud, "0.00") & "  ft=" & Format(M.FT_Min_Ud, "0.00") & " " & M.UdTensiones
                End Select
                Texto &= "  E=" & Format(M.E_Nmm2, "0") & " N/mm²"
                EVROLIN.Dibujo.DibujaTexto(SD, Brushes.Black, Fuente, Texto, X_mm, Y_mm, Nothing)
            Next
            Y_mm += AltRenglon
            Return True
        Catch ex As Exception
            ' On error the message is shown and the function returns the default False.
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Informe en el editor: datos de la sección, materiales y acciones con su coeficiente de
    ''' seguridad.
    ''' </summary>
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Try
            ' No report is produced without a section, and actions are reassigned first so the
            ' listed values match the grid.
            If z_Seccion Is Nothing Then Exit Sub
            AsignarAcciones()
            Dim Ed As New SelraTra.ClassSelraTra
            Ed.IniciarEditor()
            Ed.TituloNombre = TTitulo.Text
            Ed.AgregarLinea("  " & CoTipoDibujo.Text, Nothing)
            Ed.AgregarLinea("", Nothing)
            ' Section data is written first, then each distinct material for the current
            ' situation.
            z_Seccion.ImprimirDatosSeccion(Ed, 0)
            For Each M As BelreMex.CMaterial In MaterialesSeccion()
                M.Imprimir(Ed, z_Situacion)
            Next
            Ed.AgregarLinea("", Nothing)
            Ed.AgregarLinea("  ACCIONES:", Nothing)
            Ed.AgregarLinea("  ————————", Nothing)
            ' The header uses 14-character columns for Nd, Md,y and Md,z in the current units, and
            ' 10 characters for CDS.
            Ed.AgregarLinea("     " & STR_PonEspacios(t_Nd() & "(" & LNu.Text & ")", 14, True, False) & STR_PonEspacios(t_Md() & ",y(" & LMu.Text & ")", 14, True, False) &
                            STR_PonEspacios(t_Md() & ",z(" & LMu.Text & ")", 14, True, False) & STR_PonEspacios("CDS", 10, True, False), Nothing)
            ' Rows 0 to RowCount-2 are listed, so the last grid row is left out. Grid columns 0,
            ' 1, 2 and 6 fill the four report columns.
            For F As Integer = 0 To StrGr.StrGr.RowCount - 2
                Ed.AgregarLinea("     " & STR_PonEspacios(StrGr.Texto(0, F), 14, True, False) & STR_PonEspacios(StrGr.Texto(1, F), 14, True, False) &
                                STR_PonEspacios(StrGr.Texto(2, F), 14, True, False) & STR_PonEspacios(StrGr.Texto(6, F), 10, True, False), Nothing)
            Next
            Ed.MostrarEditor()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Barra de herramientas y opciones"
    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        ' A manual recalculation also re-fits the view.
        Calcular(True)
    End Sub
    Private Sub TSB_Centrar_Click(sender As Object, e As EventArgs) Handles TSB_Centrar.Click
        CentrarDiagrama()
    End Sub
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Close()
    End Sub
    Private Sub TSB_ZoomMas_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMas.Click
        ' Zooming needs an existing view. It steps by 10 over the panel's display rectangle and
        ' repaints.
        If _Vista Is Nothing Then Exit Sub
        _Vista.ZoomMas(P_I.DisplayRectangle, 10)
        P_I.Invalidate()
    End Sub
    Private Sub TSB_ZoomMenos_Click(sender As Object, e As EventArgs) Handles TSB_ZoomMenos.Click
        If _Vista Is Nothing Then Exit Sub
        _Vista.ZoomMenos(P_I.DisplayRectangle, 10)
        P_I.Invalidate()
    End Sub
    ''' <summary> Divisiones de la sección en el cálculo de cada punto </summary>
    Private Sub DivisionesDeCalculoMenuItem_Click(sender As Object, e As EventArgs) Handles DivisionesDeCalculoMenuItem.Click
        Try
            ' The current division count is offered as the default answer.
            Dim Respuesta = _DivisionesSeccion.ToString()
            If MITEVEX.Util.StrInputBox("Nº divisiones de la sección en el cálculo", Respuesta, True, False, "", False, False, False, False) Then
                ' The answer is clamped to at least 1, so 0 or -5 both become 1. A non-numeric
                ' answer makes CInt throw, and the empty Catch leaves the count unchanged. The
                ' recalculation keeps the current view.
                _DivisionesSeccion = Math.Max(CInt(Respuesta), 1)
                Calcular(False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary> Fuerzas en toneladas (T, m·T) o en kN (kN, m·kN) </summary>
    Private Sub UdFuerzaTMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles UdFuerzaTMenuItem.CheckedChanged
        If UdFuerzaTMenuItem.Checked Then
            LNu.Text = "T"
            LMu.Text = "m·T"
        Else
            LNu.Text = "kN"
            LMu.Text = "m·kN"
        End If
        ' Every unit label follows LNu and LMu so all labels agree with the chosen system.
        LLNd.Text = LNu.Text
        LU_2.Text = LNu.Text
        LU_3.Text = LMu.Text
        LMuz.Text = LMu.Text
        ' The column header keeps its text before "(" and swaps the unit. For example, "Nd (kN)"
        ' becomes "Nd (T)".
        LvContorno.Columns(1).Text = LvContorno.Columns(1).Text.Split("("c)(0) & "(" & LNu.Text & ")"
        ' The recalculation re-fits the view after the unit change.
        Calcular(True)
    End Sub
    Private Sub t_x_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_x.KeyPress
        ' Key presses in t_x go through KeyPress_CorrigeComa.
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    ''' <summary> Al volver de otras pantallas (materiales, sección) se refrescan lista y dibujos </summary>
    Private Sub FSolicitacionesNormales_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' On returning to the form the material list is refilled and both panels repainted,
        ' without recalculating.
        RellenaListaMateriales()
        P_I.Invalidate()
        PictSeccion.Invalidate()
    End Sub
#End Region

End Class
