' Handles the main form's drawing area: linking a stress file to a state, switching node-load
' phases, querying the current diagram at a point on a bar, selecting nodes and bars, zooming and
' panning, and drawing the rulers. The members share form state. Estruct holds the structure, its
' collections and its view VA. Fase and Visu hold the current mode. CX and CZ hold the cursor in
' screen pixels, and Aux_1 and Aux_2 hold a stored first point. Zoom, pan and window selection are
' multi-step: handlers set Visu, and each later call to Visualization does one step and moves Visu
' to the next. Rulers are painted into the ImagenX and ImagenY bitmaps, and their picture boxes
' are invalidated so they repaint.
Imports EVROLIN
Imports SL.GlobalVariables
Imports SL.ModGlobal
Imports STR.ModEstructura
Imports STR.Calculo.___Resultados
Imports SW.Utilidades_Formularios.__Menus
Imports SW.Utilidades_Sistema
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports SW.Form.Control
Imports TallaVik.Extensiones

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a state can get a stress file, so type index 0 and a state number above 0 are required.
    ''' With no linked file, a file dialog filtered to .RES asks for one. With a file already
    ''' linked, an input box lets the user edit the name, and clearing it asks whether to unlink.
    ''' Whatever name results is written back to the state, including an empty one after the user
    ''' confirms removal.
    ''' </summary>
    Private Sub TSB_ArchivoEsfuerzos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_ArchivoEsfuerzos.Click

        Try
            If CoHipotesisTipo.SelectedIndex <> 0 Then
                MsgBox("Sólo se puede asociar un archivo de esfuerzos a un estado")
                Exit Sub
            End If

            ' Index 0 of the number combo is not a state, so any value above 0 serves directly as
            ' the key into ColEstados.
            Dim id_estado As Integer = CoHipotesisNumero.SelectedIndex
            If id_estado <= 0 Then
                MsgBox("Seleccione el estado donde desea asociar un archivo de esfuerzos")
                Exit Sub
            End If

            'comprobar si hay archivo asociado
            Dim Nombre_Archivo = Estruct.ColEstados(id_estado).ArchivoEsfuerzos
            If Nombre_Archivo = "" Then
                Nombre_Archivo = MITEVEX.Util.FormAbrirArchivo("Archivo de esfuerzos", "", "*.RES|*.res|", False)
                Refresh()
            Else
                'modificar el existente
                Nombre_Archivo = InputBox("Archivo esfuerzos vinculado:", , Nombre_Archivo)
                ' An empty answer means unlink. Answering No leaves before the assignment, so the
                ' existing link stays unchanged.
                If Nombre_Archivo = "" Then
                    If MsgBox("¿Desea quitar el archivo de esfuerzos?", vbYesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Estruct.ColEstados(id_estado).ArchivoEsfuerzos = Nombre_Archivo

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' FinalizarOpcionesVisualizacion runs every time. The phase change is skipped when the form is
    ''' already in phase NO.
    ''' </summary>
    Private Sub BFinalizar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFinalizar.Click
        Try
            Me.FinalizarOpcionesVisualizacion()
            If Fase = FasesNo.NO Then Exit Sub

            Me.Cambiar_Fase(FasesNo.NO)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Grupos_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TSB_Grupos.MouseDown
        Try
            ' The mouse coordinates are relative to the button, so its left edge is added to place
            ' the menu in TS1 coordinates.
            __Menu.__PopUp(TS1, GruposMenu, e.X + TSB_Grupos.Bounds.Left, e.Y)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a two-click window zoom. The current view VA is cloned into VO, select mode is
    ''' switched off, and Visu is set to ZOOM_Vent1 so the next Visualization call stores the first
    ''' corner.
    ''' </summary>
    Private Sub ZoomVentanaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomVentanaToolStripMenuItem.Click, TS_ZoomVentana.Click
        Try
            If IsNothing(Estruct) Then Exit Sub
            'desactivar todo
            If TS_Seleccionar.Checked = True Then TS_Seleccionar.Checked = False
            Estruct.VO = Estruct.VA.Clonar
            LInfo1.Text = "Seleccione una esquina de la ventana del zoom."
            Visu = VisuNo.ZOOM_Vent1

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub ZoomTodoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomTodoToolStripMenuItem.Click, TS_ZoomTodo.Click
        ZoomTodo()
    End Sub

    ''' <summary>
    ''' The button is hidden first and shown again only when all three conditions hold: the diagram
    ''' phase, a chosen hypothesis, and type index 2 or 3. In every other case it stays hidden.
    ''' </summary>
    Private Sub MostrarBotonRedistr()

        Try
            BRedMomentos.Visible = False
            If Fase <> FasesNo.DIAGR_ESFUERZOS Then Exit Sub
            If CoHipotesisNumero.SelectedIndex <= 0 Then Exit Sub

            Select Case CoHipotesisTipo.SelectedIndex
                Case 2, 3
                    BRedMomentos.Visible = True
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the diagram button caption and also returns it, or returns "" on error. Example: a
    ''' deformada law along Y with a concomitant law gives "Diagrama", a new line, the law name plus
    ''' " Y", a new line, "concomitante de ", a new line, then the concomitant law name.
    ''' </summary>
    Private Function PonerNombreLeyEnBoton() As String
        Try
            Dim texto = Estruct.LeyActualNombre

            If Estruct.LeyActual = LeyNo.DEFORMADA Then
                Select Case Estruct.LeyDeformadaDireccion
                    Case DirXYZ.X : texto += " X"
                    Case DirXYZ.Y : texto += " Y"
                    Case DirXYZ.Z : texto += " Z"
                End Select
            End If

            texto = "Diagrama" & vbNewLine & texto

            ' A LeyConcomitante above 0 means a concomitant law is set.
            If Estruct.LeyConcomitante > 0 Then
                texto += vbNewLine & "concomitante de " & vbNewLine
                texto += Estruct.LeyConcomitanteNombre
            End If
            B_tipos_esf.Text = texto
            Return texto

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try

    End Function

    Private Sub T_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_1.Click

    End Sub

    ''' <summary>
    ''' Both text boxes pass key presses through KeyPress_CorrigeComa. Any error is swallowed so
    ''' typing never raises a dialog.
    ''' </summary>
    Private Sub T_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_1.KeyPress, T_2.KeyPress

        Try
            MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' A new bar number has to refresh the results. Rewriting T_2 fires T_2_TextChanged for the new
    ''' bar. Clearing first guarantees the text really changes, because assigning identical text
    ''' would not raise the event.
    ''' </summary>
    Private Sub T_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_1.TextChanged

        Try
            Dim valor = T_2.Text.A_Double
            T_2.Text = ""
            T_2.Text = Format(valor)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the bar number from T_1 and the position s along that bar from T_2. It clamps s into
    ''' the range 0 to the bar length L, then fills the max and min labels from
    ''' DimeValoresPuntoLeyActual, or shows "--" when that call returns False. Example: a bar of
    ''' length 5 with 7 typed rewrites T_2 to "5", and values are read at s = 5. Rewriting T_2
    ''' re-enters this handler with the in-range value.
    ''' </summary>
    Private Sub T_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_2.TextChanged

        Try
            Dim valor_min, valor_max, longitud_barra As Double
            Dim n_barra = T_1.Text.A_Integer
            ' Bar 0 clears both labels. Any number outside 1 to the bar count then leaves with the
            ' default cursor and computes nothing.
            If n_barra = 0 Then LResultadoMaximo.Text = "" : LResultadoMinimo.Text = ""
            If n_barra <= 0 Or n_barra > Estruct.ColBarras.Count Then
                Cursor.Current = Cursors.Default : Exit Sub
            End If

            longitud_barra = Estruct.ColBarras(n_barra).L

            If T_2.Text.A_Double < 0 Then T_2.Text = "0"
            If T_2.Text.A_Double > longitud_barra Then T_2.Text = Format(longitud_barra)

            Dim s = T_2.Text.A_Double

            Dim unidades = ""
            If DimeValoresPuntoLeyActual(Estruct, n_barra, s, valor_max, valor_min, unidades, "", "") Then
                LResultadoMaximo.Text = Format(valor_max, unidades)
                LResultadoMinimo.Text = Format(valor_min, unidades)
            Else
                LResultadoMaximo.Text = "--"
                LResultadoMinimo.Text = "--"
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

#Region "QuitarCargasNudos"
    ''' <summary>
    ''' Unchecks all six node-load buttons and returns True. On an exception the result is never
    ''' set, so it returns False.
    ''' </summary>
    Private Function QuitarCargasNudos() As Boolean
        Try
            TSB_PX.Checked = False
            TSB_PY.Checked = False
            TSB_PZ.Checked = False
            TSB_MX.Checked = False
            TSB_MY.Checked = False
            TSB_MZ.Checked = False
            QuitarCargasNudos = True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Each of the six load buttons enters its own CARGAR_ phase through Cambiar_Fase.
    ''' </summary>
    Private Sub TSB_PX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_PX.Click
        Cambiar_Fase(FasesNo.CARGAR_PX)
    End Sub

    Private Sub TSB_PY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_PY.Click

        Cambiar_Fase(FasesNo.CARGAR_PY)
    End Sub

    Private Sub TSB_PZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_PZ.Click

        Cambiar_Fase(FasesNo.CARGAR_PZ)
    End Sub

    Private Sub TSB_MX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_MX.Click

        Cambiar_Fase(FasesNo.CARGAR_MX)
    End Sub

    Private Sub TSB_MY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_MY.Click

        Cambiar_Fase(FasesNo.CARGAR_MY)
    End Sub

    Private Sub TSB_MZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_MZ.Click

        Cambiar_Fase(FasesNo.CARGAR_MZ)
    End Sub
#End Region


    ''' <summary>
    ''' The results toolbar is hidden and the info labels are shown while CalcularDiagrama runs. The
    ''' call gets the type and number indexes plus a position taken from the form's left edge and
    ''' its top plus 300. If the calculation throws, the toolbar stays hidden, the labels stay
    ''' visible, and False is returned.
    ''' </summary>
    Private Function DiagramaCalcular() As Boolean
        Try
            TS_Resultados.Visible = False
            LInfo1.Visible = True
            LInfo2.Visible = True
            Estruct.CalcularDiagrama(CoHipotesisTipo.SelectedIndex, CoHipotesisNumero.SelectedIndex, Me.Left, Me.Top + 300)
            TS_Resultados.Visible = True
            LInfo1.Visible = False
            LInfo2.Visible = False
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function



    ''' <summary>
    ''' Asks for confirmation, then removes the selected hypothesis from the collection that matches
    ''' its type. The number combo is refilled with selection 0 whether the user answered Yes or No.
    ''' With no active hypothesis, Exit Try skips the refill and the function returns False.
    ''' </summary>
    Private Function BorrarHipotesisActual() As Boolean
        Try
            Dim ts = CoHipotesisTipo.SelectedIndex
            Dim id = CoHipotesisNumero.SelectedIndex

            If id <= 0 Then
                MsgBox("No hay ninguna hipótesis activa. Seleccione la hipótesis a borrar.")
                Exit Try
            End If

            Dim texto = "¿Desea borrar : " & CoHipotesisTipo.Text
            texto += " nº " & CoHipotesisNumero.Text & " ? "
            If MsgBox(texto, vbYesNo) = MsgBoxResult.Yes Then
                Select Case ts
                    Case TipoHipotesis.ESTADOS : Estruct.ColEstados.Remove(id, Estruct)
                    Case TipoHipotesis.ENVOLVENTE : Estruct.ColEnvol.Remove(id, Estruct)
                    Case TipoHipotesis.CombinacionNormal : Estruct.ColCombi.Remove(id, Estruct)
                    ' Unlike the other three collections, the combination-envelope collection's
                    ' Remove takes only the id.
                    Case TipoHipotesis.ENVOLVENTE_COMBINACION : Estruct.ColCEnvComb.Remove(id)
                End Select
            End If

            Rellena_Estados(Estruct, ts, CoHipotesisNumero, 0)
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Loads can be deleted only from a state, meaning type index 0 and number 1 or more. The count
    ''' returned by BorrarCargasSeleccion is reported, then the view is redrawn. A rejected
    ''' selection returns False.
    ''' </summary>
    Private Function BorrarCargasSelecc() As Boolean
        Try
            Dim no, id As Integer
            no = CoHipotesisNumero.SelectedIndex
            id = CoHipotesisTipo.SelectedIndex
            If id <> 0 Or no < 1 Then
                MsgBox("Seleccione como actual el estado donde están las cargas!!")
                Exit Try
            End If
            Dim cont As Integer
            cont = Estruct.BorrarCargasSeleccion(no)
            MITEVEX.Util.DarMensaje("Borrados " & cont)
            Me.Redibujar()
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    Public Sub VerBarraApoyos(ByVal Valor As Boolean)
        Try
            TS_Apoyos.Visible = Valor
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. ComprobarRegla runs after the 3D view is set so it sees the new axis
    ''' scales, and the redraw comes last.
    ''' </summary>
    Private Function MostrarVista3D() As Boolean
        Try

            Estruct.MostrarPantallaVista3D(P1)
            ComprobarRegla()
            Me.Redibujar()
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

#Region "Dibujar"

    Private Sub Redibujar()

        Try
            Estruct.DibujarTodo(P1, True, TSPB)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

#End Region

#Region "REGLAS"
    ''' <summary>
    ''' The ruler is allowed when at least two of the three 3D axis scales equal 1: X and Y, X and
    ''' Z, or Y and Z. Example: scales 1, 0.5, 1 allow it, while 1, 0.5, 2 do not. When allowed, the
    ''' menu item is enabled and the ruler is switched on if it is off. When not allowed, the ruler
    ''' is switched off and the item is disabled.
    ''' </summary>
    Private Sub ComprobarRegla()
        Dim ReglaPermitida As Boolean

        Try
            If Estruct.VA.escalaX3D = 1 Then
                If Estruct.VA.escalaY3D = 1 Then
                    ReglaPermitida = True
                ElseIf Estruct.VA.escalaZ3D = 1 Then
                    ReglaPermitida = True
                End If
            Else
                If Estruct.VA.escalaY3D = 1 Then
                    If Estruct.VA.escalaZ3D = 1 Then
                        ReglaPermitida = True
                    End If
                End If
            End If

            If ReglaPermitida Then
                ReglaMenuItem.Enabled = True
                If Not ReglaMenuItem.Checked Then
                    Click_On_Ruler()
                End If
            Else
                If ReglaMenuItem.Checked Then
                    Click_On_Ruler()
                End If
                ReglaMenuItem.Enabled = False
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub



    Private Sub Click_On_Ruler()

        ' Toggles by the current check state. Only turning the ruler on triggers a ruler draw.
        Select Case ReglaMenuItem.Checked
            Case False 'Ruler is not checked
                VerRegla(True)
                DibujarRegla()
            Case True 'Ruler is checked
                VerRegla(False)
        End Select
    End Sub

    Private Sub VerRegla(ByVal Valor As Boolean)

        Try
            ReglaMenuItem.Checked = Valor
            ' The menu check follows Valor, but with no structure loaded the panels stay hidden
            ' even when the item shows checked.
            If Estruct Is Nothing Then Valor = False
            PanelReglaSuperior.Visible = Valor
            PanelReglaIzquierda.Visible = Valor
            PanelZoom.Visible = Valor
            Me.Refresh()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws ticks from Desde toward Hasta every Salto pixels, where one step is one world unit.
    ''' Because factor starts at 4, the first tick and every fifth after it are long
    ''' (LongitudLinea), and the rest are half length. Labels depend on the view scale. Above 14.3,
    ''' every tick is labelled, counting by 1. Below 3.3, every second long tick is labelled,
    ''' counting by 10. Otherwise every long tick is labelled, counting by 5. So a label always
    ''' equals its tick count from the start. A negative Salto walks backward and counts the labels
    ''' down.
    ''' </summary>
    Private Function DibujarReglaTramo(ByRef SD As Graphics, _
                                       ByVal Desde As Single, ByVal Hasta As Single, ByVal Salto As Single, _
                                       ByVal Pincel As Drawing.Pen, ByVal FuenteRegla As Font, _
                                       ByVal EsHorizontal As Boolean, _
                                Optional ByVal LongitudLinea As Integer = 8) As Boolean


        Try
            Dim factor, valor_real As Integer
            Dim es_flotante As Boolean = False
            Dim pal_decremento As Integer = 1
            ' With a negative step, pal_decremento flips the sign of each label increment so
            ' values count down from the origin.
            If Salto < 0 Then pal_decremento = -1

            Dim PL = Pens.Red, PR = Pens.Black


            factor = 4
            valor_real = 0
            For i = Desde To Hasta Step Salto
                factor += 1
                If factor = 5 Then
                    factor = 0
                    If EsHorizontal Then
                        SD.DrawLine(Pincel, i, 0, i, LongitudLinea)
                    Else
                        SD.DrawLine(Pincel, 0, i, LongitudLinea, i)
                    End If
                Else
                    If EsHorizontal Then
                        SD.DrawLine(Pincel, i, 0, i, CInt(LongitudLinea / 2))
                    Else
                        SD.DrawLine(Pincel, 0, i, CInt(LongitudLinea / 2), i)
                    End If
                End If

                ' Example at scale 2: ticks are 2 pixels apart, long ticks fall every 5 units, and
                ' labels 0, 10, 20 appear every 10 ticks.
                Select Case Estruct.VA.escalaX
                    Case Is > 14.3
                        If EsHorizontal Then
                            SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, i, LongitudLinea)
                        Else
                            SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, CInt(LongitudLinea / 2), i)
                        End If
                        valor_real += 1 * pal_decremento
                    Case Is < 3.3
                        If factor = 0 Then
                            If Not es_flotante Then
                                If EsHorizontal Then
                                    SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, i, LongitudLinea)
                                Else
                                    SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, CInt(LongitudLinea / 2), i)
                                End If
                                valor_real += 10 * pal_decremento
                                es_flotante = True
                            Else
                                es_flotante = False
                            End If
                        End If
                    Case Else
                        If factor = 0 Then
                            If EsHorizontal Then
                                SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, i, LongitudLinea)
                            Else
                                SD.DrawString(Format(valor_real), FuenteRegla, Pincel.Brush, CInt(LongitudLinea / 2), i)
                            End If
                            valor_real += 5 * pal_decremento
                        End If
                End Select

            Next

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Needs the window menu visible, the ruler checked, a structure loaded and a nonzero scale. A
    ''' scale of 0 would make the step 0, and the loop would never advance. The working-plane origin
    ''' is projected to 2D and converted to a pixel offset C2 inside each ruler. Ticks are drawn
    ''' from C2 to the far edge, and also backward to 0 when the screen origin is positive.
    ''' </summary>
    Private Function DibujarRegla() As Boolean

        Try

            If Not VentanaMenuItem.Visible Then Exit Try
            If Not ReglaMenuItem.Checked Then Exit Try
            If Estruct Is Nothing Then Exit Try
            If Estruct.VA.EscalaX = 0 Then Exit Try


            Dim SD As Drawing.Graphics = Nothing
            Dim Pincel As System.Drawing.Pen
            Dim FuenteRegla As System.Drawing.Font
            Dim Ox, Oy As Single
            Dim Paso As Single

            ImagenX = New Bitmap(PictReglaH.ClientRectangle.Width, PictReglaH.ClientRectangle.Height)
            SD = Graphics.FromImage(ImagenX)
            SD.Clear(Color.White)
            Pincel = New System.Drawing.Pen(Color.Gray)
            FuenteRegla = New System.Drawing.Font("Courier New", 8, System.Drawing.FontStyle.Regular)
            ' A pen width of 0 makes GDI+ draw one-pixel lines.
            Pincel.Width = 0

            ' The plane's fixed coordinate goes in the Y slot for XY, the X slot for YZ and the Z
            ' slot otherwise. The other two slots are 0.
            If Estruct.PlanoTrabajo = PlanosTrabajo.XY Then
                Estruct.VA.Tr_W3D_W2D(0, Estruct.Sesion.CoordenadaFija, 0, Ox, Oy)
            ElseIf Estruct.PlanoTrabajo = PlanosTrabajo.YZ Then
                Estruct.VA.Tr_W3D_W2D(Estruct.Sesion.CoordenadaFija, 0, 0, Ox, Oy)
            Else
                Estruct.VA.Tr_W3D_W2D(0, 0, Estruct.Sesion.CoordenadaFija, Ox, Oy)
            End If

            Paso = Estruct.VA.EscalaX

            ' Example: XsOrigen 100, Ox 2, EscalaX 10 and panel left 30 give C2 = 100 + 20 - 30 -
            ' 1 = 89.
            Dim C2 As Single = CSng(Estruct.VA.XsOrigen + Ox * Estruct.VA.EscalaX) - PanelReglaSuperior.Left - 1

            DibujarReglaTramo(SD, C2, PictReglaH.ClientRectangle.Width, Paso, Pincel, FuenteRegla, True)
            If Estruct.VA.XsOrigen > 0 Then DibujarReglaTramo(SD, C2, 0, -Paso, Pincel, FuenteRegla, True)
            SD.Dispose()

            ImagenY = New Bitmap(PictReglaV.ClientRectangle.Width, PictReglaV.ClientRectangle.Height)
            SD = Graphics.FromImage(ImagenY)
            SD.Clear(Color.White)

            ' The vertical ruler also scales by EscalaX, so both axes share one scale.
            C2 = CSng(Estruct.VA.YsOrigen + Oy * Estruct.VA.EscalaX) - PanelReglaIzquierda.Top - 1
            DibujarReglaTramo(SD, C2, PictReglaV.ClientRectangle.Height, Paso, Pincel, FuenteRegla, False)
            If Estruct.VA.YsOrigen > 0 Then DibujarReglaTramo(SD, C2, 0, -Paso, Pincel, FuenteRegla, False)
            SD.Dispose()
            Pincel.Dispose()
            FuenteRegla.Dispose()

            ' The finished bitmaps sit in ImagenX and ImagenY, and invalidating makes both boxes
            ' repaint.
            PictReglaH.Invalidate()
            PictReglaV.Invalidate()

            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Does one step of the current Visu mode at cursor CX, CZ, with Aux_1 and Aux_2 holding the
    ''' first point. A screen point maps to model units as (pixel - origin) / EscalaX, and EscalaX
    ''' is used for the vertical axis too.
    ''' </summary>
    Private Sub Visualization()

        Try

            Dim ValX1, ValY1, ValX2, ValY2 As Double

            If IsNothing(Estruct) Then Exit Try

            Select Case Visu
                Case VisuNo.PANTALLA_CENTRAR

                    ' With grid alignment on, CX and CZ are snapped before use. After the message
                    ' the origin is still moved to the cursor point and both the view and the
                    ' ruler are redrawn.
                    If TSB_MallaAlinear.Checked Then

                        Estruct.Sesion.Malla.Snap_To_Grid(Estruct, CX, CZ)

                    End If
                    MsgBox("Opción no disponible en 3D.")

                    Estruct.VA.XsOrigen = Me.CX
                    Estruct.VA.YsOrigen = Me.CZ
                    Me.Redibujar()
                    DibujarRegla()

                    LInfo1.Text = ""
                    Me.FinalizarOpcionesVisualizacion()

                ' First corner: the point is stored and the mode advances to ZOOM_Vent2.
                Case VisuNo.ZOOM_Vent1 'Esquina1
                    Me.Aux_1 = CX
                    Me.Aux_2 = CZ
                    Visu = VisuNo.ZOOM_Vent2

                Case VisuNo.ZOOM_Vent2 'Esquina2
                    ' Example: XsOrigen 100 and EscalaX 20 turn corners at pixels 140 and 300 into
                    ' 2 and 10. The second corner's values are passed before the first's.
                    ValX2 = (CX - Estruct.VA.XsOrigen) / Estruct.VA.EscalaX
                    ValX1 = (Me.Aux_1 - Estruct.VA.XsOrigen) / Estruct.VA.EscalaX
                    ValY2 = (CZ - Estruct.VA.YsOrigen) / Estruct.VA.EscalaX
                    ValY1 = (Me.Aux_2 - Estruct.VA.YsOrigen) / Estruct.VA.EscalaX

                    Estruct.ZoomVentana(P1.Width, P1.Height, ValX2, ValX1, ValY2, ValY1, 0)
                    Me.Redibujar()
                    ' The stored corner is reset to 0 once the zoom is applied.
                    Me.Aux_1 = 0
                    Me.Aux_2 = 0
                    Me.FinalizarOpcionesVisualizacion()
                    LInfo1.Text = ""
                    DibujarRegla()

                ' A pan takes two calls. This one stores the start point, and the next one applies
                ' the shift.
                Case VisuNo.PANTALLA_DESPLAZAR_PASO2
                    Me.Aux_1 = CX
                    Me.Aux_2 = CZ
                    LInfo1.Text = "Arrastre hasta la nueva posición"
                    Visu = VisuNo.PANTALLA_DESPLAZAR

                ' The origin moves by the pixel delta. Example: start (200, 150) and end (260,
                ' 120) move it by +60 and -30. Visu returns to PASO2 so the next call begins a new
                ' drag.
                Case VisuNo.PANTALLA_DESPLAZAR

                    ' Pulsar y Arrastrar
                    Me.Estruct.VA.XsOrigen += (CX - Me.Aux_1)
                    Me.Estruct.VA.YsOrigen += (CZ - Me.Aux_2)
                    Visu = VisuNo.PANTALLA_DESPLAZAR_PASO2
                    LInfo1.Text = ""
                    Redibujar()
                    DibujarRegla()

                ' A click on a node, or failing that a bar, toggles it and ends the mode.
                ' Otherwise the click becomes the first corner of a selection window.
                Case VisuNo.SELEC_W 'Selección por Ventana

                    If SelNudosPuntero() Then
                        Redibujar()
                        FinalizarOpcionesVisualizacion()
                        Exit Try
                    End If

                    If SelBarrasPuntero() Then
                        Redibujar()
                        FinalizarOpcionesVisualizacion()
                        Exit Try
                    End If
                    Me.Aux_1 = CX
                    Me.Aux_2 = CZ

                    Visu = VisuNo.SELEC_W_Paso2

                Case VisuNo.SELEC_W_Paso2
                    ValX2 = (CX - Estruct.VA.XsOrigen) / Estruct.VA.EscalaX
                    ValY2 = (CZ - Estruct.VA.YsOrigen) / Estruct.VA.EscalaX
                    ValX1 = (Me.Aux_1 - Estruct.VA.XsOrigen) / Estruct.VA.EscalaX
                    ValY1 = (Me.Aux_2 - Estruct.VA.YsOrigen) / Estruct.VA.EscalaX

                    ' Bars and nodes are selected with the same rectangle. When a selection call
                    ' returns False, CheckSiHaySeleccion recomputes that collection's flag.
                    If Not Estruct.ColBarras.SeleccionarW(Estruct, ValX1, ValY1, ValX2, ValY2) Then Estruct.ColBarras.CheckSiHaySeleccion()
                    If Not Estruct.ColNudos.SELECCIONAR_W(ValX1, ValY1, ValX2, ValY2) Then Estruct.ColNudos.CheckSiHaySeleccion()

                    Redibujar()

                    FinalizarOpcionesVisualizacion()

                ' These two modes do nothing in this method.
                Case VisuNo.SELECC_BARRA_CON_NBARRA

                Case VisuNo.SELEC_BARRA_WINDOWS

            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps asking for bar numbers. Each visible bar has its selection toggled and only that bar
    ''' is redrawn on P1. A number of 0 or less, or one above the bar count, ends the loop. Visu is
    ''' left at SELECC_BARRA_CON_NBARRA, which Visualization ignores.
    ''' </summary>
    Private Sub SelNumeroBarra()
        Try
            If IsNothing(Estruct) Then Exit Sub

            Dim Resp As String
            Dim NBarra As Integer

            Dim Selec As Boolean


            Visu = VisuNo.SELECC_BARRA_CON_NBARRA
            Do
                Resp = InputBox("Nº de la BARRA:")
                NBarra = Resp.A_Integer

                Select Case NBarra
                    Case Is <= 0, Is > Estruct.ColBarras.Count
                        Exit Do
                End Select

                If Estruct.Barra_EstaVisible(NBarra) Then
                    Selec = Estruct.ColBarras(NBarra).Selected

                    Select Case Selec
                        Case False
                            ' Adding a selection sets Hay_seleccion directly. Removing one has
                            ' CheckSiHaySeleccion recompute it, since other bars may still be
                            ' selected.
                            Estruct.ColBarras.Hay_seleccion = True
                            Estruct.ColBarras(NBarra).Selected = True

                        Case True
                            Estruct.ColBarras(NBarra).Selected = False
                            Estruct.ColBarras.CheckSiHaySeleccion()

                    End Select

                    Dim gp As Graphics = P1.CreateGraphics
                    Estruct.DibujarBarra(gp, NBarra, False, False, False, False, False)
                    gp.Dispose()
                Else
                    MsgBox("La barra no puede ser seleccionada ya que " & _
                           "no está presente en la vista actual")
                End If
            Loop
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Hit-tests the cursor against nodes on the plane at the session's fixed coordinate, toggles
    ''' the node hit, and redraws it with the selection pen or the normal node pen. Returns True on
    ''' a hit and False otherwise, which lets Visualization try bars next. SegundoClick is never
    ''' set, so it is passed as False.
    ''' </summary>
    Private Function SelNudosPuntero() As Boolean

        Try
            Dim Nudo As Integer
            Dim SegundoClick As Boolean

            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, 0) Then

                Select Case Estruct.ColNudos(Nudo).Selected
                    Case False 'NO ESTÁ SELECCIONADO

                        Estruct.ColNudos(Nudo).Selected = True
                        Estruct.ColNudos.Hay_seleccion = True

                        Dim gp As Graphics = P1.CreateGraphics
                        Estruct.DibujarNudo(gp, Nudo, True, _
                                            SegundoClick, Estruct.Sesion.PlumaSeleccion, False, False, 0, False)
                        gp.Dispose()

                    Case True 'ESTÁ SELECCIONADO

                        Estruct.ColNudos(Nudo).Selected = False
                        Estruct.ColNudos.CheckSiHaySeleccion()

                        Dim gp As Graphics = P1.CreateGraphics
                        Estruct.DibujarNudo(gp, Nudo, True, _
                                            SegundoClick, Estruct.Sesion.PlumaNudos, False, False, 0, False)
                        gp.Dispose()

                End Select

                Return True

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Same toggle as for nodes, but for bars. The bar is redrawn with the session's DibujarBarras
    ''' setting whatever its new state.
    ''' </summary>
    Private Function SelBarrasPuntero() As Boolean

        Try
            Dim Barra As Integer

            If Estruct.Pointer_On_Member(Barra, CX, CZ, 0) Then

                Select Case Estruct.ColBarras(Barra).Selected
                    Case False

                        Estruct.ColBarras(Barra).Selected = True
                        Estruct.ColBarras.Hay_seleccion = True

                    Case True

                        Estruct.ColBarras(Barra).Selected = False
                        Estruct.ColBarras.CheckSiHaySeleccion()
                End Select

                Dim gp As Graphics = P1.CreateGraphics
                Estruct.DibujarBarra(gp, Barra, _
                                                        Estruct.Sesion.DibujarBarras, False, False, False, False)
                gp.Dispose()

                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try

    End Function


    ''' <summary>
    ''' The menu item and the toolbar button share this redraw.
    ''' </summary>
    Private Sub RedibujarMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedibujarMenuItem.Click, TS_Redibujar.Click
        Redibujar()
    End Sub

End Class
