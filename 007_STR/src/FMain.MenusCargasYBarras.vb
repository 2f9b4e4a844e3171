' Menu, toolbar and text-box handlers of the main form that edit the shared Estruct model:
' supports, saved views, the diagram factor, recent-file entries, node and bar loads,
' working-plane coordinates, and bar properties. Most handlers follow the same path: check
' Estruct.ColNudos or Estruct.ColBarras for a selection, read the current load state from
' CoHipotesisTipo and CoHipotesisNumero, change the model, then call Cambiar_Fase, update a label
' and call Redibujar. A load state is only picked up when CoHipotesisTipo is at index 0; otherwise
' the state number stays 0, which every load operation treats as no state selected. The node, bar
' and load collections are indexed from 1 to Count. Exceptions in each handler go to MostrarError
' instead of leaving the form.
Imports EVROLIN
Imports SL.Utilidades
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing.Drawing2D
Imports STR.ModEnum
Imports MITEVEX
Imports TallaVik

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "MENÚ SUPERIOR"

#Region "MENÚ Archivo"

    Private Sub BorrarApoyosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarApoyosToolStripMenuItem.Click
        Try
            ' With a node selection, the supports of the selected nodes are deleted and the view
            ' goes back to the initial phase. Without one, the handler only switches to the
            ' supports phase.
            If Estruct.ColNudos.Hay_seleccion Then
                Estruct.ColNudos.BorrarApoyosSel()
                LInfo2.Text = "Nº NUDOS: " & Format(Estruct.ColNudos.Count)
                Cambiar_Fase(FaseSTR.Fase0_Inicial)
                Redibujar()
            Else
                Cambiar_Fase(FaseSTR.Fase13_Apoyos)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#Region "MENÚ Nueva geometría"

#End Region

#End Region

#Region "MENÚ Cálculo"


#End Region

#Region "MENÚ Cargas"


#End Region


#Region "MENÚ Hipótesis"
    Private Sub BorrarHipotesisActualMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarHipotesisActualMenuItem.Click
        BorrarHipotesisActual()
    End Sub

    Private Sub BorrarCargasSelEstadoActualMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarCargasSelEstadoActualMenuItem.Click
        BorrarCargasSelecc()
    End Sub

#End Region

#Region "MENÚ Vistas"

    Private Sub GuardarVistaActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarVistaActualToolStripMenuItem.Click
        Estruct.ColVistas.Add(Estruct.VA)
    End Sub

    Private Sub RecuperarVistaGuardadaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecuperarVistaGuardadaToolStripMenuItem.Click
        Try
            ' A count of zero is checked first so the selection screen never opens on an empty
            ' collection.
            If Estruct.ColVistas.Count <= 0 Then
                MsgBox("No hay vistas guardadas en el archivo actual")
                Exit Sub
            End If
            Estruct.MostrarPantallaSeleccionarVista()
            ' ComprobarRegla runs after the chosen view is applied, before the redraw.
            ComprobarRegla()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#End Region

#Region "TOOLBARS"
    Private Sub T_factor_KeyDown(sender As Object, e As KeyEventArgs) Handles T_factor.KeyDown
        Try
            ' Down lowers the factor and Up raises it. Setting Handled stops the text box from
            ' also acting on the arrow key.
            Select Case e.KeyCode
                Case Keys.Down
                    IncrementarFactor(True)
                    e.Handled = True
                Case Keys.Up
                    IncrementarFactor()
                    e.Handled = True
            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Steps the diagram factor by about 5% of its current value, rounded to a whole number and
    ''' never less than 1. Example: 100 steps to 105 or 95, while 10 gives 0.5, which CInt rounds to
    ''' 0, so the step is raised to 1 and the result is 11 or 9. Abs keeps the step positive for
    ''' negative factors, and the sign comes only from Decreciente. Writing the text fires
    ''' T_factor_TextChanged, which stores the new value.
    ''' </summary>
    Private Function IncrementarFactor(Optional Decreciente As Boolean = False) As Boolean
        Try
            Dim fActual As Double = T_factor.Text.A_Double
            Dim Incremento As Integer = Math.Abs(CInt(fActual * 0.05))
            Incremento = Math.Max(1, Incremento)
            If Decreciente Then
                Incremento = -Incremento
            End If
            T_factor.Text = Format(fActual + Incremento)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Private Sub T_factor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_factor.KeyPress
        ' Each key press passes through KeyPress_CorrigeComa before it reaches the text box.
        MITEVEX.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub T_factor_TextChanged(sender As Object, e As EventArgs) Handles T_factor.TextChanged
        Try
            ' Estruct can be Nothing, for example after Borrar_Variables, and the factor is then
            ' not stored anywhere.
            If Estruct Is Nothing Then Exit Sub
            Estruct.OpcDib_DiagramaFactor = T_factor.Text.A_Double
            ' Redrawing happens only when a hypothesis other than type index 4 has a number, or in
            ' the influence-line phase. Otherwise the new factor is only stored.
            If (CoHipotesisTipo.SelectedIndex <> 4 And CoHipotesisNumero.Text <> "") Or Fase = FaseSTR.Fase309_LineaInfluencia Then
                Redibujar()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#Region "FUNCIONES"
    ''' <summary>
    ''' Resets the form to a state with no structure loaded. Steps that still need the model run
    ''' before Estruct is set to Nothing.
    ''' </summary>
    Private Sub Borrar_Variables()
        Try
            If Estruct Is Nothing Then Exit Sub
            Estruct.ColBarras.AnularSeleccion()
            Estruct.ColNudos.AnularSeleccion()
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            Estruct.NombreArchivo = ""
            TSC_Material.Items.Clear()
            TSC_Seccion.Items.Clear()
            ' Index 4 is set only when the combo has more than one item, so an unfilled combo is
            ' never given an out-of-range index.
            If CoHipotesisTipo.Items.Count > 1 Then
                CoHipotesisTipo.SelectedIndex = 4
            End If
            CoHipotesisNumero.Items.Clear()
            TSL_NombreProyecto.Text = ""
            TSC_Material.Text = ""
            TSC_Seccion.Text = ""
            Text = "STR Cálculo de estructuras"
            ' The graphics object is disposed by Using as soon as D_GRID returns. D_GRID still
            ' receives the current Estruct here.
            Using g As System.Drawing.Graphics = P1.CreateGraphics
                D_GRID(Estruct, g)
            End Using
            DibujarRegla()
            ' Clearing these boxes fires their TextChanged handlers, which read
            ' Estruct.PlanoTrabajo. They must therefore be cleared while Estruct still exists.
            TST_CX.Text = ""
            TST_CY.Text = ""
            TST_CZ.Text = ""
            ' Estruct is released only at the end, and the Invalidate call that follows requests a
            ' repaint.
            Estruct = Nothing
            P1.Invalidate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the five recent-file menu entries from the settings. A slot is shown only if its path
    ''' is non-empty and the file still exists. Otherwise the setting is blanked and the entry
    ''' hidden, so a moved or deleted file drops out of the list.
    ''' </summary>
    Private Sub CargarUltimosArchivos()
        Try
            If Not My.Settings._UltimoArchivo1 = "" AndAlso System.IO.File.Exists(My.Settings._UltimoArchivo1) Then
                ArchivoUltimo1MenuItem.Text = My.Settings._UltimoArchivo1
                ArchivoUltimo1MenuItem.Visible = True
            Else
                My.Settings._UltimoArchivo1 = ""
                ArchivoUltimo1MenuItem.Text = ""
                ArchivoUltimo1MenuItem.Visible = False
            End If
            If Not My.Settings._UltimoArchivo2 = "" AndAlso System.IO.File.Exists(My.Settings._UltimoArchivo2) Then
                ArchivoUltimo2MenuItem.Text = My.Settings._UltimoArchivo2
                ArchivoUltimo2MenuItem.Visible = True
            Else
                My.Settings._UltimoArchivo2 = ""
                ArchivoUltimo2MenuItem.Text = ""
                ArchivoUltimo2MenuItem.Visible = False
            End If
            If Not My.Settings._UltimoArchivo3 = "" AndAlso System.IO.File.Exists(My.Settings._UltimoArchivo3) Then
                ArchivoUltimo3MenuItem.Text = My.Settings._UltimoArchivo3
                ArchivoUltimo3MenuItem.Visible = True
            Else
                My.Settings._UltimoArchivo3 = ""
                ArchivoUltimo3MenuItem.Text = ""
                ArchivoUltimo3MenuItem.Visible = False
            End If
            If Not My.Settings._UltimoArchivo4 = "" AndAlso System.IO.File.Exists(My.Settings._UltimoArchivo4) Then
                ArchivoUltimo4MenuItem.Text = My.Settings._UltimoArchivo4
                ArchivoUltimo4MenuItem.Visible = True
            Else
                My.Settings._UltimoArchivo4 = ""
                ArchivoUltimo4MenuItem.Text = ""
                ArchivoUltimo4MenuItem.Visible = False
            End If
            If Not My.Settings._UltimoArchivo5 = "" AndAlso System.IO.File.Exists(My.Settings._UltimoArchivo5) Then
                ArchivoUltimo5MenuItem.Text = My.Settings._UltimoArchivo5
                ArchivoUltimo5MenuItem.Visible = True
            Else
                My.Settings._UltimoArchivo5 = ""
                ArchivoUltimo5MenuItem.Text = ""
                ArchivoUltimo5MenuItem.Visible = False
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#End Region

#Region "Copiar > pegar cargas nudo o barra"

#Region "Copiar > pegar cargas"
    Private Sub CopiarCargasNudoMenu_Click(sender As Object, e As EventArgs) Handles CopiarCargasNudoMenu.Click
        CopiarCargas(0)
    End Sub
    ''' <summary>
    ''' Copies every load that one source node (Index 0) or source bar (any other Index) has in the
    ''' current load state onto each selected node or bar. The copies are added to the existing
    ''' loads and do not replace them. Returns without a value.
    ''' </summary>
    Private Function CopiarCargas(Index As Integer) As Boolean
        Try
            Dim estado As Integer

            ' estado stays 0 unless the hypothesis type is at index 0, and 0 is rejected just
            ' below.
            If CoHipotesisTipo.SelectedIndex = 0 Then
                estado = CoHipotesisNumero.SelectedIndex
            End If
            If estado <= 0 Then
                MsgBox("Seleccione el estado de cargas")
                Exit Function
            End If
            Dim Nudo As Integer
            Dim i As Integer
            Dim j As Integer
            Dim NCA As Integer
            Dim nc As Integer
            If Index = 0 Then
                'Nudo(s)
                If Not Estruct.ColNudos.Hay_seleccion Then
                    MsgBox("Debe seleccionar los nudos donde se pegarán las cargas")
                    Exit Function
                End If
                ' The typed number is accepted only if it lies between 1 and the node count.
                ' Anything else is treated as cancelled.
                Nudo = InputBox("Nº de nudo con las cargas a copiar").A_Integer
                If Nudo > 0 And Nudo <= Estruct.ColNudos.Count Then
                    If MsgBox("Se copiaran las cargas del nudo " & Nudo & " del estado actual sobre todos los nudos seleccionados. Las cargas se añadirán a las cargas existentes. No se sustituirán cargas.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Todo OK
                        For i = 1 To Estruct.ColNudos.Count
                            If Estruct.ColNudos(i).Selected Then
                                If Not i = Nudo Then
                                    ' NCA is read again for each target. Loads added for earlier
                                    ' targets sit on those target nodes, not on the source node,
                                    ' so they never match.
                                    NCA = Estruct.ColEstados(estado).ColCargasNudo.Count
                                    For j = 1 To NCA
                                        With Estruct.ColEstados(estado).ColCargasNudo(j)
                                            If .Nudo = Nudo Then
                                                Estruct.ColEstados(estado).ColCargasNudo.Add(.Carga, .Direccion, i)
                                                nc += 1
                                            End If
                                        End With
                                    Next
                                End If
                            End If
                        Next
                    Else
                        DarMensaje("Cancelado")
                    End If
                Else
                    DarMensaje("Cancelado")
                End If
            Else
                'Barra(s)
                If Not Estruct.ColBarras.Hay_seleccion Then
                    MsgBox("Debe seleccionar las barras donde se pegarán las cargas")
                    Exit Function
                End If
                ' In this branch the variable Nudo holds the source bar number.
                Nudo = InputBox("Nº de barra con las cargas a copiar").A_Integer
                If Nudo > 0 And Nudo <= Estruct.ColBarras.Count Then
                    If MsgBox("Se copiaran las cargas de la barra " & Nudo & " del estado actual sobre todas las barras seleccionados. Las cargas se añadirán a las cargas existentes. No se sustituirán cargas.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Todo OK
                        For i = 1 To Estruct.ColBarras.Count
                            If Estruct.ColBarras(i).Selected Then
                                If Not i = Nudo Then
                                    NCA = Estruct.ColEstados(estado).ColCargasBarra.Count
                                    For j = 1 To NCA
                                        With Estruct.ColEstados(estado).ColCargasBarra(j)
                                            If .Barra = Nudo Then
                                                ' Every stored field of the bar load is passed on,
                                                ' so the copy on bar i keeps the same direction,
                                                ' type, value texts, positions and Fpret.
                                                Estruct.ColEstados(estado).ColCargasBarra.Add(Estruct, i, .Direccion, .Tipo, .sV1, .sV2, .sL1, .sL2, .Fpret)
                                                nc += 1
                                            End If
                                        End With
                                    Next
                                End If
                            End If
                        Next
                    Else
                        DarMensaje("Cancelado")
                    End If
                Else
                    DarMensaje("Cancelado")
                End If
            End If
            ' No total is shown when nothing was copied, including after a cancel.
            If nc > 0 Then MsgBox(nc & " cargas generadas")
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Private Sub CopiarCargasBarraSel_Click(sender As Object, e As EventArgs) Handles CopiarCargasBarraSel.Click
        CopiarCargas(1)
    End Sub

#End Region

#End Region

#Region "Dibujando"

    Private Sub TST_CX_TextChanged(sender As Object, e As EventArgs) Handles TST_CX.TextChanged
        CambiarCoordenada(0)
    End Sub
    Private Sub TST_CY_TextChanged(sender As Object, e As EventArgs) Handles TST_CY.TextChanged
        CambiarCoordenada(1)
    End Sub
    Private Sub TST_CZ_TextChanged(sender As Object, e As EventArgs) Handles TST_CZ.TextChanged
        CambiarCoordenada(2)
    End Sub
    ''' <summary>
    ''' Only the text box that matches the current working plane updates Sesion.CoordenadaFija: the
    ''' Y box for PTYZ, the X box for PTXZ and the Z box for PTXY. Edits to the other two boxes are
    ''' ignored.
    ''' </summary>
    Private Function CambiarCoordenada(Index As Integer) As Boolean
        Try
            Select Case Estruct.PlanoTrabajo
                Case PlanoTrabajo.PTYZ
                    If Index = 1 Then
                        Estruct.Sesion.CoordenadaFija = TST_CY.Text.A_Double
                    End If
                Case PlanoTrabajo.PTXZ
                    If Index = 0 Then
                        Estruct.Sesion.CoordenadaFija = TST_CX.Text.A_Double
                    End If
                Case PlanoTrabajo.PTXY
                    If Index = 2 Then
                        Estruct.Sesion.CoordenadaFija = TST_CZ.Text.A_Double
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
#End Region

#Region "C A R G A S"

    ''' <summary>
    ''' Copies or moves the current state's loads that sit on selected nodes or bars into another
    ''' load state, whose number the user types in. The Yes answer moves them (copy, then delete
    ''' from the origin) and No only copies them.
    ''' </summary>
    Private Sub CargasCambiarDeEstadoMenuItem_Click(sender As Object, e As EventArgs) Handles CargasCambiarDeEstadoMenuItem.Click
        Try
            Dim estadoori As Integer
            Dim estadodes As Integer
            Dim i As Integer
            Dim ncarg As Integer
            Dim Borrar As Boolean
            If CoHipotesisTipo.SelectedIndex = 0 Then
                estadoori = CoHipotesisNumero.SelectedIndex
            End If
            ' The origin state comes from the selected hypothesis number only when the type is at
            ' index 0. A state that does not exist ends in the "Debe situarse" message.
            If Estruct.ExisteHipotesis(Tipo_Hip.Estado, estadoori) Then
                If MsgBox("¿Borro las cargas del estado origen? (Pulse NO para copiar las cargas sin borrar las actuales)", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Borrar = True
                Else
                    Borrar = False
                End If
                estadodes = InputBox("Nº estado destino:").A_Integer
                If Estruct.ExisteHipotesis(Tipo_Hip.Estado, estadodes) Then
                    'Para las cargas de nudo
                    For i = Estruct.ColEstados(estadoori).ColCargasNudo.Count To 1 Step -1
                        With Estruct.ColEstados(estadoori).ColCargasNudo(i)
                            If Estruct.ColNudos(.Nudo).Selected Then
                                ' The copy keeps the same node, so the load lands on the same
                                ' point in the destination state.
                                Estruct.ColEstados(estadodes).ColCargasNudo.Add(.Carga, .Direccion, .Nudo)
                                ncarg += 1
                                If Borrar Then
                                    Estruct.ColEstados(estadoori).ColCargasNudo.Remove(i)
                                End If
                            End If
                        End With
                    Next
                    'Para las cargas de barra
                    For i = Estruct.ColEstados(estadoori).ColCargasBarra.Count To 1 Step -1
                        With Estruct.ColEstados(estadoori).ColCargasBarra(i)
                            If Estruct.ColBarras(.Barra).Selected Then
                                Estruct.ColEstados(estadodes).ColCargasBarra.Add(Estruct, .Barra, .Direccion, .Tipo, .sV1, .sV2, .sL1, .sL2, .Fpret)
                                ncarg += 1
                                If Borrar Then
                                    Estruct.ColEstados(estadoori).ColCargasBarra.Remove(i)
                                End If
                            End If
                        End With
                    Next
                Else
                    MsgBox("No existe el estado destino: " & estadodes)
                End If
            Else
                MsgBox("Debe situarse en el estado origen de cargas")
            End If
            ' This count is shown on every path that gets this far, so it reads 0 when either
            ' state was missing.
            MsgBox(ncarg & " cargas actualizadas")
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scales the current state's loads on selected nodes and bars by a coefficient the user types
    ''' in.
    ''' </summary>
    Private Sub CargaMultiplicarCoefMenuItem_Click(sender As Object, e As EventArgs) Handles CargaMultiplicarCoefMenuItem.Click
        Try
            Dim estadoori As Integer
            Dim i As Integer
            Dim ncarg As Integer
            Dim coef As Double
            If CoHipotesisTipo.SelectedIndex = 0 Then
                estadoori = CoHipotesisNumero.SelectedIndex
            End If
            If Estruct.ExisteHipotesis(Tipo_Hip.Estado, estadoori) Then
                coef = InputBox("Coeficiente para las cargas de la selección actual del estado " & estadoori & ":").A_Double
                ' A coefficient of zero is taken as a cancel, so loads cannot be set to zero this
                ' way.
                If coef = 0 Then
                    MsgBox("Cancelado")
                    Exit Sub
                End If
                If MsgBox("¿Desea multiplicar las cargas por:" & coef & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Else
                    MsgBox("Cancelado")
                    Exit Sub
                End If
                'Para las cargas de nudo
                For i = Estruct.ColEstados(estadoori).ColCargasNudo.Count To 1 Step -1
                    With Estruct.ColEstados(estadoori).ColCargasNudo(i)
                        If Estruct.ColNudos(.Nudo).Selected Then
                            ' Node loads hold a number and are scaled directly, for example 10
                            ' with coefficient 1.5 gives 15.
                            .Carga = .Carga * coef
                            ncarg += 1
                        End If
                    End With
                Next
                'Para las cargas de barra
                For i = Estruct.ColEstados(estadoori).ColCargasBarra.Count To 1 Step -1
                    With Estruct.ColEstados(estadoori).ColCargasBarra(i)
                        If Estruct.ColBarras(.Barra).Selected Then
                            ' Bar loads are rewritten through their text fields: V1 and V2 are
                            ' read, multiplied and turned back into text with PA_Texto. For
                            ' example, V1 = 2 with coefficient 3 stores the text for 6.
                            .sV1 = PA_Texto(.V1 * coef)
                            .sV2 = PA_Texto(.V2 * coef)
                            ncarg += 1
                        End If
                    End With
                Next
            Else
                MsgBox("Seleccione antes el estado de cargas")
            End If
            MsgBox(ncarg & " cargas actualizadas")
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    Private Sub GenerarCargaMovilMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarCargaMovilMenuItem.Click
        Try
            ' A False result from the move-load screen is reported as having no bars selected. On
            ' success the hypothesis type switches to index 4.
            If Not Estruct.MostrarPantallaGenerarCargaMovil() Then
                MsgBox("No hay barras seleccionadas. Haga la selección.")
            Else
                CoHipotesisTipo.SelectedIndex = 4
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "B A R R A S"

    Private Sub BarrasDefMenuItem_Click(sender As Object, e As EventArgs) Handles BarrasDefMenuItem.Click
        Try
            ' The phase is reset before the bar screen opens. The bar count label is refreshed
            ' afterwards because the screen may change it.
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            Estruct.ColBarras.MostrarPantalla(Estruct, 0)
            LInfo2.Text = "Nº barras: " & Estruct.ColBarras.Count
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub AsignarMaterialYSeccionMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarMaterialYSeccionMenuItem.Click
        Try
            Select Case Estruct.ColBarras.Hay_seleccion
                Case True
                    Estruct.MostrarPantallaAsignarMaterialSeccion()
                    ' The drawing only shows materials or sections when one of these session flags
                    ' is set, so the redraw is skipped otherwise.
                    If Estruct.Sesion.DibujarSecciones Or Estruct.Sesion.DibujarMateriales Then
                        Redibujar()
                    End If
                Case Else
                    MsgBox("Seleccione las barras a las que desea asignar MATERIAL y SECCIÓN.")
            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the tributary width of all selected bars. With no selection, the user picks one bar,
    ''' which is selected only for this operation; va records this so the temporary selection is
    ''' cleared on every exit path.
    ''' </summary>
    Private Sub AsignarAnchoTributarioMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarAnchoTributarioMenuItem.Click
        Dim anchot As String
        Dim bv As Double
        Dim maxb As Integer
        Dim va As Boolean
        Dim B As Integer
        Try
            If Not Estruct.ColBarras.Hay_seleccion Then
                'Activo la barra para asignarle el ancho
                B = InputBox("Nº de barra a la que se desea asignar el ancho tributario:").A_Integer
                If B <= 0 Or B > Estruct.ColBarras.Count Then
                    DarMensaje("Cancelado")
                    Exit Sub
                Else
                    Estruct.ColBarras(B).Selected = True
                    ' Hay_seleccion is set by hand so that the collection agrees with the single
                    ' bar selected just above.
                    Estruct.ColBarras.Hay_seleccion = True
                    va = True
                End If
                anchot = InputBox("Ancho tributario de la barra " & B)
            Else
                anchot = InputBox("Ancho tributario de las barras seleccionadas:")
            End If
            ' When the system decimal separator is not a dot, dots are swapped for it so that
            ' A_Double reads an entry like 2.5 as two and a half.
            If Not gl_SepDec = "." And InStr(anchot, ".") > 0 Then
                anchot = anchot.Replace(".", gl_SepDec)
            End If

            ' An empty entry means the input box was cancelled. The block below still clears a
            ' temporary selection.
            If anchot = "" Then
                DarMensaje("Cancelado")
            Else
                bv = anchot.A_Double
                ' A width of zero needs confirmation. Declining also clears a temporary selection
                ' before leaving.
                If bv = 0 Then
                    If MsgBox("Se va a asignar un ancho tributario igual a cero.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        DarMensaje("Cancelado")
                        If va Then
                            Estruct.ColBarras.AnularSeleccion()
                            FinalizarOpcionesVisualizacion()
                            Redibujar()
                        End If
                        Exit Sub
                    End If
                End If

                Cursor.Current = Cursors.WaitCursor

                maxb = Estruct.ColBarras.Count
                For B = 1 To maxb
                    If Estruct.ColBarras(B).Selected Then
                        Estruct.ColBarras(B).AnchoTributario = bv
                    End If
                Next

                DarMensaje("OK")
                ' The redraw is needed only when tributary widths are being drawn. A temporary
                ' selection forces a redraw below anyway.
                If Estruct.Sesion.DibujarAnchoTributario Then
                    Redibujar()
                End If
            End If
            If va Then
                Estruct.ColBarras.AnularSeleccion()
                FinalizarOpcionesVisualizacion()
                Redibujar()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Applies the element type and buckling factors chosen in FTipoElemento to every selected bar.
    ''' </summary>
    Private Sub AsignarTipoElementoMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarTipoElementoMenuItem.Click
        Dim tipoelem As String
        Dim ncam As Integer
        Try
            Dim f As New FTipoElemento
            f.ShowDialog()
            tipoelem = f.TipoElem
            Dim betay As Double = f.Betay
            Dim betaz As Double = f.Betaz
            ' An empty type means the dialog was cancelled and no bar is changed.
            If Not tipoelem = "" Then
                'Poner el tipo de elemento a todas las barras seleccionadas
                For i As Integer = 1 To Estruct.ColBarras.Count
                    Dim b As CBarra = Estruct.ColBarras(i)
                    If b.Selected Then
                        b.Tipo = tipoelem
                        ' A beta of zero leaves the bar's current value in place, so only the
                        ' factors actually filled in overwrite existing ones.
                        If Not betay = 0 Then b.Betay = betay
                        If Not betaz = 0 Then b.Betaz = betaz
                        ncam += 1
                    End If
                Next
                MsgBox(ncam & " barras actualizadas")
            Else
                DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
#End Region

End Class
