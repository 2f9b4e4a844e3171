' Event handlers for a form that keeps a grid of load rows, draws a selectable diagram in the
' picture box P_I, and lists the materials in z_Materiales. Editing a grid row runs ComprobarFila,
' which fills that row's derived columns, colours the row and raises _HayCambiosEnAcciones, the
' flag that lets AsignarAcciones rebuild z_Acciones from the grid. Mouse handlers either pan the
' shared view _Vista (hand tool) or turn the cursor position into diagram values for the readout.
' Scroll bars, text boxes and combos write into one another and end in Calcular, CALC_GEN or
' CorregirDiagrama, followed by P_I.Invalidate, so the chain of TextChanged events sets when each
' recalculation runs.
Imports System.Drawing.Printing
Imports System.Math
Imports System.Drawing.Drawing2D
Imports TallaVik.Extensiones
Imports System.Windows.Forms
Imports System.Drawing
Imports SL.Dibujo
Imports JaldaFen.ELU

Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

#Region "Variables privadas"


    'X e Z del origen de coordenadas inicial del usuario


    'Valores correspondientes a la posición del ratón sobre el diagrama

#End Region

#Region "Controles"

#End Region

    ''' <summary>
    ''' GirarSeccion takes an increment rather than a final angle, as TST_Giro_KeyDown shows when it
    ''' passes target minus GiroAplicadoGrados, so each click turns the section a further 5 degrees
    ''' in the negative sense.
    ''' </summary>
    Private Sub TSB_GirarMenos_Click(sender As Object, e As EventArgs) Handles TSB_GirarMenos.Click
        Try
            GirarSeccion(-5)
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes columns 3 to 5 of one grid row from columns 0 to 2 and sets the row's text colour
    ''' from those values and from the coefficient in column 6.
    ''' </summary>
    Public Function ComprobarFila(ByVal Fila As Integer) As Boolean
        Try
            ' The flag is raised before any value is read, so even a row that fails below still
            ' makes AsignarAcciones re-read the grid.
            _HayCambiosEnAcciones = True
            Dim Dat As Double

            ' COMPROBACION COMPRESIÓN PURA
            Dim Nd = StrGr.StrGr.ValorD(0, Fila)
            Dim Md = StrGr.StrGr.ValorD(1, Fila)
            Dim LdN = StrGr.StrGr.ValorD(2, Fila)
            ' Resultant of the two moment columns: Md = 3 and LdN = 4 give ExcC = 5.
            Dim ExcC = Sqrt(Md ^ 2 + LdN ^ 2)
            Dim AngC As Double = 0
            ' Angle of the resultant measured from the column-1 axis. LdN = 0 gives 0 even when Md
            ' is also 0, and Md = 0 gives 90 degrees. Otherwise Atan keeps the result between -90
            ' and 90, so Md = -3, LdN = 4 gives -53.13 and not 126.87.
            If LdN = 0 Then
                AngC = 0
            ElseIf Md = 0 Then
                AngC = PI / 2
            Else
                AngC = Atan(LdN / Md)
            End If

            AngC = AngC * 180 / PI
            ' Format returns text that is turned back into a Double on assignment, which rounds
            ' the stored value to two decimals: 5.12345 becomes 5.12.
            ExcC = Format(ExcC, "0.00")
            AngC = Format(AngC, "0.00")
            StrGr.StrGr(3, Fila).Value = ExcC
            StrGr.StrGr(4, Fila).Value = AngC
            Dim color1 As Color = Color.Black

            ' A zero axial value would divide by zero, so the ratio cell is cleared instead.
            If Nd = 0 Then
                StrGr.StrGr(5, Fila).Value = Nothing
            Else
                ' Ratio of resultant moment to axial value. The row turns blue only when Nd is
                ' positive and the ratio is below 0.02 or below LCantoTotal/2000. With LCantoTotal
                ' = 50 the second limit is 0.025, so a ratio of 0.021 turns the row blue. A
                ' negative Nd gives a negative ratio that passes both limits, and the Nd > 0 check
                ' is what keeps such rows black.
                Dat = ExcC / Nd
                Dim CantoMinimo = A_Double(LCantoTotal.Text, False)
                If Dat < 0.02 Or Dat < (CantoMinimo / 100 / 20) Then
                    If Nd > 0 Then
                        color1 = Color.Blue
                    End If
                End If
                ' "0.00##" keeps between two and four decimals: 0.123456 becomes 0.1235 and 0.5
                ' becomes 0.50.
                Dat = Format(Dat, "0.00##")
                StrGr.StrGr(5, Fila).Value = Dat
            End If
            ' Column 6 is never written here. An empty or non-numeric value leaves the colour as
            ' it is. A value below 1 is tested after the blue rule, so red wins when both apply.
            If StrGr.StrGr(6, Fila).Value IsNot Nothing Then
                Dim TextoCoeficiente = StrGr.StrGr(6, Fila).Value.ToString
                If TextoCoeficiente = "" Then
                ElseIf IsNumeric(TextoCoeficiente) Then
                    Dim Coeficiente = CDbl(TextoCoeficiente)
                    'Si hay rotura pintar toda la fila en rojo
                    If Coeficiente < 1.0 Then
                        color1 = Color.Red
                    End If
                End If
            End If
            ' One colour is set for the whole row on each pass, so a row that no longer meets any
            ' rule goes back to black.
            StrGr.StrGr.Rows(Fila).DefaultCellStyle.ForeColor = color1

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Function
    ''' <summary>
    ''' Only the edited row is recomputed. Other rows keep the values and colours from their own
    ''' last edit.
    ''' </summary>
    Private Sub StrGr_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGr.CellEndEdit
        ComprobarFila(e.RowIndex)

    End Sub

    ''' <summary>
    ''' Copies the grid into z_Acciones, but only when some row has been checked since the flag was
    ''' last cleared. Fields M and Ro come from columns 3 and 4, which are the resultant and angle
    ''' that ComprobarFila writes.
    ''' </summary>
    Private Function AsignarAcciones() As Boolean
        Try
            If Not _HayCambiosEnAcciones Then Return True
            Dim NumFilas As Integer = StrGr.StrGr.Rows.Count
            Dim ic As Integer
            ' The array gets one element per grid row, but the loop below stops one row short. The
            ' last element therefore keeps what Preserve carried over, or default values if it is
            ' new.
            ReDim Preserve z_Acciones(0 To NumFilas - 1)

            For ic = 0 To NumFilas - 2
                z_Acciones(ic).N = StrGr.StrGr.ValorD(0, ic)
                z_Acciones(ic).M_y = StrGr.StrGr.ValorD(1, ic)
                z_Acciones(ic).M_z = StrGr.StrGr.ValorD(2, ic)

                z_Acciones(ic).M = StrGr.StrGr.ValorD(3, ic)
                z_Acciones(ic).Ro = StrGr.StrGr.ValorD(4, ic)
            Next
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Writing t_x raises TDistGFN_TextChanged, which recalculates only while RaXfn is checked.
    ''' </summary>
    Private Sub SC_Xfn_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC_Xfn.Scroll
        Try
            t_x.Text = Format(SC_Xfn.Value, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hand-tool panning: the press point and the view origin at that moment are stored, so that
    ''' later moves offset from this fixed start and do not pile up.
    ''' </summary>
    Private Sub P_I_MouseDown(sender As Object, e As MouseEventArgs) Handles P_I.MouseDown
        Try
            If TSB_Mano.Checked Then
                _MoviendoGrafico = True
                _Origen = e.Location
                _X_O_Ini = _Vista.XsOrigen
                _Z_O_Ini = _Vista.YsOrigen
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the final offset, as MouseMove does, and ends the drag. A release without a prior
    ''' press in hand mode does nothing.
    ''' </summary>
    Private Sub P_I_MouseUp(sender As Object, e As MouseEventArgs) Handles P_I.MouseUp
        Try
            If TSB_Mano.Checked Then
                If _MoviendoGrafico Then
                    Dim Dx As Integer = e.X - _Origen.X
                    Dim Dz As Integer = e.Y - _Origen.Y
                    _Vista.XsOrigen = _X_O_Ini + Dx
                    _Vista.YsOrigen = _Z_O_Ini + Dz
                    _MoviendoGrafico = False
                    P_I.Invalidate()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With the hand tool active, a drag shifts the origin by the cursor's total displacement. For
    ''' example, origin (100, 50), press at (10, 10) and cursor at (30, 5) give origin (120, 45).
    ''' Without the hand tool, the cursor is read as a diagram point.
    ''' </summary>
    Private Sub P_I_MouseMove(sender As Object, e As MouseEventArgs) Handles P_I.MouseMove


        Try

            If TSB_Mano.Checked Then
                'Mover la imagen
                If _MoviendoGrafico Then
                    Dim Dx As Integer = e.X - _Origen.X
                    Dim Dz As Integer = e.Y - _Origen.Y
                    _Vista.XsOrigen = _X_O_Ini + Dx
                    _Vista.YsOrigen = _Z_O_Ini + Dz
                    P_I.Invalidate()
                End If

            Else
                'Obtener valor del momento que soporta la sección.
                'Segun la curva tensión-deformación del hormigón
                'del que se haya seleccionado.
                'Calcular el valor del momento correspondiente al mouse
                Dim Teta = A_Double(TTeta.Text, False)
                Dim CortanteBetaK = (Not UdFuerzaTMenuItem.Checked)

                Select Case _TipoDiagrama
                    Case TipoDiagrama.NoEsviadoMuy, TipoDiagrama.NoEsviadoMuz   'No esviado
                        Dim Mu_Momento As Boolean
                        If _TipoDiagrama = TipoDiagrama.NoEsviadoMuy Then
                            Mu_Momento = True
                        Else
                            Mu_Momento = False
                        End If
                        Dim x_raw, z_raw As Single
                        ' Converts the pixel position into diagram coordinates. The horizontal
                        ' value is taken as the axial value N and the vertical value as the moment
                        ' M.
                        _Vista.Tr_SCREEN_W2D(e.X, e.Y, x_raw, z_raw)
                        Dim x = x_raw
                        Dim z = z_raw
                        Dim N As Double = x
                        Dim M As Double = z
                        _Nd_Raton = N
                        _Md_Raton = M
                        _Nu_Raton = N

                        ' The moment is passed with its sign flipped, and the axis flag picks the
                        ' Muy or Muz curve. _XFN_Raton is sent into the call and rounded
                        ' afterwards, to between two and four decimals.
                        _Myu_Raton = InterpolaOrdenada(N, Mu_Momento, -M, _XFN_Raton)
                        _XFN_Raton = Format(_XFN_Raton, "0.00##")

                        ' Repainting lets the paint code show the updated cursor values.
                        P_I.Invalidate()
                    ' The moment-curvature diagram only records the cursor coordinates. No curve
                    ' is interpolated.
                    Case TipoDiagrama.MomentoCurvatura
                        Dim x_raw, z_raw As Single
                        _Vista.Tr_SCREEN_W2D(e.X, e.Y, x_raw, z_raw)
                        Dim x = x_raw
                        Dim z = z_raw
                        Dim N As Double = x
                        Dim M As Double = z
                        _Nd_Raton = N
                        _Md_Raton = M
                        _Nu_Raton = N
                        P_I.Invalidate()
                    ' The skewed and horizontal-section diagrams do not track the cursor.
                    Case TipoDiagrama.Esviado3D
                    Case TipoDiagrama.EsviadoPlano
                    Case TipoDiagrama.CorteHorizontal
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The split button and its menu item share this handler and print without preview. The preview
    ''' item below passes True instead.
    ''' </summary>
    Private Sub TSB_ImprimirDiagrama_ButtonClick(sender As Object, e As EventArgs) Handles TSB_ImprimirDiagrama.ButtonClick, TSB_DiagramaImprimir.Click
        ImprimirDiagrama(False)
    End Sub

    Private Sub TSB_DiagramaVistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaVistaPrevia.Click
        ImprimirDiagrama(True)
    End Sub

    ''' <summary>
    ''' The printer settings object is created on first use and kept in a field, so the printer
    ''' chosen here is the one used by later prints of the diagram.
    ''' </summary>
    Private Sub TSB_DiagramaImpresora_Click(sender As Object, e As EventArgs) Handles TSB_DiagramaImpresora.Click
        Try
            If _ImpresoraDiagrama Is Nothing Then
                _ImpresoraDiagrama = New PrinterSettings
            End If
            MITEVEX.Impresora.Mostrar(_ImpresoraDiagrama)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_CopiarDibujo_Click(sender As Object, e As EventArgs) Handles TSB_CopiarDibujo.Click
        Try
            ' The diagram is redrawn into an off-screen bitmap the size of the picture box, on
            ' white, and that bitmap is what reaches the clipboard.
            ' The bitmap is not disposed: the clipboard may keep it and hand it out on a paste.
            Dim CopiaBitmapDiagrama = New Bitmap(P_I.Width, P_I.Height)
            Using g As Graphics = Graphics.FromImage(CopiaBitmapDiagrama)
                g.Clear(Color.White)
                DibujarDiagrama(g, False, _Vista, False, True)
            End Using

            Clipboard.SetImage(CopiaBitmapDiagrama)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Both text boxes share this handler. Only the box that matches the selected radio button
    ''' triggers CALC_GEN, so text written into the inactive box does not recalculate. Nothing runs
    ''' until a section exists.
    ''' </summary>
    Private Sub TDistGFN_TextChanged(sender As Object, e As EventArgs) Handles TDistGFN.TextChanged, t_x.TextChanged
        Try
            If z_Seccion Is Nothing Then Exit Sub
            If RaXfn.Checked Then
                If sender Is t_x Then CALC_GEN(Nothing)
            Else
                If sender Is TDistGFN Then CALC_GEN(Nothing)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Both radio buttons raise this handler on a switch, one when it unchecks and one when it
    ''' checks. Each run sets the state fully from the Checked values, so running twice does no
    ''' harm.
    ''' </summary>
    Private Sub RaDGfn_CheckedChanged(sender As Object, e As EventArgs) Handles RaDGfn.CheckedChanged, RaXfn.CheckedChanged
        Try
            t_x.Enabled = RaXfn.Checked
            TDistGFN.Enabled = RaDGfn.Checked
            SC_Xfn.Visible = RaXfn.Checked
            SC_DGF.Visible = RaDGfn.Checked
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The scroll value is negated before it is shown, so a scroll position of 30 writes -30 into
    ''' TDistGFN. That write then triggers TDistGFN_TextChanged.
    ''' </summary>
    Private Sub SC_DGF_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC_DGF.Scroll
        Try
            TDistGFN.Text = Format(-SC_DGF.Value, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter applies the typed angle as an absolute value by rotating only the difference: with 10
    ''' already applied, typing 30 rotates by 20.
    ''' </summary>
    Private Sub TST_Giro_KeyDown(sender As Object, e As KeyEventArgs) Handles TST_Giro.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    Dim Valor = A_Double(TST_Giro.Text, False)
                    Dim valoryaAplicado = z_Seccion.GiroAplicadoGrados
                    Dim delta = Valor - valoryaAplicado
                    GirarSeccion(delta)
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Text written while the box is disabled or hidden does not recalculate. The two skewed
    ''' diagram types recalculate through CALC_GEN, and every other type through Calcular(False).
    ''' </summary>
    Private Sub TTeta_TextChanged(sender As Object, e As EventArgs) Handles TTeta.TextChanged
        Try
            If TTeta.Enabled And TTeta.Visible Then
                If _TipoDiagrama = TipoDiagrama.Esviado3D Or _TipoDiagrama = TipoDiagrama.EsviadoPlano Then
                    CALC_GEN(Nothing)
                Else
                    Calcular(False)
                End If

            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Writing TTeta chains into TTeta_TextChanged, which does the recalculation.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Try
            TTeta.Text = Format(HScrollBar1.Value, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same angle rules as in ComprobarFila, with up to two optional decimals: Muy = 1 and Muz = 1
    ''' give 45, and Muz = 0 gives 0 whatever Muy is.
    ''' </summary>
    Private Sub P_Muy_TextChanged(sender As Object, e As EventArgs) Handles P_Muz.TextChanged, P_Muy.TextChanged
        Try
            Dim Angn As Double = 0
            Dim mu As Double = A_Double(P_Muy.Text, False)
            Dim mv As Double = A_Double(P_Muz.Text, False)
            If mv = 0 Then
                Angn = 0
            ElseIf mu = 0 Then
                Angn = PI / 2
            Else
                Angn = Atan(mv / mu)
            End If
            Angn = Angn * 180 / PI
            LRo.Text = Format(Angn, "0.##")

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The previous type is saved before it is overwritten, because the skewed cases below check
    ''' it. The tracking button, the moment-curvature group and the continue menu item are hidden
    ''' first, and each case shows again only what it needs.
    ''' </summary>
    Private Sub CoTipoDibujo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoDibujo.SelectedIndexChanged
        Try
            _TipoDiagramaAnterior = _TipoDiagrama
            Dim EsDiagramaEsviado As Boolean = False
            Dim MostrarMu As Boolean = False
            Dim MostrarNd As Boolean = False
            Dim EsDiagramaXFN As Boolean
            TSB_Seguimiento.Visible = False
            GrMomentosCurvatura.Visible = False
            ContinuarCalculandoRoturaMenuItem.Visible = False


            Select Case CoTipoDibujo.SelectedIndex
                Case 0 'Diag. No Esviado Muy
                    _TipoDiagrama = TipoDiagrama.NoEsviadoMuy
                    _Vista.tipo = __Vista.TiposVista.Planta
                    EsDiagramaXFN = True
                    BPuntosPrincipales.Visible = True
                    TSB_Seguimiento.Visible = True

                Case 1  'Diag. No Esviado MuZ
                    _TipoDiagrama = TipoDiagrama.NoEsviadoMuz
                    _Vista.tipo = __Vista.TiposVista.Planta
                    EsDiagramaXFN = True
                    BPuntosPrincipales.Visible = True
                    TSB_Seguimiento.Visible = True

                Case 2 'Diag. 3D
                    _TipoDiagrama = TipoDiagrama.Esviado3D
                    EsDiagramaEsviado = True
                    VistaSegunBarras()
                    BPuntosPrincipales.Visible = True

                Case 3 'Planos laterales
                    _TipoDiagrama = TipoDiagrama.EsviadoPlano
                    MostrarMu = True
                    EsDiagramaEsviado = True
                    VistaSegunBarras()
                    BPuntosPrincipales.Visible = True

                Case 4  'Cortes horizontales
                    _TipoDiagrama = TipoDiagrama.CorteHorizontal
                    MostrarNd = True
                    EsDiagramaEsviado = True
                    VistaSegunBarras()
                    BPuntosPrincipales.Visible = True

                Case 5 'Momento curvatura
                    _TipoDiagrama = TipoDiagrama.MomentoCurvatura
                    _Vista.tipo = __Vista.TiposVista.Planta


                    ' Writing TTeta raises TTeta_TextChanged, which recalculates at once if the
                    ' box is enabled and visible. That happens before the Calcular call at the end
                    ' of this handler.
                    TTeta.Text = "0"
                    EsDiagramaXFN = True
                    MostrarNd = True
                    BPuntosPrincipales.Visible = False
                    GrMomentosCurvatura.Visible = True
                    TSB_Seguimiento.Visible = True
                    ContinuarCalculandoRoturaMenuItem.Visible = True

            End Select

            ' Indexes 0, 1 and 5 always pass True to Calcular. A skewed type passes True only when
            ' it is entered from a non-skewed type, so switching between skewed types passes
            ' False. An index outside 0 to 5 leaves _TipoDiagrama as it was and passes False.
            If EsDiagramaEsviado Then
                Select Case _TipoDiagramaAnterior
                    Case TipoDiagrama.NoEsviadoMuy, TipoDiagrama.NoEsviadoMuz, TipoDiagrama.MomentoCurvatura
                        EsDiagramaXFN = True
                End Select
            End If


            HS1.Visible = EsDiagramaEsviado
            VS1.Visible = EsDiagramaEsviado

            TSL_Mu.Visible = MostrarMu
            TSL_Mu1.Visible = MostrarMu
            TST_Mu.Visible = MostrarMu
            LNd.Visible = MostrarNd
            LLNd.Visible = MostrarNd
            TNd.Visible = MostrarNd
            Calcular(EsDiagramaXFN)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Sets _Vista to a plan view aimed by the two scroll bars. Only upper limits are applied, 360
    ''' for longitude and 90 for latitude, and the tooltips show the values rounded to whole
    ''' degrees.
    ''' </summary>
    Private Function VistaSegunBarras() As Boolean
        Try
            _Vista.tipo = __Vista.TiposVista.Planta

            'Cuando trabajo con vistas estandar que no dependen de
            'un punto de vista situado en las barras, el angulo omega debe
            'permanecer por debajo de 360 grados
            Dim longitud_gra As Double = Min(HS1.Value, 360)
            Dim latitud_gra As Double = Min(VS1.Value, 90)
            _Vista.longitud_gra = longitud_gra
            _Vista.latitud_gra = latitud_gra
            ToolTip1.SetToolTip(VS1, "φ " & Format(latitud_gra, "0") & "º")
            ToolTip1.SetToolTip(HS1, "ω " & Format(longitud_gra, "0º"))

            _Vista.Calcular()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Both scroll bars share this handler, so either one re-aims the view and repaints it without
    ''' recalculating the diagram.
    ''' </summary>
    Private Sub VS1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HS1.Scroll, VS1.Scroll
        Try
            VistaSegunBarras()
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each step multiplies the vertical scale by 1.1, and the matching Menos button divides by
    ''' 1.1. One click of each returns the scale to its start, apart from floating-point rounding.
    ''' </summary>
    Private Sub TSB_EscalaVMax_Click(sender As Object, e As EventArgs) Handles TSB_EscalaVMax.Click
        Try
            _Vista.EscalaZ = _Vista.EscalaZ * 1.1
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Horizontal counterpart of the vertical scale step, using the same factor of 1.1.
    ''' </summary>
    Private Sub TSB_EscalaHMas_Click(sender As Object, e As EventArgs) Handles TSB_EscalaHMas.Click
        Try
            _Vista.EscalaX = _Vista.EscalaX * 1.1
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_EscalaHMenos_Click(sender As Object, e As EventArgs) Handles TSB_EscalaHMenos.Click
        Try
            _Vista.EscalaX = _Vista.EscalaX / 1.1
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_EscalaVMenos_Click(sender As Object, e As EventArgs) Handles TSB_EscalaVMenos.Click
        Try
            _Vista.EscalaZ = _Vista.EscalaZ / 1.1
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The plus and minus keys step the value by 1, and the typed character is suppressed so it
    ''' never reaches the box. The changed text then runs CorregirDiagrama through
    ''' TST_Mu_TextChanged.
    ''' </summary>
    Private Sub TST_Mu_KeyDown(sender As Object, e As KeyEventArgs) Handles TST_Mu.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Oemplus
                    TST_Mu.Text = Format(A_Integer(TST_Mu.Text, False) + 1, "")
                    e.Handled = True
                    e.SuppressKeyPress = True
                Case Keys.OemMinus
                    TST_Mu.Text = Format(A_Integer(TST_Mu.Text, False) - 1, "")
                    e.Handled = True
                    e.SuppressKeyPress = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The diagram is adjusted and repainted without a full Calcular.
    ''' </summary>
    Private Sub TST_Mu_TextChanged(sender As Object, e As EventArgs) Handles TST_Mu.TextChanged
        Try
            CorregirDiagrama()
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An entry that CInt cannot convert throws, and the empty Catch swallows it.
    ''' _DivisionesCuadrante then keeps its old value and no recalculation runs.
    ''' </summary>
    Private Sub MenuNumDivisiones_Click(sender As Object, e As EventArgs) Handles MenuNumDivisiones.Click
        Try
            Dim srespuesta = _DivisionesCuadrante.ToString()
            If MITEVEX.Util.StrInputBox("Nº divisiones verticales de cada cuadrante", srespuesta, True, False, "", False, False, False, False) Then
                _DivisionesCuadrante = CInt(srespuesta)
                Calcular(False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same key stepping as TST_Mu, but in steps of 100.
    ''' </summary>
    Private Sub TNd_KeyDown(sender As Object, e As KeyEventArgs) Handles TNd.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Oemplus
                    TNd.Text = Format(A_Integer(TNd.Text, False) + 100, "")
                    e.Handled = True
                    e.SuppressKeyPress = True
                Case Keys.OemMinus
                    TNd.Text = Format(A_Integer(TNd.Text, False) - 100, "")
                    e.Handled = True
                    e.SuppressKeyPress = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TNd_TextChanged(sender As Object, e As EventArgs) Handles TNd.TextChanged
        Try
            CorregirDiagrama()
            P_I.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A full recalculation follows every change of situation.
    ''' </summary>
    Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
        Try
            z_Situacion = BelreMex.EHE08.TipoSituacionDelCombo(CoSituacion)        'Tomo la situación seleccionada
            CALC_GEN(Nothing)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The list is rebuilt after the materials dialog closes, so added or renamed materials appear.
    ''' </summary>
    Private Sub LMateriales_Click(sender As Object, e As EventArgs) Handles LMateriales.Click
        Try
            z_Materiales.MostrarPantallaDefinirMateriales(Nothing)

            RellenaListaMateriales()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Materials are numbered from 1 to Count, and that number goes in the first column, where
    ''' BMaterial_Click reads it back to find the material. Concrete under ACI318_19 is coded "C" or
    ''' "RC", and under any other code "HO" or "HA". Types that include passive reinforcement add
    ''' the steel name to the description. A type not listed below leaves the Tipo column empty.
    ''' </summary>
    Private Function RellenaListaMateriales() As Boolean
        Try
            LvMateriales.Items.Clear()
            Dim num1 As Integer = z_Materiales.Count
            For Cmat As Integer = 1 To num1
                Dim lvi As New ListViewItem(Cmat.ToString)

                Dim Tipo As String = ""
                Dim Descrip = z_Materiales(Cmat).Nombre
                Select Case z_Materiales(Cmat).Tipo
                    Case BelreMex.CMaterial.TipoMaterial.Acero
                        Tipo = "AE"
                    Case BelreMex.CMaterial.TipoMaterial.ArmaduraActiva
                        Tipo = "Arm.activa"
                    Case BelreMex.CMaterial.TipoMaterial.ArmaduraPasiva
                        Tipo = "Arm.pasiva"
                        Descrip = Descrip & " - " & z_Materiales(Cmat).AceroPasivo.Denominacion
                    Case BelreMex.CMaterial.TipoMaterial.Hormigon
                        Select Case z_Materiales(Cmat).Norma
                            Case BelreMex.CMaterial.Normativas.ACI318_19
                                Tipo = "C"
                                Descrip = Descrip & " - " & z_Materiales(Cmat).HormigonAci.Denominacion
                            Case Else
                                Tipo = "HO"
                                Descrip = Descrip & " - " & z_Materiales(Cmat).Hormigon.Denominacion
                        End Select
                    Case BelreMex.CMaterial.TipoMaterial.HormigonArmado
                        Select Case z_Materiales(Cmat).Norma
                            Case BelreMex.CMaterial.Normativas.ACI318_19
                                Tipo = "RC"
                                Descrip = Descrip & " - " & z_Materiales(Cmat).HormigonAci.Denominacion
                                Descrip = Descrip & " - " & z_Materiales(Cmat).AceroPasivo.Denominacion
                            Case Else
                                Tipo = "HA"
                                Descrip = Descrip & " - " & z_Materiales(Cmat).Hormigon.Denominacion
                                Descrip = Descrip & " - " & z_Materiales(Cmat).AceroPasivo.Denominacion
                        End Select

                    Case BelreMex.CMaterial.TipoMaterial.Otro
                        Tipo = "Otro"
                End Select
                lvi.SubItems.Add(Tipo)
                lvi.SubItems.Add(Descrip)
                LvMateriales.Items.Add(lvi)
            Next
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Only the first selected item is used. Its first-column text is turned back into the 1-based
    ''' index that RellenaListaMateriales wrote.
    ''' </summary>
    Private Sub BMaterial_Click(sender As Object, e As EventArgs) Handles BMaterial.Click
        Try
            If LvMateriales.SelectedItems.Count > 0 Then
                Dim CMat As Integer = A_Integer(LvMateriales.SelectedItems(0).Text, False)
                z_Materiales(CMat).MostrarPantallaEditar()
            Else
                MITEVEX.Util.DarMensaje("Seleccione material")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
