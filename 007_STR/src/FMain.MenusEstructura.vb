' Menu and toolbar handlers of the main form that act on the open structure held in Estruct: they
' move and renumber nodes, build and clear node and bar selections, export results, start the
' P-Delta and influence-line calculations, zoom and pan the view, and copy or delete bars. Most
' handlers follow the same shape: check a precondition, call a method on Estruct or one of its
' collections (ColNudos, ColBarras, ColGrupos), then call Redibujar so the panel P1 shows the new
' state. Selection is kept as a Selected flag on each node or bar plus a Hay_seleccion flag on
' each collection, and the handlers here that set Selected directly also set or recheck
' Hay_seleccion. The current phase, set through Cambiar_Fase, is changed before and after
' calculations, copying and deletion. Exceptions inside a Try are caught and passed to
' MITEVEX.Util.MostrarError with an empty second argument.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Math
Imports TallaVik


Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "MENU ESTRUCTURA - TRABAJO"
    '.......................................................
    Private Sub DesplazarSelecciónToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesplazarSelecciónToolStripMenuItem.Click
        ' Moving needs a node selection; the redraw follows the displacement screen so the moved
        ' nodes appear at their new coordinates.
        Try


            If Estruct.ColNudos.Hay_seleccion = True Then
                Estruct.MostrarPantallaDesplazarSeleccion()
                Redibujar()
            Else
                MsgBox("Seleccione antes los nudos que desea desplazar")
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub IntercambiarNumeracionEntreDosNudosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IntercambiarNumeracionEntreDosNudosMenuItem.Click
        Try

            ' Both node numbers are read from free text with A_Integer and handed straight to Swap
            ' together with the structure, with no range check in this handler; the redraw shows
            ' the exchanged numbers.
            Dim Nudo1 As Integer = InputBox("Nudo 1").A_Integer(False)
            Dim Nudo2 As Integer = InputBox("Nudo 2").A_Integer(False)
            Estruct.ColNudos.Swap(Estruct, Nudo1, Nudo2)
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub RenumerarNudosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RenumerarNudosMenuItem.Click
        Try

            ' The status label is set before the renumbering and cleared after it, so it is
            ' cleared only when Renumerar returns normally; an exception skips the clearing line
            ' and goes to the error handler.
            LInfo1.Text = "Renumerando..."
            Estruct.ColNudos.Renumerar(Estruct)
            LInfo1.Text = ""
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SoportesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SoportesToolStripMenuItem.Click
        ' Opens the supports screen directly, with no Try block and no check that a structure is
        ' loaded.
        Estruct.MostrarPantallaArmadoPilares()
    End Sub
#End Region


#Region "MENU ESTRUCTURA - DISEÑO"
    '.......................................................
    Private Sub ImprimirTextosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirTextosMenuItem.Click
        ' The printing screen needs an open structure; with none, the user is told to create or
        ' open one.
        Try


            If Estruct Is Nothing Then
                MsgBox("Debe CREAR o ABRIR una estructura.")
            Else
                Estruct.MostrarPantallaImprimirDatos()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub ImprimirGraficosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirGraficosMenuItem.Click
        Try

            If Estruct Is Nothing Then
                MsgBox("Debe CREAR o ABRIR una estructura.")
                Exit Sub
            End If
            ' The Using block disposes the graphics-print form once its dialog closes.
            Using F As New FImprimirGraficos
                F.Estr = Estruct
                Dim CadEstad As String = ""
                ' A caption is built only when a hypothesis number is shown. It has two lines:
                ' "type: number" from the two combo boxes, then the effort type for phases 301 to
                ' 307 and 310, the fixed influence-line text for phase 309, or an empty line for
                ' any other phase. For example, type T and number 2 in phase 303 give "T: 2"
                ' followed by B_tipos_esf.Text.
                If Not CoHipotesisNumero.Text = "" Then
                    Select Case Fase
                        Case 301 To 307, 310
                            CadEstad = B_tipos_esf.Text
                        Case FaseSTR.Fase309_LineaInfluencia
                            CadEstad = "Linea de influencia"
                    End Select
                    Dim Texto As String = CoHipotesisTipo.Text & ": " & CoHipotesisNumero.Text
                    Texto &= vbCrLf & CadEstad
                    F.TTexto.Text = Texto
                End If


                F.ShowDialog()
            End Using

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub ExportarEsfuerzosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportarEsfuerzosMenuItem.Click
        Try


            ' Only load states (type 0, the only type that shows this item) are exported. Index 0
            ' of the number list is refused.
            Select Case CoHipotesisTipo.SelectedIndex
                Case Is <> 0
                    MsgBox("Seleccione estado de cargas")
                Case Else
                    ' The list index of the number combo box, not its text, is passed on as the
                    ' state number.
                    Dim nCombinacion As Integer = CoHipotesisNumero.SelectedIndex
                    If nCombinacion > 0 Then
                        ' The chosen file name goes straight to the exporter together with the
                        ' status label LInfo1; Me.Refresh repaints the form after the save dialog
                        ' closes and before the export starts.
                        Dim Archivo As String = MITEVEX.Util.FormGuardarArchivo("Archivo de resultados", "*.Res", "*.res|*.res|")
                        Me.Refresh()
                        ClEstructura.Archivo.ExportarEsfuerzos(Estruct, Archivo, nCombinacion, LInfo1)
                    Else
                        MsgBox("Seleccione estado")
                    End If
            End Select

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub ExportarReaccionesMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportarReaccionesMenuItem.Click
        ' Reactions export is handled entirely by the structure's own results screen, without a
        ' Try block.
        Estruct.MostrarPantallaExportarResultados()
    End Sub
#End Region


#Region "MENU CALCULO"

    '.......................................................
    Private Sub CalculoPDeltaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CalculoPDeltaMenuItem.Click
        Try
            ' The phase returns to the initial one before the calculation starts; on success the
            ' calculated-structure view is shown, otherwise the form is set back to the initial
            ' phase again.
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            If Estruct.CalculoPDelta() Then
                PonerVistaEstructuraCalculada(True)
            Else
                Cambiar_Fase(FaseSTR.Fase0_Inicial)
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub CalculoLineasInfluenciaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CalculoLineasInfluenciaMenuItem.Click
        Try

            ' Without activation the influence-line calculation is refused for structures of more
            ' than 50 nodes; exactly 50 nodes is still allowed.
            If Estruct.Sesion.Activacion = RenlaVan.ModActivacion.TipoActivacion.NoActivado Then
                If Estruct.ColNudos.Count > 50 Then
                    MsgBox("Esta versión es de evaluación y está limitada a 50 nudos." & vbCrLf & "Prohibido el uso profesional de este programa sin autorización.")
                    Exit Sub
                End If
            End If

            ' The unit load travels along the selected bars, so at least one bar must be selected
            ' before the dialog opens.
            If Not Estruct.ColBarras.Hay_seleccion Then
                MsgBox("Seleccione las barras por las que circula la carga unidad.")
                Exit Sub
            End If

            ' The hypothesis type is set to list index 4 and the phase to 311 before the dialog
            ' opens; if the dialog is cancelled or CalcularLI returns False, they stay at these
            ' values.
            CoHipotesisTipo.SelectedIndex = 4
            Cambiar_Fase(311)

            Dim F As New FLinInfl
            F.Estr = Estruct
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The bar and distance chosen in the dialog are stored on the structure before
                ' CalcularLI runs, which receives z_Locales and z_DireccionCarga from the same
                ' dialog.
                Estruct.LI_Barra = F.z_Barra
                Estruct.LI_Distancia = F.z_Distancia
                If Estruct.CalcularLI(F.z_Locales, F.z_DireccionCarga) Then
                    ' Phase 309 shows the influence line, drawn at once.
                    Cambiar_Fase(FaseSTR.Fase309_LineaInfluencia)
                    Redibujar()
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


#Region "MENU SELECCIONAR"
    '.......................................................
    Private Sub SelNudoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelNudoMenuItem.Click
        'Selecciona/deselecciona todos los nudos que el usuario quiera

        Dim Cad As String
        Dim NNudo As Integer
        Dim drawNudo As Boolean = True

        Try


            If Estruct Is Nothing Then Exit Sub

            ' The form's Visu field is set to 13 before the prompt loop starts.
            Visu = 13
            ' Prompts repeat until a number outside 1 to ColNudos.Count is entered, and each valid
            ' number toggles that node. For example, entering 5, 5, 0 selects node 5, deselects it
            ' again, then ends the loop.
            Do
                Cad = InputBox("Nº del NUDO:", "Node:")
                NNudo = Cad.A_Integer(False)
                Select Case NNudo
                    Case Is <= 0, Is > Estruct.ColNudos.Count
                        Exit Do
                    Case Else
                        ' drawNudo is always True here, so the second case catches every selected
                        ' node. After deselecting, CheckSiHaySeleccion recomputes the collection
                        ' flag because other nodes may still be selected; after selecting, the
                        ' flag can simply be set to True.
                        Dim Sel As Boolean = Estruct.ColNudos.Item(NNudo).Selected
                        Select Case Sel
                            Case False
                                Estruct.ColNudos.Item(NNudo).Selected = True
                                Estruct.ColNudos.Hay_seleccion = True
                            Case drawNudo
                                Estruct.ColNudos.Item(NNudo).Selected = False
                                Estruct.ColNudos.CheckSiHaySeleccion()
                        End Select
                End Select
            Loop
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SelNumBarraMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelNumBarraMenuItem.Click
        ' Selection by bar number is delegated to SelNumeroBarra.
        SelNumeroBarra()
    End Sub
    '.......................................................
    Private Sub SelGrupoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelGrupoMenuItem.Click
        Try


            If Estruct Is Nothing Then Exit Sub

            ' The same group screen is opened with argument 1 here, 3 from group deletion and 4
            ' from clearing a group selection; the redraw shows whatever selection it leaves.
            Estruct.MostrarPantallaGrupos(1)

            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SelPorSeccionMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelPorSeccionMenuItem.Click
        Try


            ' Bars whose section equals the entered number are added to the current selection,
            ' which is not cleared first. The accepted range is 0 to ColSeccion.Count inclusive;
            ' outside it nothing changes and no redraw happens.
            Dim Nseccion As Integer = InputBox("Nº de sección:").A_Integer(False)
            If Nseccion >= 0 And Nseccion <= Estruct.ColSeccion.Count Then
                For n As Integer = 1 To Estruct.ColBarras.Count
                    If Estruct.ColBarras.Item(n).Seccion = Nseccion Then
                        Estruct.ColBarras.Item(n).Selected = True
                        Estruct.ColBarras.Hay_seleccion = True
                    End If
                Next
                Redibujar()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SelPorMaterialMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelPorMaterialMenuItem.Click
        Try


            ' Works like selection by section, but the material is read per bar through
            ' Material(Estruct) and the accepted range is 1 to the number of materials.
            Dim Nmaterial As Integer = InputBox("Nº de material:").A_Integer(False)
            If Nmaterial > 0 And Nmaterial <= Estruct.ColSeccion.Materiales.Count Then
                For n As Integer = 1 To Estruct.ColBarras.Count
                    If Estruct.ColBarras.Item(n).Material(Estruct) = Nmaterial Then
                        Estruct.ColBarras.Item(n).Selected = True
                        Estruct.ColBarras.Hay_seleccion = True
                    End If
                Next
                Redibujar()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SelPlanoXYMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelPlanoXYMenuItem.Click
        SeleccionarPlano(0)
    End Sub
    ''' <summary>
    ''' Selects every node lying on a plane with one fixed coordinate, and every visible bar whose
    ''' two end nodes both lie on it. Index 0, 1 and 2 fix Z, Y and X, for the XY, XZ and YZ planes.
    ''' Coordinates are compared with exact equality, so a node at Z = 3.0001 is not on the plane Z
    ''' = 3. The existing selection is added to, not replaced.
    ''' </summary>
    Private Function SeleccionarPlano(Index As Integer) As Boolean
        Try


            Dim EjeFijo As String = ""

            Select Case Index
                Case 0 : EjeFijo = "Z"
                Case 1 : EjeFijo = "Y"
                Case 2 : EjeFijo = "X"
            End Select
            Dim CoorPlano As Double = InputBox("Cooordenada " & EjeFijo & " del plano:").A_Double(False)

            Dim EstaEnPlano As Boolean

            ' Nodes are tested regardless of visibility, unlike the bars below.
            For n As Integer = 1 To Estruct.ColNudos.Count
                EstaEnPlano = False
                Select Case Index
                    Case 0 : If Estruct.ColNudos.Item(n).Z = CoorPlano Then EstaEnPlano = True
                    Case 1 : If Estruct.ColNudos.Item(n).Y = CoorPlano Then EstaEnPlano = True
                    Case 2 : If Estruct.ColNudos.Item(n).X = CoorPlano Then EstaEnPlano = True
                End Select
                If EstaEnPlano Then
                    Estruct.ColNudos.Item(n).Selected = True
                    Estruct.ColNudos.Hay_seleccion = True
                End If

            Next

            ' A bar counts only when both its NNeg and NPos nodes have the fixed coordinate; with
            ' plane Z = 3, a bar from a node at Z = 3 to one at Z = 0 is left out.
            For n As Integer = 1 To Estruct.ColBarras.Count
                If Estruct.Barra_EstaVisible(n) Then
                    EstaEnPlano = False
                    Select Case Index
                        Case 0 : If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NNeg).Z = CoorPlano Then If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NPos).Z = CoorPlano Then EstaEnPlano = True
                        Case 1 : If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NNeg).Y = CoorPlano Then If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NPos).Y = CoorPlano Then EstaEnPlano = True
                        Case 2 : If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NNeg).X = CoorPlano Then If Estruct.ColNudos.Item(Estruct.ColBarras.Item(n).NPos).X = CoorPlano Then EstaEnPlano = True
                    End Select
                    If EstaEnPlano Then
                        Estruct.ColBarras.Item(n).Selected = True
                        Estruct.ColBarras.Hay_seleccion = True
                    End If
                End If
            Next
            Redibujar()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    '.......................................................
    Private Sub SelPlanoXZMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelPlanoXZMenuItem.Click
        SeleccionarPlano(1)
    End Sub
    '.......................................................
    Private Sub SelPlanoYZMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelPlanoYZMenuItem.Click
        SeleccionarPlano(2)
    End Sub
    '.......................................................
    Private Sub SelBarrasConValoresMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelBarrasConValoresMenuItem.Click
        Try

            ' The second prompt defaults to the negated first value, so entering 10 offers -10 as
            ' the negative limit; both limits go to SelBarrasConValoresDiagramaMayorValor, and the
            ' view is redrawn only when it returns True.
            Dim Cad As String = InputBox("Seleccionar barras con valores positivos MAYORES a:")
            Dim V_min As Double = Cad.A_Double(False)
            Cad = InputBox("Seleccionar barras con valores negativos MENORES a:", , Format$(-V_min))
            Dim V_max As Double = Cad.A_Double(False)
            If Estruct.SelBarrasConValoresDiagramaMayorValor(V_min, V_max) Then
                Redibujar()
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub SelBarrasPorNombreMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelBarrasPorNombreMenuItem.Click
        SeleccionarBarrasPorNombre()
    End Sub
    ''' <summary>
    ''' Selects visible bars by name, ignoring case, and returns how many were found. A pattern
    ''' ending in "*" matches by prefix: "PIL*" keeps three characters and matches "PILAR1" and
    ''' "pil". A lone "*" keeps none and matches every visible bar with a non-empty name. Each match
    ''' is drawn at once on P1 with DibujarBarra instead of a full redraw.
    ''' </summary>
    Private Function SeleccionarBarrasPorNombre() As Integer
        Try

            ' Graphics from CreateGraphics draw straight onto the panel, outside its Paint event.
            Dim Grafico1 As Graphics = P1.CreateGraphics

            Dim CadNombre As String = UCase$(InputBox("Nombre de la barra a seleccionar"))
            Dim NumEncontrados As Integer
            ' An empty answer, which is also what a cancelled InputBox gives, selects nothing and
            ' returns 0.
            If CadNombre <> "" Then
                For n As Integer = 1 To Estruct.ColBarras.Count
                    With Estruct.ColBarras.Item(n)
                        If Estruct.Barra_EstaVisible(n) Then
                            Dim NombreBarra As String = UCase$(.Nombre)
                            If NombreBarra <> "" Then
                                ' CadNombre has at least one character here, so its last character
                                ' can be taken; bars with empty names were already skipped.
                                If CadNombre.Substring(CadNombre.Length - 1) = "*" Then
                                    If Len(NombreBarra) >= Len(CadNombre) - 1 Then
                                        Dim nChars As Integer = CadNombre.Length - 1
                                        If NombreBarra.Length >= nChars Then
                                            If CadNombre.Substring(0, nChars) = NombreBarra.Substring(0, nChars) Then
                                                Estruct.ColBarras.Hay_seleccion = True
                                                .Selected = True
                                                NumEncontrados += 1
                                                Estruct.DibujarBarra(Grafico1, n, False, False, False, False, False)
                                            End If
                                        End If
                                    End If
                                Else
                                    If CadNombre = NombreBarra Then
                                        Estruct.ColBarras.Hay_seleccion = True
                                        .Selected = True
                                        NumEncontrados += 1
                                        Estruct.DibujarBarra(Grafico1, n, False, False, False, False, False)
                                    End If
                                End If
                            End If
                        End If

                    End With
                Next

            End If
            SeleccionarBarrasPorNombre = NumEncontrados

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            ' Leaving here after the error message returns 0, the default Integer result.
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Draws the selected nodes, then the selected bars, straight onto P1; returns True on success,
    ''' and False, the default Boolean result, after an error is shown.
    ''' </summary>
    Private Function DibujarElementosSeleccionados(ByVal EsImpresora As Boolean) As Boolean

        Try


            Dim Grafico1 As Graphics = P1.CreateGraphics

            Estruct.DibujarNudosSeleccionados(Grafico1, EsImpresora)
            Estruct.DibujarBarrasSeleccion(Grafico1, EsImpresora)
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Exit Function
        End Try

    End Function
    '.......................................................
    Private Sub SelTodoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TSB_SeleccionarTodo.Click, SelTodoMenuItem.Click
        Try


            If Estruct Is Nothing Then Exit Sub


            ' Only visible nodes and bars are selected, yet both Hay_seleccion flags are set to
            ' True even when nothing is visible.
            For n As Integer = 1 To Estruct.ColNudos.Count
                If Estruct.Nudo_EstaVisible(n) Then
                    Estruct.ColNudos.Item(n).Selected = True
                End If
            Next
            Estruct.ColNudos.Hay_seleccion = True

            For n As Integer = 1 To Estruct.ColBarras.Count
                If Estruct.Barra_EstaVisible(n) Then
                    Estruct.ColBarras.Item(n).Selected = True
                End If
            Next
            Estruct.ColBarras.Hay_seleccion = True

            Redibujar()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub AnularSelGrupoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularSelGrupoMenuItem.Click
        Try


            ' Opens the group screen with argument 4 and redraws after it closes.
            Estruct.MostrarPantallaGrupos(4)
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub AnularSelTodoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TSB_AnularSeleccion.Click, AnularSelTodoMenuItem.Click
        Try


            ' Clears both collections, ends the active view option through
            ' FinalizarOpcionesVisualizacion, as the pan toggle also does when unchecked, then
            ' redraws.
            Estruct.ColNudos.AnularSeleccion()
            Estruct.ColBarras.AnularSeleccion()
            FinalizarOpcionesVisualizacion()
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub AnularSelNudosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularSelNudosMenuItem.Click
        Try

            ' This local Visu hides the form's Visu field within the method; it records whether
            ' any node was selected, so the redraw is skipped when there was nothing to clear.
            Dim Visu As Boolean = Estruct.ColNudos.Hay_seleccion

            For n As Integer = 1 To Estruct.ColNudos.Count
                Estruct.ColNudos.Item(n).Selected = False
            Next
            Estruct.ColNudos.Hay_seleccion = False

            If Visu Then Redibujar()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub AnularSelBarrasMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularSelBarrasMenuItem.Click
        Try


            ' Same pattern as for nodes: the redraw happens only if some bar was selected before
            ' clearing.
            Dim Visu As Boolean = Estruct.ColBarras.Hay_seleccion

            For n As Integer = 1 To Estruct.ColBarras.Count
                Estruct.ColBarras.Item(n).Selected = False
            Next
            Estruct.ColBarras.Hay_seleccion = False

            If Visu Then Redibujar()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub BorrarGruposToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarGruposToolStripMenuItem.Click
        Try

            If Estruct Is Nothing Then Exit Sub
            ' Deleting groups needs at least one defined group; otherwise the user is told and the
            ' screen is not opened.
            If Estruct.ColGrupos.Count = 0 Then
                MsgBox("No hay grupos definidos")
                Exit Sub
            End If
            Estruct.MostrarPantallaGrupos(3)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub NuevoGrupoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NuevoGrupoToolStripMenuItem.Click
        Try

            If Estruct Is Nothing Then Exit Sub
            ' A new group needs at least one selected node or bar; FGrupos then opens with Accion
            ' 2 and the current structure.
            If Not Estruct.ColBarras.Hay_seleccion And Not Estruct.ColNudos.Hay_seleccion Then
                MsgBox("Selecciones los nudos y barras a incluir en el grupo")
                Exit Sub
            End If
            Dim F As New FGrupos
            F.Accion = 2
            F.Estr = Estruct
            F.ShowDialog()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


#Region "MENU NUDOS"
    '.......................................................
    Private Sub DefinirMallaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TSB_NudosDefinirMalla.Click
        Try

            ' The mesh screen and the redraw run only with a loaded structure.
            If Estruct IsNot Nothing Then
                Estruct.MostrarPantallaMalla()
                Redibujar()
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


#Region "MENU VISUALIZACION"
    '.......................................................
    Private Sub TS_ZoomMenos_Click(sender As System.Object, e As System.EventArgs) Handles TS_ZoomMenos.Click, ZoomReducirToolStripMenuItem.Click
        Try


            ' Each step zooms out by the factor 1.3, given the panel's client width and height;
            ' the ruler is redrawn after the structure so it matches the new scale.
            Estruct.ZoomMenos(1.3, P1.ClientSize.Width, P1.ClientSize.Height)
            Redibujar()
            DibujarRegla()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TS_ZoomMas_Click(sender As System.Object, e As System.EventArgs) Handles TS_ZoomMas.Click, ZoomAumentarToolStripMenuItem.Click
        Try


            ' Same as zooming out, with the same factor 1.3, in the other direction.
            Estruct.ZoomMas(1.3, P1.ClientSize.Width, P1.ClientSize.Height)
            Redibujar()
            DibujarRegla()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TS_ZoomAnterior_Click(sender As System.Object, e As System.EventArgs) Handles TS_ZoomAnterior.Click, ZoomAnteriorMenuItem.Click
        Try

            ' Restores the view saved in VO, which the pan toggle fills with a clone of VA when
            ' panning starts, then applies it through CambiarVista.
            Estruct.VA = Estruct.VO.Clonar
            Estruct.CambiarVista(Estruct.VA)
            Redibujar()
            DibujarRegla()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................

    Private Sub TS_DesplazarVentana_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TS_DesplazarVentana.CheckedChanged
        Try

            ' Turning panning on clears the select toggle, saves the current view in VO for the
            ' previous-view command, sets Visu to PANTALLA_DESPLAZAR_PASO2, enables BFinalizar and
            ' shows the move cursor; turning it off ends the view option and returns to the cross
            ' cursor.
            If Estruct IsNot Nothing Then
                If TS_DesplazarVentana.Checked = True Then

                    'desselecciona la opción de selección
                    If TS_Seleccionar.Checked Then TS_Seleccionar.Checked = False

                    Estruct.VO = Estruct.VA.Clonar

                    'escribir en la barra de estado que se puede mover la vista
                    LInfo1.Text = "Desplazar vista"

                    Visu = VisuNo.PANTALLA_DESPLAZAR_PASO2

                    'activar boton finalizar
                    BFinalizar.Enabled = True
                    'cambiar el cursor por el de desplazamiento
                    P1.Cursor = Cursors.SizeAll

                Else

                    FinalizarOpcionesVisualizacion()
                    P1.Cursor = Cursors.Cross

                End If
            End If

            ' The menu item mirrors the toolbar button, even when no structure is loaded.
            OpcionesDesplazarMenuItem.Checked = TS_DesplazarVentana.Checked
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_MallaAlinear_Click(sender As System.Object, e As System.EventArgs) Handles TSB_MallaAlinear.Click
        ' The mesh-alignment flag simply follows the button's checked state, without a Try block.
        Estruct.Sesion.Malla.Alinear = TSB_MallaAlinear.Checked
    End Sub
    '.......................................................
    Private Sub TSB_MallaMostrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_MallaMostrar.Click
        Try

            ' Showing the mesh draws it at once and unchecks the two axes buttons; the Mostrar
            ' flag is then stored and the view redrawn in either case.
            If TSB_MallaMostrar.Checked Then
                D_GRID(Estruct, P1.CreateGraphics)
                TSB_EjesMostrar.Checked = False
                TSB_EjesAlinearNudos.Checked = False
            End If
            Estruct.Sesion.Malla.Mostrar = TSB_MallaMostrar.Checked
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


#Region "MENU COPIAR"
    '.......................................................
    Private Sub CopiarSelGraficamenteMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopiarSelGraficamenteMenuItem.Click
        Try


            ' Graphic copying enters phase 152 only with bars selected; without them the form goes
            ' back to the initial phase.
            If Estruct.ColBarras.Hay_seleccion Then
                Cambiar_Fase(152)
                Redibujar()
            Else
                MsgBox("Seleccione las barras a copiar")
                Cambiar_Fase(FaseSTR.Fase0_Inicial)
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
    '.......................................................
    Private Sub CopiarSelNumericamenteMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopiarSelNumericamenteMenuItem.Click
        Try

            ' The bar count label is refreshed after the copy screen closes, so it reflects any
            ' bars the copy added.
            Estruct.MostrarPantallaCopiarSeleccion()

            Redibujar()
            LInfo2.Text = "Nº BARRAS:" & Format$(Estruct.ColBarras.Count)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


#Region "MENU BORRAR"
    '.......................................................
    Private Sub BorrarBarrasPorNumeroMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarBarrasPorNumeroMenuItem.Click
        Try

            Dim nBarra As String = ""
            ' The answer is parsed only when StrInputBox returns True; a number outside 1 to
            ' ColBarras.Count is ignored without a message.
            If MITEVEX.Util.StrInputBox("¿Qué barra desea borrar?", nBarra, True, False, "", False, False, False, False) Then
                Dim NumBarra As Integer = nBarra.A_Integer(False)

                If NumBarra > 0 And NumBarra <= Estruct.ColBarras.Count Then
                    ' Remove receives the structure as well; afterwards the count label is
                    ' updated, the phase returns to initial and the view is redrawn.
                    Estruct.ColBarras.Remove(NumBarra, Estruct)
                    LInfo2.Text = "Nº BARRAS: " & Format$(Estruct.ColBarras.Count)
                    Cambiar_Fase(FaseSTR.Fase0_Inicial)
                    Redibujar()
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub
    '.......................................................
    Private Sub BorrarBarrasSeleccionadasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarBarrasSeleccionadasToolStripMenuItem.Click
        Try


            ' All selected bars are deleted through BorrarSeleccion, then the count label is
            ' updated, the phase returns to initial and the view is redrawn.
            Estruct.ColBarras.BorrarSeleccion(Estruct)
            LInfo2.Text = "Nº BARRAS: " & Format$(Estruct.ColBarras.Count)
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            Redibujar()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


End Class
