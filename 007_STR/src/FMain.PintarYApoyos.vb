' Handles the toolbar, menu, combo box, mouse and paint events of the main form for the structure,
' and keeps the shared Estruct object in step with the controls. Handlers write control state into
' Estruct (current hypothesis type and number, diagram options, work plane, load concomitance),
' then call Redibujar or DiagramaCalcular to refresh the view. Painting of P1 draws in layers: the
' cached Estruct.Imagen, the hover arrows, a rubber-band line or rectangle chosen by Fase and
' Visu, and highlights for _BarraActual and _NudoActual. Support buttons only switch the phase
' through Cambiar_Fase. Context menu actions read the node or bar number from the menu's Tag.
Imports MITEVEX
Imports TallaVik

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads can only be applied to selected nodes when the current hypothesis type is 0 and its
    ''' number is above 0; any other combination only shows a prompt.
    ''' </summary>
    Private Sub TSB_CargarSelNudos_Click(sender As Object, e As EventArgs) Handles TSB_CargarSelNudos.Click
        Try
            Dim Num_Estado As Integer = Estruct.HipotesisActualNumero

            If Estruct.HipotesisActualTipo = 0 And Num_Estado > 0 Then
                Dim UdT As String = "(" & Estruct.Ud_Fza & ")"
                Dim ValueDB = InputBox("CARGA:",
                                      "LOAD:", "")

                ' A magnitude of 0 is treated as a cancel, so a zero load can never be applied
                ' through this dialog.
                Dim LoadMag As Double = ValueDB.A_Double

                If LoadMag <> 0 Then
                    ' The loads are drawn only when CargaSeleccionNudos returns True. They are
                    ' drawn straight onto a Graphics created from P1 and disposed by Using,
                    ' without a full Redibujar.
                    If Estruct.CargaSeleccionNudos(Num_Estado, Fase - 50, LoadMag) Then
                        Using Grafico As System.Drawing.Graphics = P1.CreateGraphics
                            Estruct.DibujarCargas(Grafico)
                        End Using
                    End If
                Else
                    Util.DarMensaje("Cancelado")
                End If
            Else
                MsgBox("Seleccione el estado")
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons and encodes the choice in
    ''' OpcDib_DiagramaSelBarras: a bar number from T_UNA_B for option 0, -1 for all bars, and -2
    ''' for the current bar.
    ''' </summary>
    Private Sub _o_b_s_0_CheckedChanged(sender As Object, e As EventArgs) Handles _o_b_s_0.CheckedChanged, _o_b_s_1.CheckedChanged, _o_b_s_2.CheckedChanged
        Try

            If Estruct Is Nothing Then Exit Sub

            ' T_UNA_B is hidden first, so it stays visible only while option 0 is checked.
            T_UNA_B.Visible = False
            If _o_b_s_0.Checked Then
                T_UNA_B.Visible = True
                Dim Barra = T_UNA_B.Text.A_Integer
                ' The accepted range is 0 to ColBarras.Count inclusive, and anything else falls
                ' back to 0. For example, with 12 bars the text "15" gives 0 and "5" gives 5.
                If Barra < 0 Or Barra > Estruct.ColBarras.Count Then Barra = 0
                Estruct.OpcDib_DiagramaSelBarras = Barra
            ElseIf _o_b_s_1.Checked Then
                Estruct.OpcDib_DiagramaSelBarras = -1 'TODAS
            Else
                Estruct.OpcDib_DiagramaSelBarras = -2 'Actual
            End If
            ' The option is always stored, but the view is repainted only when
            ' Estruct.EstaCalculada is true.
            If Estruct.EstaCalculada Then
                Redibujar()
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Both the maximum and minimum labels run this handler. All thirteen variables start at zero,
    ''' and AuxMax starts at True, before DimeValoresMaximosLeyActual is called.
    ''' </summary>
    Private Sub LResultadoMaximo_Click(sender As Object, e As EventArgs) Handles LResultadoMaximo.Click, LResultadoMinimo.Click
        Try


            With Estruct
                Dim MNPos As Double = 0
                Dim NMAbs As Double = 0
                Dim BN As Integer = 0
                Dim BF As Double = 0
                Dim NPos As Integer = 0
                Dim LNPos As Double = 0
                Dim LFPos As Double = 0
                Dim LMPos As Double = 0
                Dim BNeg As Integer = 0
                Dim NNeg As Double = 0
                Dim NPor As Integer = 0
                Dim LNNeg As Double = 0
                Dim AuxMax As Boolean = True
                ' Any exception here, including one raised because Estruct is Nothing, is caught
                ' and dropped without a message.
                .DimeValoresMaximosLeyActual(MNPos, NMAbs, BN, BF, NPos, LNPos, LFPos, LMPos, BNeg, NNeg, NPor, LNNeg, AuxMax)
            End With


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Switches the display of values on the diagrams, then rewrites the factor text box.
    ''' </summary>
    Private Sub c_valores_CheckedChanged(sender As Object, e As EventArgs) Handles c_valores.CheckedChanged
        Try
            If c_valores.Checked Then
                Estruct.OpcDib_DiagramaValores = True
            Else
                Estruct.OpcDib_DiagramaValores = False
            End If
            Dim factor_pac As Double = T_factor.Text.A_Double
            ' T_factor is cleared before the formatted value is written back, so its Text changes
            ' twice. A TextBox raises TextChanged only when the text differs, so this makes any
            ' TextChanged handler run even when the formatted value equals the old text.
            T_factor.Text = ""
            T_factor.Text = Format(factor_pac, "")
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the horizontal ruler as the cached ImagenX image with a red vertical cursor line on
    ''' top.
    ''' </summary>
    Private Sub PictReglaH_Paint(sender As Object, e As PaintEventArgs) Handles PictReglaH.Paint
        Try
            e.Graphics.DrawImage(ImagenX, 0, 0)


            ' X4st is converted into ruler coordinates by subtracting the panel's Left and 1. For
            ' example, X4st 250 with Left 30 puts the line at x 219.
            Dim Pos = X4st - PanelReglaSuperior.Left - 1
            e.Graphics.DrawLine(Pens.Red, Pos, 0, Pos, PictReglaH.Height)


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works like the horizontal ruler, with ImagenY and Y4st measured from
    ''' PanelReglaIzquierda.Top, so the cursor line here is horizontal.
    ''' </summary>
    Private Sub PictReglaV_Paint(sender As Object, e As PaintEventArgs) Handles PictReglaV.Paint
        Try
            e.Graphics.DrawImage(ImagenY, 0, 0)


            Dim Pos = Y4st - PanelReglaIzquierda.Top - 1
            e.Graphics.DrawLine(Pens.Red, 0, Pos, PictReglaV.Width, Pos)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the new hypothesis type. P_ENV is shown for types 1 to 3, and the stress export item
    ''' is shown only for type 0 once the structure is calculated.
    ''' </summary>
    Private Sub CoHipotesisTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoHipotesisTipo.SelectedIndexChanged
        Try
            If Estruct Is Nothing Then Exit Sub
            Estruct.HipotesisActualTipo = CoHipotesisTipo.SelectedIndex

            ' The export item is hidden first, so every type other than 0 leaves it hidden.
            ExportarEsfuerzosMenuItem.Visible = False
            Select Case CoHipotesisTipo.SelectedIndex
                Case 0
                    P_ENV.Visible = False
                    If Estruct.EstaCalculada Then ExportarEsfuerzosMenuItem.Visible = True
                Case 1
                    P_ENV.Visible = True
                Case 2
                    P_ENV.Visible = True
                Case 3
                    P_ENV.Visible = True
            End Select
            ' Changing the type resets LeyConcomitante to 0 and refills CoHipotesisNumero for the
            ' new type, starting at index 0.
            Estruct.LeyConcomitante = 0
            Rellena_Estados(Estruct, CoHipotesisTipo.SelectedIndex, CoHipotesisNumero, 0)
            MostrarBotonRedistr()
            PonerNombreLeyEnBoton()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the selected hypothesis number. This handler does not check whether Estruct is
    ''' Nothing.
    ''' </summary>
    Private Sub CoHipotesisNumero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoHipotesisNumero.SelectedIndexChanged
        Try

            Dim Num_Tipo As Integer = CoHipotesisTipo.SelectedIndex
            Estruct.HipotesisActualNumero = CoHipotesisNumero.SelectedIndex
            MostrarBotonRedistr()
            Dim NumHip As Integer = CoHipotesisNumero.SelectedIndex

            ' The node-load toolbar is hidden when the type is above 0 or the number is 0. These
            ' are the same cases in which TSB_CargarSelNudos_Click refuses to apply loads.
            If Num_Tipo > 0 Or NumHip = 0 Then
                If TS_CargasNudos.Visible Then
                    TS_CargasNudos.Visible = False
                End If
            End If

            ' A SelectedIndex of 0 or -1 stops here, so no diagram is recalculated and nothing is
            ' redrawn.
            If NumHip <= 0 Then Exit Sub

            If Estruct.EstaCalculada Then DiagramaCalcular()
            Redibujar()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one circular navigation button centred on (XC, YC) with a radius of half
    ''' _FlechaTamaño. It is filled light yellow when Rellenar is true, and the arrow runs between
    ''' points 5 pixels inside opposite edges of the circle. For example, with r 15 and XC 100, "L"
    ''' draws from x 110 to x 90. An unknown direction draws only the circle. The function returns
    ''' True, or the default False if an exception occurs.
    ''' </summary>
    Private Function Flecha_Dibujar(SD As System.Drawing.Graphics, XC As Single, YC As Single, Rellenar As Boolean, Direccion_LRUD As String) As Boolean
        Try
            Dim r As Integer = CInt(_FlechaTamaño / 2)
            Dim mx As Integer = CInt(P1.Height / 2)
            Dim my As Integer = CInt(P1.Width / 2)

            If Rellenar Then
                Dim brush As Brush = Brushes.LightYellow
                EVROLIN.Dibujo.RellenaCirculo(SD, brush, XC, YC, r)
            End If

            Dim pen As Pen = Pens.Gray
            EVROLIN.Dibujo.DibujaCirculo(SD, pen, XC, YC, r, False)


            Select Case Direccion_LRUD
                Case "L" ' <----
                    EVROLIN.Dibujo.DibujaFlecha(SD, Pens.Gray, XC + r - 5, YC, XC - r + 5, YC, 10)
                Case "R" ' ---->
                    EVROLIN.Dibujo.DibujaFlecha(SD, Pens.Gray, XC - r + 5, YC, XC + r - 5, YC, 10)
                Case "U" ' hacia arriba 
                    EVROLIN.Dibujo.DibujaFlecha(SD, Pens.Gray, XC, YC + r - 5, XC, YC - r + 5, 10)
                Case "D" ' hacia abajo 
                    EVROLIN.Dibujo.DibujaFlecha(SD, Pens.Gray, XC, YC - r + 5, XC, YC + r - 5, 10)
            End Select


            Return True
        Catch ex As Exception
        End Try
    End Function

    Private Function Flechas_Dibujar(SD As System.Drawing.Graphics) As Boolean
        Try
            ' Nothing is drawn unless the pointer is over at least one button. When it is, all
            ' four buttons are drawn and only the hovered one is filled. Exit Try skips to the
            ' end, so the function returns its default value.
            If Not _PunteroEnFlechaIzquierda And Not _PunteroEnFlechaDerecha And Not _PunteroEnFlechaSup And Not _PunteroEnFlechaInf Then Exit Try

            ' mx holds half the height and my half the width. Left and right buttons therefore sit
            ' at the vertical centre, and up and down buttons at the horizontal centre.
            Dim mx As Integer = CInt(P1.Height / 2)
            Dim my As Integer = CInt(P1.Width / 2)
            Dim r As Integer = CInt(_FlechaTamaño / 2)

            Dim X, Y As Single

            ' With a margin of 10 and _FlechaTamaño 30, r is 15 and the left button's centre is at
            ' x 25.
            X = _FlechaMargenIzq + r
            Y = mx
            Flecha_Dibujar(SD, X, Y,
                           _PunteroEnFlechaIzquierda,
                           "L")

            ' On an 800-pixel-wide P1 with a right margin of 10, the right button's centre is at x
            ' 775.
            X = P1.Width - r - _FlechaMargenDer
            Y = mx
            Flecha_Dibujar(SD, X, Y,
                           _PunteroEnFlechaDerecha,
                           "R")

            X = my
            Y = _FlechaMargenSup + r
            Flecha_Dibujar(SD, X, Y,
                           _PunteroEnFlechaSup,
                           "U")

            X = my
            Y = P1.Height - _FlechaMargenInf - r
            Flecha_Dibujar(SD, X, Y,
                           _PunteroEnFlechaInf,
                           "D")


        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' With no structure loaded, a logo is drawn at (40, 40). Otherwise the overlays are painted in
    ''' order on top of the cached image.
    ''' </summary>
    Private Sub P1_Paint(sender As Object, e As PaintEventArgs) Handles P1.Paint
        Try
            If Estruct Is Nothing Then
                ' The logo size is the smaller of half the width and the height minus 40. It is
                ' skipped when that value is not positive, for example when the height is 30.
                Dim Tamaño As Single = Math.Min(P1.Width / 2, P1.Height - 40)
                If Tamaño > 0 Then
                    DIB_LOGO(e.Graphics, 40, 40, Tamaño)
                End If
            Else
                If Estruct.Imagen IsNot Nothing Then
                    e.Graphics.DrawImage(Estruct.Imagen, 0, 0)
                End If

                Flechas_Dibujar(e.Graphics)

                ' In phase 3, a line is drawn from node Aux_1 to (CX, CZ). This happens only when
                ' the rounded Aux_1 is a valid 1-based index in ColNudos.
                Select Case Fase
                    Case 3 ' normal
                        Dim AuxX1 As Integer = CInt(Aux_1)
                        If AuxX1 > 0 Then
                            If AuxX1 <= Estruct.ColNudos.Count Then

                                Dim XX1, YY1 As Single
                                ' Tr_W2D_SCREEN fills XX1 and YY1 from the node's Xp and Zp,
                                ' giving the start point of the line in pixels.
                                Estruct.VA.Tr_W2D_SCREEN(Estruct.ColNudos(AuxX1).Xp, Estruct.ColNudos(AuxX1).Zp, XX1, YY1)
                                e.Graphics.DrawLine(Pens.Black, XX1, YY1, CX, CZ)

                            End If
                        End If
                    Case Else ' ZOOMS
                End Select

                Select Case Visu
                    Case 10 'Desplazamiento
                        ' Visu 10 draws the displaced structure between the anchor (Aux_1, Aux_2)
                        ' and the current point (CX, CZ).
                        Estruct.DibujarEstructuraDesplazada(e.Graphics, New System.Drawing.PointF(Aux_1, Aux_2), New System.Drawing.PointF(CX, CZ))
                    Case 3, 6, 12 'Zoom Real, Pan, Zoom
                        Dim x1 As Single = Aux_1
                        Dim y1 As Single = Aux_2
                        Dim x2 As Single = CX - Aux_1
                        Dim y2 As Single = CZ - Aux_2

                        ' The rectangle is normalised because GDI+ draws nothing for a negative
                        ' width or height. For example, Aux_1 200 and CX 150 give x2 -50, which
                        ' becomes width 50 starting at x1 150.
                        If x2 < 0 Then x2 = -x2 : x1 = x1 - x2
                        If y2 < 0 Then y2 = -y2 : y1 = y1 - y2

                        e.Graphics.DrawRectangle(Pens.DarkGray, x1, y1, x2, y2)
                End Select


                ' A selected bar is drawn thickened together with both of its end nodes, NNeg and
                ' NPos. Half of it is also shaded when _MitadBarraActual is set.
                If _BarraActual > 0 Then

                    'Sombreamos barra seleccionada y sus extremos (por defecto.)

                    ' Las barras no se sombrean. 
                    ' Sino que se engrosan. Como en Rhino
                    Estruct.DibujarBarra(e.Graphics, _BarraActual, True, True, True, False, False)

                    Estruct.DibujarNudo(e.Graphics, Estruct.ColBarras(_BarraActual).NNeg, True, True, Nothing, False, False, 0, False)
                    Estruct.DibujarNudo(e.Graphics, Estruct.ColBarras(_BarraActual).NPos, True, True, Nothing, False, False, 0, False)

                    'Si estamos seleccionando una mitad barra, sombreamos la seleccionada actual.
                    If _MitadBarraActual Then
                        Estruct.DibujarMitadBarra(e.Graphics, _BarraActual)
                    End If

                End If

                ' The current node is range-checked against ColNudos before it is highlighted.
                If _NudoActual > 0 And _NudoActual <= Estruct.ColNudos.Count Then
                    Estruct.DibujarNudo(e.Graphics, _NudoActual, True, True, Nothing, False, True, 0, False)
                End If

            End If


        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The drawing is saved only when a path was chosen and no file already exists at that path, so
    ''' an existing file is never overwritten.
    ''' </summary>
    Private Sub GuardarDibujoComoMapaDeBitsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarDibujoComoMapaDeBitsToolStripMenuItem.Click
        Try
            If Estruct IsNot Nothing Then
                Dim Ruta As String = Util.FormGuardarArchivo("Archivo destino", "Dibujo.bmp", "*.*|*.*")
                If Ruta <> "" Then
                    If System.IO.File.Exists(Ruta) Then
                        MsgBox("Operación cancelada. Ya existe el archivo " & Ruta)
                    Else
                        ' Image.Save with only a path does not choose the encoder from the
                        ' extension, so the bitmap format is given explicitly.
                        Estruct.Imagen.Save(Ruta, System.Drawing.Imaging.ImageFormat.Bmp)
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the section list. Unlike the material handler, this one does not check whether Estruct
    ''' is Nothing.
    ''' </summary>
    Private Sub TSL_BarrasSeccion_DoubleClick(sender As Object, e As EventArgs) Handles TSL_BarrasSeccion.DoubleClick
        Try
            Estruct.MostrarListaSecciones()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSL_BarrasMaterial_DoubleClick(sender As Object, e As EventArgs) Handles TSL_BarrasMaterial.DoubleClick
        Try
            If Estruct Is Nothing Then Exit Sub
            Estruct.MostrarPantallaMateriales()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each work plane enables only certain coordinate fields: plane X enables CY, plane Y enables
    ''' CX, and plane Z enables CZ.
    ''' </summary>
    Private Sub TSC_Plano_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TSC_Plano.SelectedIndexChanged
        Try

            Select Case TSC_Plano.SelectedIndex
                Case itEjesCartesiano3D.X
                    TST_CX.Enabled = False
                    TST_CY.Enabled = True
                    TST_CZ.Enabled = False
                Case itEjesCartesiano3D.Y
                    TST_CX.Enabled = True
                    TST_CY.Enabled = False
                    TST_CZ.Enabled = False
                Case itEjesCartesiano3D.Z
                    TST_CX.Enabled = False
                    TST_CY.Enabled = False
                    TST_CZ.Enabled = True
            End Select

            ' The plane is stored and redrawn only when a structure exists, but the field enabling
            ' above always runs.
            If Estruct IsNot Nothing Then
                Estruct.PlanoTrabajo = TSC_Plano.SelectedIndex
                Redibujar()
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSC_Plano_VisibleChanged(sender As Object, e As EventArgs) Handles TSC_Plano.VisibleChanged
        ' The plane label is shown or hidden together with its combo box.
        TSL_Plano.Visible = TSC_Plano.Visible
    End Sub

    ''' <summary>
    ''' The dialog may change PlanoTrabajo. Writing the plane back to the combo raises
    ''' SelectedIndexChanged when the index differs, and that handler also stores the plane and
    ''' redraws.
    ''' </summary>
    Private Sub TSL_Plano_Click(sender As Object, e As EventArgs) Handles TSL_Plano.Click
        Try
            If Estruct Is Nothing Then Exit Sub
            Estruct.MostrarPantallaPlanoTrabajo()
            TSC_Plano.SelectedIndex = Estruct.PlanoTrabajo
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each support and spring button below only switches the phase to one itFase_4_Apoyos value
    ''' through Cambiar_Fase.
    ''' </summary>
    Private Sub TSB_ApoyosFijo_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoFijo.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_FijoXYZ)
    End Sub
    Private Sub TSB_ApoyoHorizontal_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoHorizontal.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Desplazamiento_Horizontal)
    End Sub

    Private Sub TSB_ApoyoVertical_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoVertical.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Desplazamiento_Vertical)
    End Sub

    Private Sub TSB_ApoyoEmpotramiento_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoEmpotramiento.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Empotramiento)
    End Sub

    Private Sub TSB_ApoyoEmpZLibre_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoEmpZLibre.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_EMPOTRAMIENTO_LIBRE_EJE_Z)
    End Sub

    Private Sub TSB_ApoyoEmpXYLibre_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoEmpXYLibre.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_EMPOTRAMIENTO_LIBRE_EJE_XY)
    End Sub

    Private Sub TSB_MuelleGiro_Click(sender As Object, e As EventArgs) Handles TSB_MuelleGiro.Click
        Cambiar_Fase(itFase_4_Apoyos.MuelleGiroEje_Y)
    End Sub
    Private Sub TSB_MuelleVertical_Click(sender As Object, e As EventArgs) Handles TSB_MuelleVertical.Click
        Cambiar_Fase(itFase_4_Apoyos.MuelleDespZ)
    End Sub

    Private Sub TSB_MuelleHorizontal_Click(sender As Object, e As EventArgs) Handles TSB_MuelleHorizontal.Click
        Cambiar_Fase(itFase_4_Apoyos.MuelleDespX)
    End Sub

    Private Sub TSB_ApGiroYImpuesto_Click(sender As Object, e As EventArgs) Handles TSB_ApGiroYImpuesto.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Imponer_GiroEje_Y)
    End Sub

    Private Sub TSB_ApDespZImpuesto_Click(sender As Object, e As EventArgs) Handles TSB_ApDespZImpuesto.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Imponer_DespZ)
    End Sub

    Private Sub TSB_ApDesplXImpuesto_Click(sender As Object, e As EventArgs) Handles TSB_ApDespXImpuesto.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_Imponer_DespX)
    End Sub

    Private Sub TSB_ApoyoGeneral_Click(sender As Object, e As EventArgs) Handles TSB_ApoyoGeneral.Click
        Cambiar_Fase(itFase_4_Apoyos.Apoyo_General)
    End Sub

    ''' <summary>
    ''' A support is applied to the selection only when nodes are selected. Passing -1 to
    ''' MostrarPantallaEditarApoyo in place of a node number marks this path.
    ''' </summary>
    Private Sub TSB_ApoyarSeleccion_Click(sender As Object, e As EventArgs) Handles TSB_ApoyarSeleccion.Click
        Try

            If Not Estruct.ColNudos.Hay_seleccion Then
                MsgBox("Seleccione los nudos")
                Exit Sub
            End If
            Estruct.MostrarPantallaEditarApoyo(-1)
            Redibujar()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The node number is read from the menu's Tag as text. The local _NudoActual hides the form
    ''' field of the same name, so the highlighted node drawn in P1_Paint is not changed here.
    ''' </summary>
    Private Sub PropiedadesNudoMenuItem_Click(sender As Object, e As EventArgs) Handles PropiedadesNudoMenuItem.Click
        Try
            If NudoContextMenu.Tag Is Nothing Then Exit Sub
            Dim _NudoActual As Integer = NudoContextMenu.Tag.ToString.A_Integer

            Estruct.ColNudos.MostrarPantalla(Estruct, _NudoActual)
            LInfo2.Text = "Nº nudos: " & Estruct.ColNudos.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BorrarNudoMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarNudoMenuItem.Click

        Try
            If NudoContextMenu.Tag Is Nothing Then Exit Sub

            Dim _NudoActual As Integer = NudoContextMenu.Tag.ToString.A_Integer
            ' Tags that convert to 0 or less are ignored before anything is removed.
            If _NudoActual <= 0 Then Exit Sub

            ' Remove receives Estruct together with the node number. Afterwards the node count
            ' label is refreshed from the collection.
            Estruct.ColNudos.Remove(_NudoActual, Estruct)

            LInfo2.Text = "Nº nudos: " & Estruct.ColNudos.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DesplazarNudoMenuItem_Click(sender As Object, e As EventArgs) Handles DesplazarNudoMenuItem.Click
        Try
            If NudoContextMenu.Tag Is Nothing Then Exit Sub

            Dim _NudoActual As Integer = NudoContextMenu.Tag.ToString.A_Integer
            If _NudoActual <= 0 Then Exit Sub

            ' The node count label and the view are refreshed after the move dialog returns.
            Estruct.MostrarPantallaDesplazarNudo(_NudoActual)

            LInfo2.Text = "Nº nudos: " & Estruct.ColNudos.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub P1_MouseUp(sender As Object, e As MouseEventArgs) Handles P1.MouseUp
        Try
            ' A mouse release completes a visualization action only while Visu is non-zero. Errors
            ' here are ignored.
            If Visu = 0 Then Exit Sub
            Visualization()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TS_Seleccionar_Click(sender As Object, e As EventArgs) Handles TS_Seleccionar.Click
        ' Selection and window panning are exclusive, so checking TS_Seleccionar unchecks
        ' TS_DesplazarVentana.
        If TS_Seleccionar.Checked Then
            If TS_DesplazarVentana.Checked Then
                TS_DesplazarVentana.Checked = False
            End If
        End If
    End Sub

    Private Sub P1_Resize(sender As Object, e As EventArgs) Handles P1.Resize
        ' P1 is fully invalidated because the logo size and the arrow positions depend on its
        ' size.
        P1.Invalidate()
    End Sub

    Private Sub ApoyosMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles ApoyosMenuItem.CheckedChanged
    End Sub

    ''' <summary>
    ''' All four panel radio buttons refresh the panel controls through one call.
    ''' </summary>
    Private Sub RaP_Nudos_Click(sender As Object, e As EventArgs) Handles RaP_Barras.Click, RaP_Nudos.Click, RaP_Cargas.Click, RaP_Apoyos.Click
        ActivarControlesPanel()
    End Sub

    Private Sub PropiedadesBarraMenuItem_Click(sender As Object, e As EventArgs) Handles PropiedadesBarraMenuItem.Click
        Try
            If BarraContextMenu.Tag Is Nothing Then Exit Sub
            ' As with nodes, the local _BarraActual hides the form field, so the bar highlighted
            ' in P1_Paint stays unchanged.
            Dim _BarraActual As Integer = BarraContextMenu.Tag.ToString.A_Integer

            Estruct.ColBarras.MostrarPantalla(Estruct, _BarraActual)
            LInfo2.Text = "Nº barras: " & Estruct.ColBarras.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DividirBarraMenuItem_Click(sender As Object, e As EventArgs) Handles DividirBarraMenuItem.Click
        Try
            If BarraContextMenu.Tag Is Nothing Then Exit Sub
            Dim _BarraActual As Integer = BarraContextMenu.Tag.ToString.A_Integer

            Estruct.MostrarPantallaDividirBarras(_BarraActual)
            LInfo2.Text = "Nº barras: " & Estruct.ColBarras.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BorrarBarraMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarBarraMenuItem.Click
        Try
            If BarraContextMenu.Tag Is Nothing Then Exit Sub
            Dim _BarraActual As Integer = BarraContextMenu.Tag.ToString.A_Integer


            Estruct.ColBarras.Remove(_BarraActual, Estruct)
            LInfo2.Text = "Nº barras: " & Estruct.ColBarras.Count
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub ReglaMenuItem_Click(sender As Object, e As EventArgs) Handles ReglaMenuItem.Click
        Click_On_Ruler()
    End Sub
    Private Sub TSM_Licencia_Click(sender As Object, e As EventArgs) Handles TSM_Licencia.Click
        ClEstructura.MostrarLicencia(True)
    End Sub

    Private Sub TSB_SeleccionarMenu_ButtonClick(sender As Object, e As EventArgs) Handles TSB_SeleccionarMenu.ButtonClick
        Try
            ' Clicking the button part opens the drop-down, just as clicking the arrow does.
            TSB_SeleccionarMenu.ShowDropDown()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The two items are moved back into the options menu. Inserting AnularSeleccionMenuItem at 0
    ''' and then SeleccionarMenuItem at 0 leaves SeleccionarMenuItem first.
    ''' </summary>
    Private Sub TSB_SeleccionarMenu_DropDownClosed(sender As Object, e As EventArgs) Handles TSB_SeleccionarMenu.DropDownClosed
        Try

            'Opciones
            OpcionesMenuItem.DropDownItems.Insert(0, AnularSeleccionMenuItem)
            OpcionesMenuItem.DropDownItems.Insert(0, SeleccionarMenuItem)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A ToolStripItem has only one owner, so adding these items to this drop-down removes them
    ''' from OpcionesMenuItem until the drop-down closes.
    ''' </summary>
    Private Sub TSB_SeleccionarMenu_DropDownOpening(sender As Object, e As EventArgs) Handles TSB_SeleccionarMenu.DropDownOpening
        Try

            TSB_SeleccionarMenu.DropDownItems.Add(SeleccionarMenuItem)
            TSB_SeleccionarMenu.DropDownItems.Add(AnularSeleccionMenuItem)


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each separator is shown only while its label has text. The same rule applies to the node and
    ''' general info labels below.
    ''' </summary>
    Private Sub TSL_InfoBarra_TextChanged(sender As Object, e As EventArgs) Handles TSL_InfoBarra.TextChanged
        Try
            If TSL_InfoBarra.Text = "" Then
                SeparadorInfoBarra.Visible = False
            Else
                SeparadorInfoBarra.Visible = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TSL_InfoNudo_TextChanged(sender As Object, e As EventArgs) Handles TSL_InfoNudo.TextChanged
        Try

            If TSL_InfoNudo.Text = "" Then
                SeparadorInfoNudo.Visible = False
            Else
                SeparadorInfoNudo.Visible = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TSL_Info_TextChanged(sender As Object, e As EventArgs) Handles TSL_Info.TextChanged
        Try

            If TSL_Info.Text = "" Then
                SeparadorInfo.Visible = False
            Else
                SeparadorInfo.Visible = True
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ImprimirMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirMenuItem.Click
    End Sub

End Class
