' Lets the user edit a 3D view projection on a working copy (VFF) of the structure's view,
' previewing each change before committing it. Radio buttons pick the view type, text boxes hold
' the X/Y/Z scales and two axis angles in degrees, and mouse moves over the P_diana target set
' longitude and latitude in axonometric mode. Values go both ways: ColocarValores writes VFF into
' the boxes, and the boxes' TextChanged handlers parse them back into VFF. Draw_View then
' reprojects the structure's nodes with VFF, repaints the axis preview and redraws the bars in the
' caller's picture box. OK hands VFF to the structure, and Cancel reprojects without it.
Imports System.Drawing.Drawing2D

Public Class FVista3D

    ''' <summary>
    ''' Must be set before the form loads, because Load clones Estr.VA and every handler reads Estr.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Optional target for the preview; when Nothing, Draw_View still reprojects the nodes and
    ''' repaints the axes but draws no bars.
    ''' </summary>
    Public Pict As PictureBox
    ''' <summary>
    ''' Working copy of the view; Estr only receives it through CambiarVista when OK is pressed.
    ''' </summary>
    Private VFF As EVROLIN.Dibujo.__Vista
    Private _Eventos As MITEVEX.Form.__Eventos

    ''' <summary>
    ''' Geometry of the P_diana target, computed in P_diana_Paint and read by P_diana_MouseMove, so
    ''' mouse input only maps correctly after the target has been painted at its current size.
    ''' </summary>
    Private _RadioExterior As Double
    Private _Centro_X As Single
    Private _Centro_Y As Single
    Private _Latitud As Double
    Private _Longitud As Double

#Region "Form"

    Private Sub FVista3D_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            _Eventos = New MITEVEX.Form.__Eventos
            _Eventos.KeyPress_CorrigeComa(Me, False)
            _Eventos.Enter_SelectAll(Me)

            ' Edits go to a clone, so Estr.VA itself is not touched while the user experiments.
            VFF = Estr.VA.Clonar

            ' Writing the boxes fires their TextChanged handlers, which parse the text back into
            ' VFF, so VFF ends up holding the displayed, rounded values.
            ColocarValores()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub b_cancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles b_cancel.Click
        ' CambiarVista is not called here; the nodes are reprojected by passing Nothing instead of
        ' the preview copy Draw_View has been using.
        Estr.ColNudos_Transforma_W3d_W2d(Nothing)
        Me.Close()
    End Sub

    Private Sub b_ok_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles b_ok.Click
        ' Commits the edited copy to the structure.
        Estr.CambiarVista(VFF)

        Me.Close()
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Only Idioma 1 gets these English labels; any other value keeps the designer text.
    ''' </summary>
    Private Sub Change_lang()
        Select Case Estr.Sesion.Idioma
            Case 1
                b_cancel.Text = "&Cancel"
                l_x.Text = "X axis :"
                l_y.Text = "Y axis :"
                l_z.Text = "Z axis :"
                o_axonometrica.Text = "GLOBE (Orth.)"
                o_caballera.Text = "Cavalier"
                o_elevxz.Text = "Front elev. XZ"
                o_elevyz.Text = "Side elev. YZ"
                o_isometrica.Text = "Isometric"
                o_top.Text = "Top"
        End Select
    End Sub

    Private Sub Draw_View()
        Try

            ' Guards calls that arrive before Load has created the working copy.
            If VFF Is Nothing Then
                Exit Sub
            End If

            ' Queues P_view_Paint so the axis preview follows the current VFF.
            P_view.Invalidate()
            Estr.ColNudos_Transforma_W3d_W2d(VFF)

            If Pict Is Nothing Then
                Exit Sub
            End If


            ' Draws straight onto the caller's control through CreateGraphics, so the picture is
            ' not kept when that control repaints itself.
            Using g As System.Drawing.Graphics = Pict.CreateGraphics()

                g.Clear(Estr.Sesion.ColorFondo)

                Estr.DibujarBarras(g, False, False)
            End Using

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

#End Region

#Region "Eventos"

    Private Sub view3d_Activated(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Activated
        Try
            ' Activated fires every time the form regains focus, so labels and preview are
            ' refreshed on each activation.
            If Estr.Sesion.Idioma <> 2 Then
                Change_lang()
            End If

            Draw_View()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub o_axonometrica_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_axonometrica.CheckedChanged
        Try
            VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.Axonometrica
            ColocarValores()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub o_caballera_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_caballera.CheckedChanged
        Try
            If o_caballera.Checked = True Then
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.caballera
                ColocarValores()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub o_elevxz_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_elevxz.CheckedChanged
        Try
            If o_elevxz.Checked = True Then
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.alzadoXZ
                ColocarValores()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub o_elevyz_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_elevyz.CheckedChanged
        Try
            If o_elevyz.Checked = True Then
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.alzadoYZ
                ColocarValores()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub o_isometrica_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_isometrica.CheckedChanged
        Try
            If o_isometrica.Checked = True Then
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.isometrica
                ColocarValores()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Shows VFF's scales and angles in the boxes and redraws. The round trip through text rounds
    ''' the angles to 0.01° and the scales to at most five decimals.
    ''' </summary>
    Private Function ColocarValores() As Boolean

        Try

            _T_R_0.Text = Format(VFF.escalaX3D, "0.000##")
            _T_R_1.Text = Format(VFF.escalaY3D, "0.000##")
            ' With Zup checked, the Z scale is shown negative, so a refresh does not flip it again.
            If _o_z_1.Checked = True Then
                _T_R_2.Text = Format(-Math.Abs(VFF.escalaZ3D), "0.000##")
            Else
                _T_R_2.Text = Format(VFF.escalaZ3D, "0.000##")
            End If
            ' Angles are held in radians and shown in degrees; 0.5236 rad shows as "30" and is
            ' read back as 30/180·π.
            _T_R_3.Text = Format(VFF.Alfa3D * 180 / Math.PI, "0.##")
            _T_R_4.Text = Format(VFF.Beta3D * 180 / Math.PI, "0.##")
            Draw_View()

            Return True

        Catch ex As Exception

        End Try

    End Function

    Private Sub o_top_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles o_top.CheckedChanged
        Try
            If o_top.Checked = True Then
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.planta
                ColocarValores()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both Z radios share this handler and each fires on check and on uncheck; only the newly
    ''' checked one passes, so the sign flips once per switch.
    ''' </summary>
    Private Sub O_z_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles _o_z_0.CheckedChanged, _o_z_1.CheckedChanged
        If Not DirectCast(eventSender, RadioButton).Checked Then Exit Sub
        ' Setting the text fires _T_R_2_TextChanged, which stores the negated value in
        ' VFF.escalaZ3D; for example 1.000 becomes -1.
        _T_R_2.Text = Format(-TallaVik.Extensiones.A_Double(_T_R_2.Text, False), "")
        Draw_View()
    End Sub

    Private Sub P_diana_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles P_diana.Click
        ' A first click in non-axonometric mode only switches the mode; a click while already
        ' axonometric commits and closes.
        Select Case o_axonometrica.Checked
            Case True
                VFF.tipo = EVROLIN.Dibujo.__Vista.TiposVista.Axonometrica
                b_ok_Click(b_ok, New System.EventArgs)
            Case False
                ' Checking the radio fires o_axonometrica_CheckedChanged, which sets the view type
                ' and refreshes the boxes.
                o_axonometrica.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' If parsing throws, the exception is swallowed and VFF keeps its previous value, so
    ''' half-typed text does not break the preview.
    ''' </summary>
    Private Sub _T_R_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _T_R_0.TextChanged
        Try
            VFF.escalaX3D = TallaVik.Extensiones.A_Double(_T_R_0.Text, False)
        Catch
        End Try
    End Sub


    Private Sub _T_R_1_TextChanged(sender As Object, e As EventArgs) Handles _T_R_1.TextChanged
        Try
            VFF.escalaY3D = TallaVik.Extensiones.A_Double(_T_R_1.Text, False)
        Catch
        End Try
    End Sub

    Private Sub _T_R_2_TextChanged(sender As Object, e As EventArgs) Handles _T_R_2.TextChanged
        Try
            VFF.escalaZ3D = TallaVik.Extensiones.A_Double(_T_R_2.Text, False)
        Catch
        End Try
    End Sub

    Private Sub _T_R_3_TextChanged(sender As Object, e As EventArgs) Handles _T_R_3.TextChanged
        Try
            ' The box holds degrees; VFF stores radians.
            VFF.Alfa3D = TallaVik.Extensiones.A_Double(_T_R_3.Text, False) / 180 * Math.PI
        Catch
        End Try
    End Sub

    Private Sub _T_R_4_TextChanged(sender As Object, e As EventArgs) Handles _T_R_4.TextChanged
        Try
            VFF.Beta3D = TallaVik.Extensiones.A_Double(_T_R_4.Text, False) / 180 * Math.PI
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' In axonometric mode, turns the pointer position on the target into a longitude and latitude
    ''' for VFF and refreshes everything.
    ''' </summary>
    Private Sub P_diana_MouseMove(sender As Object, e As MouseEventArgs) Handles P_diana.MouseMove
        Dim RadioActual As Double
        Dim Latitud As Double
        Dim Longitud As Double

        Try

            If o_axonometrica.Checked Then
                RadioActual = Math.Sqrt((e.X - _Centro_X) ^ 2 + (e.Y - _Centro_Y) ^ 2)
                ' Points beyond the outer circle are ignored.
                If RadioActual > _RadioExterior Then Exit Sub

                Dim Radio90 As Double
                Radio90 = _RadioExterior / 2

                ' Distance maps linearly to latitude: the centre gives 90°, the outer circle gives
                ' -90°. With _RadioExterior 60, a pointer 30 px out gives π/2 - π·0.5 = 0.
                Latitud = (Math.PI / 2) - (Math.PI * RadioActual / _RadioExterior)
                _Latitud = Latitud * 180 / Math.PI

                Dim Angulo As Double

                ' Atan only covers -90° to 90°, so the quadrant is added below. Screen Y grows
                ' downward, so the angle runs clockwise from +X. A pointer straight below the
                ' centre gives 90°, straight above gives 270°.
                If e.X - _Centro_X = 0 Then
                    Angulo = If(e.Y > _Centro_Y, Math.PI / 2, If(e.Y < _Centro_Y, Math.PI * 3 / 2, 0))
                Else
                    ' Example: dx = -10, dy = 10 gives Atan(-1) = -π/4, and the third test adds π,
                    ' giving 3π/4 (135°). dx = 10, dy = -10 gives -π/4 + 2π = 315°.
                    Angulo = Math.Atan((e.Y - _Centro_Y) / (e.X - _Centro_X))

                    If e.X > _Centro_X And e.Y < _Centro_Y Then
                        Angulo = Angulo + Math.PI * 2
                    End If
                    If e.X < _Centro_X And e.Y <= _Centro_Y Then
                        Angulo = Angulo + Math.PI
                    End If
                    If e.X < _Centro_X And e.Y > _Centro_Y Then
                        Angulo = Angulo + Math.PI
                    End If
                End If

                Longitud = (Angulo) * 180 / Math.PI
                _Longitud = Longitud
                ' Both angles are set in radians before Calcular runs, and ColocarValores then
                ' reads the resulting scales and angles back into the boxes.
                VFF.Longitud_rad = Angulo
                VFF.Latitud_rad = Latitud

                VFF.Calcular()

                If _o_z_1.Checked = True Then
                End If
                ColocarValores()
                ' Repaints the target so it matches the current client size.
                P_diana.Invalidate()

                Draw_View()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the three projected axes as arrows from the box centre, each scaled by its 3D scale
    ''' factor.
    ''' </summary>
    Private Sub P_view_Paint(sender As Object, e As PaintEventArgs) Handles P_view.Paint
        Try
            Dim ejes As System.Drawing.Pen
            Dim Longitud As Integer, Flecha As Double, Centro_X As Double, Centro_Y As Double
            Dim Ext_X As Double, Ext_Y As Double

            ejes = Pens.Black

            ' Axis length is 45% of the box height. A height of 100 gives 45, with an arrow head
            ' of 45/7 ≈ 6.4.
            Longitud = CInt(P_view.ClientSize.Height * 0.45)
            Centro_X = P_view.ClientSize.Width / 2
            Centro_Y = P_view.ClientSize.Height / 2

            Flecha = Longitud / 7


            ' The X axis points at angle Alfa3D with screen Y downward. With Alfa3D = 30°, scale 1
            ' and length 45, the tip is 38.97 px right and 22.5 px below the centre.
            Ext_X = Centro_X + Longitud * VFF.escalaX3D * Math.Cos(VFF.Alfa3D)
            Ext_Y = Centro_Y + Longitud * VFF.escalaX3D * Math.Sin(VFF.Alfa3D)

            Dibujo.Flecha(e.Graphics, ejes, Centro_X, Centro_Y, Ext_X, Ext_Y, Flecha)
            Dibujo.Texto(e.Graphics, Ext_X, Ext_Y, "X", "")
            ' The Y axis uses -cos, so at Beta3D = 30° it leans left and down, mirroring X.
            Ext_X = Centro_X - VFF.escalaY3D * Longitud * Math.Cos(VFF.Beta3D)
            Ext_Y = Centro_Y + VFF.escalaY3D * Longitud * Math.Sin(VFF.Beta3D)
            Dibujo.Flecha(e.Graphics, ejes, Centro_X, Centro_Y, Ext_X, Ext_Y, Flecha)
            Dibujo.Texto(e.Graphics, Ext_X, Ext_Y, "Y", "")

            Ext_X = Centro_X
            ' Z is drawn along screen Y only. A positive scale points down, and the negative value
            ' that the Zup option shows points up.
            Ext_Y = Centro_Y + Longitud * VFF.escalaZ3D
            Dibujo.Flecha(e.Graphics, ejes, Centro_X, Centro_Y, Ext_X, Ext_Y, Flecha)
            Dibujo.Texto(e.Graphics, Ext_X, Ext_Y, "Z", "")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Derives the target's centre and outer radius from the client size and draws it. For 200×150
    ''' the smaller side is 150, Radio is 120, the outer radius is 60 and the centre is (100, 75).
    ''' </summary>
    Private Sub P_diana_Paint(sender As Object, e As PaintEventArgs) Handles P_diana.Paint
        Try
            Dim dia As Single
            Dim anchura As Single
            Dim axis As System.Drawing.Pen

            Dim Radio As Double, Radio90 As Double

            axis = Pens.Black

            anchura = P_diana.ClientSize.Width
            dia = P_diana.ClientSize.Height

            Dim Menor As Single = Math.Min(anchura, dia)

            Radio = Menor * 0.8

            _RadioExterior = Radio / 2
            Radio90 = _RadioExterior
            _Centro_X = anchura / 2
            _Centro_Y = dia / 2

            ' Ejes dianas
            Dibujo.Linea(e.Graphics, axis, _Centro_X, _Centro_Y - Radio90 * 1.1,
                  _Centro_X, _Centro_Y + Radio90 * 1.1, "")
            ' The crosshair lines run 10% past the outer circle on both sides.
            Dibujo.Linea(e.Graphics, axis, _Centro_X - Radio90 * 1.1, _Centro_Y,
                  _Centro_X + Radio90 * 1.1, _Centro_Y, "")

            ' The outer circle is the edge accepted by P_diana_MouseMove (latitude -90°). The
            ' inner one, at half the radius, is where latitude is 0.
            Dibujo.Circulo(e.Graphics, _Centro_X, _Centro_Y, Radio90, False)
            Dibujo.Circulo(e.Graphics, _Centro_X, _Centro_Y, Radio90 / 2, False)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Invalidating both panels makes P_diana_Paint recompute the centre and radius used by the
    ''' mouse mapping.
    ''' </summary>
    Private Sub FVista3D_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            P_diana.Invalidate()
            P_view.Invalidate()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region


End Class
