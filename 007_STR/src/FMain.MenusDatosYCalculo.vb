''' <summary>
''' Menús de datos, cálculo y dibujo de la ventana principal que abren las pantallas de la
''' estructura (ClEstructura.MostrarX).
''' </summary>
Partial Public Class FMain

#Region "Cálculo"

    ''' <summary>
    ''' The calculate button reacts on MouseDown rather than Click, and it shares CalcularEstructura
    ''' with the elastic-calculation menu item, so both run the same steps.
    ''' </summary>
    Private Sub BCalcular_MouseDown(sender As Object, e As MouseEventArgs) Handles BCalcular.MouseDown
        CalcularEstructura()
    End Sub

    Private Sub CalculoElasticoMenuItem_Click(sender As Object, e As EventArgs) Handles CalculoElasticoMenuItem.Click
        CalcularEstructura()
    End Sub

    ''' <summary>Cálculo lineal (ClEstructura.Calcular, tras la comprobación de la clave) y vista de resultados.</summary>
    Private Sub CalcularEstructura()
        Try
            ' The form goes back to the initial phase before calculating. The node-editing and
            ' automatic-generation handlers below take the same step before they open their
            ' screens.
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            ' Calcular receives a screen position 50 to the right of and 100 below the form's
            ' top-left corner. The results view is set only when it returns True, so a False
            ' result leaves the current view unchanged.
            If Estruct.Calcular(Me.Left + 50, Me.Top + 100) Then
                PonerVistaEstructuraCalculada(False)
            End If
        Catch ex As Exception
            ' Every handler in this class that uses Try sends any exception to MostrarError, so no
            ' error escapes the event.
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Esfuerzos en los extremos de las barras que da el cálculo matricial (ResCalcEsfuerzo) para el
    ''' estado elegido, en los esfuerzos que tiene la estructura.
    ''' </summary>
    Private Sub ResultadosMatricialMenuItem_Click(sender As Object, e As EventArgs) Handles ResultadosMatricialMenuItem.Click
        Try
            Dim Est As Integer = EstadoActual()
            ' EstadoActual has already shown its message when it returns 0, so the handler simply
            ' leaves here.
            If Est = 0 Then Exit Sub
            ' Entry 0 is left empty so that Nombres(k) lines up with the six 1-based OrdL(k)
            ' flags.
            Dim Nombres() As String = {"", "Nx", "Qy", "Qz", "Tx", "My", "Mz"}
            Using F As New FListaLv
                F.LV.View = View.Details
                F.LV.Columns.Add("Barra")
                F.LV.Columns.Add("Nudo")
                For k As Integer = 1 To 6
                    ' A column is added only for each component that OrdL marks as present, which
                    ' matches the values appended to each row below.
                    If Estruct.OrdL(k) Then F.LV.Columns.Add(Nombres(k))
                Next
                For Ib As Integer = 1 To Estruct.ColBarras.Count
                    ' Each bar gives two rows: end 1 is labelled with node NNeg and end 2 with
                    ' NPos.
                    For Extremo As Integer = 1 To 2
                        Dim Linea As String = Ib & vbTab & If(Extremo = 1, Estruct.ColBarras(Ib).NNeg, Estruct.ColBarras(Ib).NPos)
                        ' EsfueMatr numera sólo los esfuerzos que tiene la estructura.
                        Dim m As Integer = 0
                        For k As Integer = 1 To 6
                            If Estruct.OrdL(k) Then
                                ' m counts only the present components. For example, if only Nx,
                                ' Qy and Mz are present (k = 1, 2 and 6), Mz is read at m = 3.
                                m += 1
                                Linea &= vbTab & Format(Estruct.ResCalcEsfuerzo(Extremo, m, Ib, Est), Estruct.Sesion.FmtEsfuerzos)
                            End If
                        Next
                        ' Each row holds tab-separated fields: the bar index, the node, then the
                        ' formatted values in column order.
                        F.NuevaLinea(Linea)
                    Next
                Next
                ' The window title carries the state's name. The Using block disposes the list
                ' form once Mostrar returns.
                F.Mostrar("Resultados matricial - " & Estruct.DimeNombreHipotesis(TipoHipotesis.ESTADOS, Est))
            End Using
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "Dimensionar"

    Private Sub ElementosFlexionMenuItem_Click(sender As Object, e As EventArgs) Handles ElementosFlexionMenuItem.Click
        Try
            Estruct.MostrarPantallaArmadoFlexion()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Abre el programa de cálculo de elementos de hormigón (RenlaVan).</summary>
    Private Sub RenlaVanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenlaVanToolStripMenuItem.Click
        EjecutarRenlaVan(My.Settings._RutaRenlaVan)
    End Sub

#End Region

#Region "Dibujo"

    Private Sub OpcionesDibujoMenuItem_Click(sender As Object, e As EventArgs) Handles OpcionesDibujoMenuItem.Click, TS_DibujoOpciones.Click
        Try
            Estruct.MostrarOpcionesDibujo()
            ' The view is redrawn whatever the user did on the options screen, unlike the scale
            ' option below, which checks Cancelado.
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub OpcionesEscalaMenuItem_Click(sender As Object, e As EventArgs) Handles OpcionesEscalaMenuItem.Click
        Try
            Using F As New FEscala With {.Estr = Estruct}
                F.ShowDialog()
                ' The view is redrawn and the ruler drawn again only when the scale dialog was not
                ' cancelled.
                If Not F.Cancelado Then
                    Redibujar()
                    DibujarRegla()
                End If
            End Using
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "Datos"

    Private Sub DatosNudosCoordenadasMenuItem_Click(sender As Object, e As EventArgs) Handles DatosNudosCoordenadasMenuItem.Click
        Try
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            Estruct.ColNudos.MostrarPantalla(Estruct, 0)
            ' The node count in the status label is refreshed because the coordinates screen can
            ' change the number of nodes.
            LInfo2.Text = "Nº nudos: " & Estruct.ColNudos.Count
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub PropiedadesDeSecciones_Click(sender As Object, e As EventArgs) Handles PropiedadesDeSeccionesToolStripMenuItem.Click, BSecciones.Click
        Try
            Estruct.MostrarListaSecciones()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub PropiedadesDeMateriales_Click(sender As Object, e As EventArgs) Handles PropiedadesDeMaterialesToolStripMenuItem.Click, BMateriales.Click
        Try
            Estruct.MostrarPantallaMateriales()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub EstadosDeCarga_Click(sender As Object, e As EventArgs) Handles EstadosDeCargaToolStripMenuItem.Click, TSB_Estados.Click, BHipotesisPropiedades.Click, TSL_Hipotesis.Click
        Try
            Estruct.MostrarListaEstados()
            ' The state combo is refilled with the current hypothesis type and selected position,
            ' so states added or removed on the screen show up in the hypothesis bar.
            Rellena_Estados(Estruct, CoHipotesisTipo.SelectedIndex, CoHipotesisNumero, CoHipotesisNumero.SelectedIndex)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub GeneracionAutomatica_Click(sender As Object, e As EventArgs) Handles GeneraciónAutomáticaToolStripMenuItem.Click
        Try
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            Estruct.MostrarPantallaGeneracionAutomatica()
            LInfo2.Text = "Nº NUDOS: " & Estruct.ColNudos.Count & "  Nº BARRAS: " & Estruct.ColBarras.Count
            ' ZoomTodo is used instead of Redibujar, so the view fits the newly generated nodes
            ' and bars.
            ZoomTodo()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub AlinearNudos_Click(sender As Object, e As EventArgs) Handles AlinearNudosToolStripMenuItem.Click
        Try
            Estruct.MostrarPantallaAlinearNudos()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub FijarSeparacionEntreNudos_Click(sender As Object, e As EventArgs) Handles FijarSeparacionEntreNudosMenuItem.Click
        Try
            Estruct.MostrarPantallaFijarSeparacionEntreNudos()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub DefinirEjes_Click(sender As Object, e As EventArgs) Handles TSB_NudosDefinirEjes.Click, TSM_EjesMenuItem.Click
        Try
            Estruct.MostrarEjes()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BorrarNudosGraficamente_Click(sender As Object, e As EventArgs) Handles BorrarNudosGraficamenteMenuItem.Click
        ' This only switches the form to phase 12; no node is removed in this handler.
        Cambiar_Fase(12)
    End Sub

    Private Sub BorrarNudosPorNumero_Click(sender As Object, e As EventArgs) Handles BorrarNudosPorNumeroMenuItem.Click
        Try
            Do
                ' The prompt repeats until the entered number is 0 or less, or greater than the
                ' node count.
                Dim n As Integer = InputBox("Nº del NUDO a borrar:", "Node:").A_Integer(False)
                ' The count is read again on every pass because each removal shortens the
                ' collection, so a number that was valid before may now end the loop.
                If n <= 0 Or n > Estruct.ColNudos.Count Then Exit Do
                Estruct.ColNudos.Remove(n, Estruct)
                Redibujar()
            Loop
            ' The status label is updated once, after the loop ends, rather than after each
            ' deletion.
            LInfo2.Text = "Nº NUDOS: " & Estruct.ColNudos.Count
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BorrarNudosSeleccionados_Click(sender As Object, e As EventArgs) Handles BorrarNudosSeleccionadosMenu.Click
        Try
            ' Without a selection, only the message is shown; nothing is deleted or redrawn.
            If Not Estruct.ColNudos.Hay_seleccion Then MsgBox("Seleccione los nudos a borrar") : Exit Sub
            Estruct.ColNudos.BorrarSeleccion(Estruct)
            LInfo2.Text = "Nº NUDOS: " & Estruct.ColNudos.Count
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Las listas de secciones y materiales de las barras nuevas se rellenan al desplegarlas.</summary>
    Private Sub TSC_Seccion_Click(sender As Object, e As EventArgs) Handles TSC_Seccion.Click, TSL_BarrasSeccion.Click
        ' The combo is refilled on every click, so sections created since the last click appear in
        ' the list.
        Estruct.ColSeccion.RellenaCombo(TSC_Seccion, True)
    End Sub

    Private Sub TSC_Material_Click(sender As Object, e As EventArgs) Handles TSC_Material.Click, TSL_BarrasMaterial.Click
        ' Materials are reached through the section collection, and they are refilled on each
        ' click in the same way.
        Estruct.ColSeccion.Materiales.RellenaCombo(TSC_Material, True)
    End Sub

#End Region

#Region "Cargas"

    ''' <summary>Estado de carga elegido en la barra de hipótesis; 0 si no hay ninguno.</summary>
    Private Function EstadoActual() As Integer
        ' The selected position is itself the state number (position 3 means state 3). Any other
        ' hypothesis type, or position 0, gives the message and 0.
        If CoHipotesisTipo.SelectedIndex = TipoHipotesis.ESTADOS AndAlso CoHipotesisNumero.SelectedIndex > 0 Then Return CoHipotesisNumero.SelectedIndex
        MsgBox("Seleccione un estado de carga")
        Return 0
    End Function

    Private Sub CargasEnNudos_Click(sender As Object, e As EventArgs) Handles CargasEnNudosToolStripMenuItem.Click
        Try
            ' This opens the same state list as EstadosDeCarga_Click but does not refill the state
            ' combo afterwards.
            Estruct.MostrarListaEstados()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Muestra la barra de cargas en nudos, que se ponen pulsando en ellos (fases 51 a 56).</summary>
    Private Sub TSB_CargasNudos_Click(sender As Object, e As EventArgs) Handles TSB_CargasNudos.Click
        ' If no state is selected, EstadoActual shows its message and the toolbar stays hidden.
        If EstadoActual() > 0 Then TS_CargasNudos.Visible = True
    End Sub

    Private Sub CargasEnBarras_Click(sender As Object, e As EventArgs) Handles CargasEnBarrasToolStripMenuItem.Click, TSB_CargasBarras.Click
        Try
            Dim Est As Integer = EstadoActual()
            If Est = 0 Then Exit Sub
            ' The chosen state number is passed on, so the bar loads belong to that state.
            Estruct.MostrarPantallaPonerCargasBarras(Est)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub Pretensado_Click(sender As Object, e As EventArgs) Handles CargasDebidasAPretensadoToolStripMenuItem.Click, TSB_Pretensado.Click
        Try
            ' The state is only checked here; FPretensado receives the structure but not the state
            ' number.
            If EstadoActual() = 0 Then Exit Sub
            Using F As New FPretensado With {.Estr = Estruct}
                F.ShowDialog()
            End Using
            ' The redraw runs after the dialog closes, whatever the dialog's result.
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub PesoPropio_Click(sender As Object, e As EventArgs) Handles GenerarCargasDePesoPropioToolStripMenuItem.Click, TSB_PesoPropio.Click
        Try
            Dim Est As Integer = EstadoActual()
            If Est = 0 Then Exit Sub
            ' The second argument tells GenerarAccionesPesoPropio whether any bars are selected.
            ' The view is redrawn only when that method returns True.
            If Estruct.GenerarAccionesPesoPropio(Est, Estruct.ColBarras.Hay_seleccion) Then Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

End Class
