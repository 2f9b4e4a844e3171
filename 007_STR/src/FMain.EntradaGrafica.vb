' Handles the drawing form's mouse clicks and side-panel controls for a structural model held in
' Estruct. Clicks on P1 are first checked against the pan arrows, then dispatched by the current
' Fase to create nodes, bars, supports and node loads, to delete nodes or supports, or to copy and
' paste. Other handlers set diagram display options, load recent files, open the zoom menu and
' redistribute moments. Several values persist between clicks: CX/CZ hold the pointer position,
' Aux_1 holds a bar's start node from phase 2 to phase 3, and CoordenadasInicioCopia holds the
' copy origin from phase 152 to 153. Most handlers redraw afterwards and report exceptions through
' Util.MostrarError.
Imports SL.Documento
Imports SL.Dibujo
Imports SL.RutinasConcretas
Imports SL.SWGlobales
Imports STR.StrGlobales.ModGlobal
Imports MITEVEX
Imports TallaVik

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "Menu Archivo"
    ''' <summary>
    ''' Asks for a percentage and redistributes My in the selected bars. It requires a selection and
    ''' NPI of at least 2. When moments were already redistributed it asks for confirmation and
    ''' proposes 0 instead of 15, so the user must type a value deliberately.
    ''' </summary>
    Private Sub BRedMomentos_Click(sender As System.Object, e As System.EventArgs) Handles BRedMomentos.Click
        Try
            ' The empty Then branch means work continues only when bars are selected; otherwise
            ' the user is told and the handler stops.
            If Estruct.ColBarras.Hay_seleccion Then
            Else
                MsgBox("Seleccione las barras donde aplicar la redistribución")
                Exit Sub
            End If

            Dim Porcentaje As Double
            If Estruct.MomentosRedistribuidos Then
                If MsgBox("Los momentos ya estaban redistribuidos. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Porcentaje = 0
            Else
                Porcentaje = 15
            End If

            ' NPI is the number of interpolation points, and redistribution needs at least two of
            ' them.
            If Estruct.NPI <= 1 Then
                MsgBox("El nº de puntos de interpolación debe ser >=2")
                Exit Sub
            End If

            If MsgBox("Se redistribuirán los momentos flectores My" &
                      " en todas las barras seleccionadas, bajando negativos y aumentando positivos barra a barra", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim s As String = InputBox("Porcentaje de redistribución", , Porcentaje)
                ' Whatever the user typed is converted here, and a zero result is refused before
                ' the model is touched.
                Porcentaje = s.A_Double(False)
                If Porcentaje = 0 Then
                    MsgBox("EL % no puede ser cero")
                    Exit Sub
                End If
                Estruct.RedistribuirMomentos(Porcentaje)
                Redibujar()
            Else
                Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens the diagram-type picker near the form's top-left corner and relabels the button. In
    ''' the diagram phases 301–307 or 310 it moves to the phase for the chosen law: LeyActual 0
    ''' gives 310, and LeyActual 3 gives 300 + 3 = 303.
    ''' </summary>
    Private Sub B_tipos_esf_Click(sender As Object, e As EventArgs) Handles B_tipos_esf.Click
        Try

            Estruct.MostrarPantallaSeleccionDiagrama(Me.Top + 100, Me.Left + 50, False)

            PonerNombreLeyEnBoton()

            T_1.Text = ""
            T_2.Text = ""
            Select Case Fase
                Case 301 To 307, 310
                    Select Case Estruct.LeyActual
                        Case 0
                            Cambiar_Fase(310)
                        Case Else
                            Cambiar_Fase(300 + Estruct.LeyActual)
                    End Select
                    ' With no load hypothesis chosen (index 0 or -1), the handler returns before
                    ' calculating, which also skips MostrarBotonRedistr.
                    If CoHipotesisNumero.SelectedIndex <= 0 Then Exit Sub
                    DiagramaCalcular()
                    Redibujar()
                ' In phase 311 the phase is left unchanged and nothing is recalculated.
                Case 311
            End Select
            MostrarBotonRedistr()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Moves the screen point XX, YY onto the nearest reference-axis intersection. It finds the
    ''' axis closest to the point, intersects that axis with every other axis, keeps the
    ''' intersection closest to the point and converts it back to screen coordinates. It returns
    ''' True when at least one axis yields its extremes, and False otherwise or on an exception.
    ''' </summary>
    Private Function EjesRefDimeCoordenadas(ByRef XX As Single, ByRef YY As Single) As Boolean
        Try
            Dim Px As Double, Py As Double, DD As Double
            Dim X1 As Double, X2 As Double, Y1 As Double, Y2 As Double, X As Double
            Dim P1X As Double, P1Y As Double, P2X As Double, P2Y As Double, P3X As Double
            Dim D As Double
            Dim e1 As Integer, i As Integer
            Dim e As Boolean
            e1 = -1

            ' Px, X and Py receive the first, second and third world coordinates, the same order
            ' INPUT_NODE uses for X, Y, Z. Each working plane therefore pairs a different two of
            ' them: plane 0 uses Px/Py, plane 1 uses X/Py and plane 2 uses Px/X.
            Estruct.VA.Tr_SCREEN_W3D(Estruct.PlanoTrabajo, Estruct.Sesion.CoordenadaFija, XX, YY, Px, X, Py)


            For i = 0 To Estruct.ColEjes.Count - 1
                With Estruct.ColEjes(i)
                    ' Both out-of-plane end coordinates are written into P3X, whose value is not
                    ' used afterwards.
                    If .CoordenadasExtremos(Estruct, Estruct.PlanoTrabajo, X1, Y1, P3X, X2, Y2, P3X) Then
                        Select Case Estruct.PlanoTrabajo
                            Case 0
                                DD = DimeDistancia_PuntoARecta2D(Px, Py, X1, Y1, X2, Y2)
                            Case 1
                                DD = DimeDistancia_PuntoARecta2D(X, Py, X1, Y1, X2, Y2)
                            Case 2
                                DD = DimeDistancia_PuntoARecta2D(Px, X, X1, Y1, X2, Y2)
                        End Select
                        ' Starting e1 at -1 makes the first axis with extremes the initial
                        ' candidate, because D still holds 0 at that point.
                        If e1 = -1 Or DD < D Then
                            e1 = i
                            D = DD
                        End If
                    End If
                End With
            Next


            If e1 >= 0 Then
                For i = 0 To Estruct.ColEjes.Count - 1
                    If e1 = i Then
                        Continue For
                    End If
                    With Estruct.ColEjes(i)
                        ' Each other axis is intersected with the nearest axis e1 using their
                        ' in-plane end points V/W. Distances are measured from the original click,
                        ' not from axis e1.
                        If DimeInterseccionDosRectas2D(Estruct.ColEjes(e1).V1, Estruct.ColEjes(e1).W1, Estruct.ColEjes(e1).V2, Estruct.ColEjes(e1).W2, .V1, .W1, .V2, .W2, P1X, P1Y) Then
                            Select Case Estruct.PlanoTrabajo
                                Case 0
                                    DD = Math.Sqrt(((P1X - Px) ^ 2 + (P1Y - Py) ^ 2))
                                Case 1
                                    DD = Math.Sqrt(((P1X - X) ^ 2 + (P1Y - Py) ^ 2))
                                Case 2
                                    DD = Math.Sqrt(((P1X - Px) ^ 2 + (P1Y - X) ^ 2))
                            End Select
                            ' e is a Boolean, so e = 0 is true until the first intersection is
                            ' stored. That first intersection replaces D from the axis search, and
                            ' later ones must be closer to win.
                            If e = 0 Or DD < D Then
                                P2X = P1X
                                P2Y = P1Y
                                D = DD
                                e = True
                            End If
                        End If
                    End With
                Next
                ' If no other axis crosses e1, the point is left where it was clicked, yet the
                ' function still returns True.
                If e = True Then
                    Select Case Estruct.PlanoTrabajo
                        Case 0
                            Px = P2X
                            Py = P2Y
                        Case 1
                            X = P2X
                            Py = P2Y
                        Case 2
                            Px = P2X
                            X = P2Y
                    End Select

                End If

                ' XX and YY are ByRef, so the caller's CX and CZ now hold the snapped screen
                ' position.
                Estruct.VA.Tr_W3D_SCREEN(Px, X, Py, XX, YY)
                EjesRefDimeCoordenadas = True
                Exit Function
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Creates a node at the clicked position. The very first node is placed at world 0,0,0, and
    ''' its screen position becomes the view origin. Later nodes are snapped to an axis intersection
    ''' or to the grid, converted to world coordinates and rounded.
    ''' </summary>
    Private Sub INPUT_NODE()
        Try
            Dim XReal As Double, YReal As Double, ZReal As Double
            Dim i As Integer
            If Estruct.ColNudos.Count = 0 Then
                Estruct.VA.XsOrigen = CX
                Estruct.VA.YsOrigen = CZ
                XReal = 0
                YReal = 0
                ZReal = 0
                DibujarRegla()
            Else
                If TSB_EjesAlinearNudos.Checked Then
                    ' With axis alignment on, a click that cannot be related to any axis creates
                    ' no node.
                    If Not EjesRefDimeCoordenadas(CX, CZ) Then
                        MsgBox("No encontré la intersección de los ejes. Pinche más cerca.")
                        Exit Sub
                    End If
                Else
                    Estruct.Sesion.Malla.Snap_To_Grid(Estruct, CX, CZ)
                End If



                Estruct.VA.Tr_SCREEN_W3D(Estruct.PlanoTrabajo, Estruct.Sesion.CoordenadaFija, CX, CZ, XReal, YReal, ZReal)
                ' Format rounds with the session distance format and the string is converted back
                ' to Double; with a format of "0.00", 1.234 becomes 1.23.
                XReal = Format(XReal, Estruct.Sesion.FmtDistancia)
                YReal = Format(YReal, Estruct.Sesion.FmtDistancia)
                ZReal = Format(ZReal, Estruct.Sesion.FmtDistancia)

            End If
            With Estruct.ColNudos
                ' When Add fails, i holds the number of the node already at that position, which
                ' the message reports.
                If .Add(EVROLIN.Datos.PA_Texto(XReal), EVROLIN.Datos.PA_Texto(YReal), EVROLIN.Datos.PA_Texto(ZReal), Estruct, "", i) Then
                    ' For the first node the ruler is redrawn as well, since the view origin was
                    ' just moved, and the node-count label is not updated.
                    If Estruct.ColNudos.Count = 1 Then
                        Redibujar()
                        DibujarRegla()
                        Exit Sub
                    End If
                Else
                    MsgBox("El nudo NO puede ser creado, el nudo " & i & " está en esa posición.")
                End If
            End With

            Redibujar()
            LInfo2.Text = "Nº NUDOS:" & Format(Estruct.ColNudos.Count, "")

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a bar over two clicks: phase 2 picks the start node into Aux_1 and phase 3 picks the
    ''' end node and adds the bar. A click on the middle of the current bar splits it in two and
    ''' uses the new node. The new node is taken to be the last in ColNudos, numbered Count.
    ''' </summary>
    Private Sub InputBarra(FFase As Integer)
        Try
            Dim e As Integer
            Select Case FFase
                Case 2
                    Dim ee As Integer
                    e = 0
                    If Estruct.Pointer_On_Node(e, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                        ' ee > 0 means several nodes coincide under the pointer, so the start node
                        ' would be ambiguous and is refused.
                        If ee > 0 Then
                            MsgBox("Hay más de un nudo en esa posicion")
                        Else
                            Cambiar_Fase(3)
                            Aux_1 = e
                        End If
                    Else
                        If _MitadBarraActual And _BarraActual > 0 Then
                            If Estruct.Barra_DividirEnPartesIguales(_BarraActual, 2) Then
                                Cambiar_Fase(3)
                                Aux_1 = Estruct.ColNudos.Count
                            End If
                        End If
                    End If


                Case 3
                    Dim EncontradoPuntero As Boolean
                    Dim J As Integer

                    e = 0
                    EncontradoPuntero = Estruct.Pointer_On_Node(e, CX, CZ, Estruct.Sesion.CoordenadaFija, J)

                    ' The same coincidence check applies to the end node before any fallback is
                    ' tried.
                    If J > 0 Then
                        MsgBox("Hay mas de un nudo en esa posicion")
                    Else
                        If Not EncontradoPuntero Then
                            If _MitadBarraActual And _BarraActual > 0 Then
                                If Estruct.Barra_DividirEnPartesIguales(_BarraActual, 2) Then
                                    EncontradoPuntero = True
                                    e = Estruct.ColNudos.Count
                                End If
                            End If
                        End If
                        ' As a last resort the nearest node is used; a result of 0 means none was
                        ' found and no bar is made.
                        If Not EncontradoPuntero Then
                            e = Estruct.ColNudos.NudoMasCercano(Estruct, CX, CZ)
                            If e > 0 Then EncontradoPuntero = True
                        End If

                        If EncontradoPuntero Then
                            Dim sSeccion As String = TSC_Seccion.Text
                            ' Section and material numbers come from the combo texts split at "-".
                            ' Values below 0 or above the collection size become 0. The material
                            ' bound uses ColSeccion.Materiales.Count.
                            Dim n As Integer = EVROLIN.Datos.VCad(sSeccion, "-").Trim.A_Integer(False)
                            If n < 0 Then n = 0
                            If n > Estruct.ColSeccion.Count Then n = 0
                            Dim sMaterial As String = TSC_Material.Text
                            Dim m As Integer = EVROLIN.Datos.VCad(sMaterial, "-").Trim.A_Integer(False)
                            If m < 0 Then m = 0
                            If m > Estruct.ColSeccion.Materiales.Count Then m = 0
                            ' The new bar runs from the start node kept in Aux_1 to node e. Its
                            ' length and direction are computed next on the last bar, numbered
                            ' ColBarras.Count.
                            Estruct.ColBarras.Add(CInt(Aux_1), e, n, m, 0, 0, 0, "", "", 0, 0, 0, 0, 1, "")
                            Estruct.HayCambios = True
                            Estruct.Barra_CalcLongitud(Estruct.ColBarras.Count)
                            Estruct.Barra_Direccion(Estruct.ColBarras.Count, 0, 0, 0, 0, 0)
                            Redibujar()
                            Aux_1 = 0
                            ' Fase is set directly rather than through Cambiar_Fase, so the next
                            ' click starts a new bar in phase 2.
                            Fase = 2

                        End If
                    End If

            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pans the view by a tenth of the picture size when the pointer is over one of the four
    ''' arrows; an 800-pixel-wide P1 shifts 80. It returns True after panning, and False (the
    ''' default) when no arrow is hit or an exception is swallowed.
    ''' </summary>
    Private Function Flechas_Click() As Boolean
        Try

            If _PunteroEnFlechaIzquierda Then
                Estruct.VA.XsOrigen -= P1.Width / 10
                Return True
            ElseIf _PunteroEnFlechaDerecha Then
                Estruct.VA.XsOrigen += P1.Width / 10
                Return True
            ElseIf _PunteroEnFlechaSup Then
                Estruct.VA.YsOrigen -= P1.Height / 10
                Return True
            ElseIf _PunteroEnFlechaInf Then
                Estruct.VA.YsOrigen += P1.Height / 10
                Return True
            End If
        Catch
        End Try
    End Function


    ''' <summary>
    ''' A click is first tried as a pan arrow. Otherwise, only when Visu is 0, it is dispatched by
    ''' Fase: 1 node, 2–3 bar, 99–130 support, 51–56 node load, 12 delete node, 13 delete support,
    ''' 152–153 copy and paste.
    ''' </summary>
    Private Sub P1_Click(sender As Object, e As EventArgs) Handles P1.Click
        Try
            Dim Nudo As Integer, Texto As String = ""

            If Flechas_Click() Then
                Redibujar()
                Exit Sub
            End If

            Select Case Visu
                Case 1
                Case 0
                    Select Case Fase
                        Case 1 : INPUT_NODE()
                        Case 2, 3 : InputBarra(Fase)
                        ' Supports are applied only when exactly one node lies under the pointer.
                        Case 99 To 130

                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                If ee > 0 Then
                                    MsgBox("Hay mas de un nudo en esa posicion")
                                Else
                                    Input_support(Nudo)
                                    Redibujar()
                                End If
                            End If
                        ' Node loads are added only when the hypothesis type index is 0 and a
                        ' hypothesis number above 0 is chosen. The load component is Fase - 50, so
                        ' phase 53 gives component 3.
                        Case 51 To 56
                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                If ee > 0 Then
                                    MsgBox("Hay mas de un nudo en esa posicion")
                                Else
                                    If CoHipotesisTipo.SelectedIndex = 0 Then
                                        Dim N_Est As Integer = CoHipotesisNumero.SelectedIndex
                                        If N_Est = 0 Then
                                            Exit Sub
                                        End If
                                        Texto += "(" & Estruct.Ud_Fza & ")"
                                        Dim S1 As String = InputBox("CARGA:", "LOAD:")
                                        If S1.Trim = "" Then Exit Sub
                                        ' Where the decimal separator is not "." and the input
                                        ' lacks it, dots are replaced; with "," as separator,
                                        ' "2.5" becomes "2,5" before conversion.
                                        If gl_SepDec <> "." Then
                                            If InStr(S1, gl_SepDec) = 0 Then
                                                If InStr(S1, ".") > 0 Then
                                                    S1 = S1.Replace(".", gl_SepDec)
                                                End If
                                            End If
                                        End If
                                        Dim D As Double = S1.A_Double(False)
                                        Estruct.ColEstados(N_Est).ColCargasNudo.Add(D, Fase - 50, Nudo, "")
                                        Redibujar()
                                    End If
                                End If
                            End If
                        Case 12
                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                If ee > 0 Then
                                    ' When nodes coincide, the user confirms deleting the one
                                    ' Pointer_On_Node returned.
                                    If MsgBox("Hay mas de un nudo en esa posicion" & vbCrLf & "Borraré el nudo: " & Nudo, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                End If
                                Estruct.ColNudos.Remove(Nudo, Estruct)
                                Redibujar()
                                LInfo2.Text = "Nº NUDOS:" & Format(Estruct.ColNudos.Count, "")
                            End If
                        Case 13
                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                If ee > 0 Then
                                    MsgBox("Hay mas de un nudo en esa posicion")
                                Else
                                    If Not Estruct.ColNudos.Item(Nudo).BorrarApoyo() Then
                                        MsgBox("No pude borrar el apoyo")
                                    End If
                                    Redibujar()
                                End If
                            End If
                        ' First click of copy/paste: stores the copy origin, using an existing
                        ' node's exact coordinates or else the snapped, rounded world point.
                        Case 152
                            Estruct.Sesion.Malla.Snap_To_Grid(Estruct, CX, CZ)

                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                CoordenadasInicioCopia(1) = Estruct.ColNudos.Item(Nudo).X
                                CoordenadasInicioCopia(2) = Estruct.ColNudos.Item(Nudo).Y
                                CoordenadasInicioCopia(3) = Estruct.ColNudos.Item(Nudo).Z
                            Else
                                Estruct.VA.Tr_SCREEN_W3D(Estruct.PlanoTrabajo, Estruct.Sesion.CoordenadaFija, CX, CZ, CoordenadasInicioCopia(1), CoordenadasInicioCopia(2), CoordenadasInicioCopia(3))
                                CoordenadasInicioCopia(1) = Format(CoordenadasInicioCopia(1), Estruct.Sesion.FmtDistancia)
                                CoordenadasInicioCopia(2) = Format(CoordenadasInicioCopia(2), Estruct.Sesion.FmtDistancia)
                                CoordenadasInicioCopia(3) = Format(CoordenadasInicioCopia(3), Estruct.Sesion.FmtDistancia)
                            End If

                            ' The stored origin is converted back to screen so the marker sits
                            ' exactly on it.
                            Estruct.VA.Tr_W3D_SCREEN(CoordenadasInicioCopia(1), CoordenadasInicioCopia(2), CoordenadasInicioCopia(3), CX, CZ)


                            ' The cross and circle are drawn straight onto P1 rather than through
                            ' Redibujar, so they stay only until the next full redraw.
                            Dim g As Graphics = P1.CreateGraphics
                            Dibujo.Linea(g, Pens.DarkGreen, CX - 0.2, CZ, CX + 0.2, CZ, "")
                            Dibujo.Linea(g, Pens.DarkGreen, CX, CZ - 0.2, CX, CZ + 0.2, "")
                            Dibujo.Circulo(g, CX, CZ, 0.15, False)
                            g.Dispose()


                            Cambiar_Fase(153)
                        ' Second click: the destination is found the same way, and the selection
                        ' is pasted using the origin from phase 152 and this point.
                        Case 153
                            Dim X1 As Double, Y1 As Double, Z1 As Double
                            Estruct.Sesion.Malla.Snap_To_Grid(Estruct, CX, CZ)

                            Dim ee As Integer
                            Nudo = 0
                            If Estruct.Pointer_On_Node(Nudo, CX, CZ, Estruct.Sesion.CoordenadaFija, ee) Then
                                X1 = Estruct.ColNudos.Item(Nudo).X
                                Y1 = Estruct.ColNudos.Item(Nudo).Y
                                Z1 = Estruct.ColNudos.Item(Nudo).Z
                            Else
                                Estruct.VA.Tr_SCREEN_W3D(Estruct.PlanoTrabajo, Estruct.Sesion.CoordenadaFija, CX, CZ, X1, Y1, Z1)
                            End If

                            X1 = Format(X1, Estruct.Sesion.FmtDistancia)
                            Y1 = Format(Y1, Estruct.Sesion.FmtDistancia)
                            Z1 = Format(Z1, Estruct.Sesion.FmtDistancia)

                            Estruct.PegarSeleccion(CoordenadasInicioCopia(1), CoordenadasInicioCopia(2), CoordenadasInicioCopia(3),
                                                   X1, Y1, Z1)

                            Redibujar()
                            LInfo2.Text = "Nº BARRAS:" & Format(Estruct.ColBarras.Count, "")
                    End Select
            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

#Region "Barra Vertical Tableta Diagramas"
    ''' <summary>
    ''' Sets how many points show diagram values; a redraw is needed only while values are
    ''' displayed.
    ''' </summary>
    Private Sub c_n_p_SelectedIndexChanged(sender As Object, e As EventArgs) Handles c_n_p.SelectedIndexChanged
        Try
            Estruct.OpcDib_DiagramaValoresPuntos = c_n_p.Text.A_Integer(False)
            If Estruct.OpcDib_DiagramaValores Then Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Each recent-file item stores the file path as its text. A path that no longer exists clears
    ''' and hides its item. When CerrarArchivo returns False, the current file stays open and
    ''' nothing is loaded.
    ''' </summary>
    Private Sub ArchivoUltimoMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoUltimo1MenuItem.Click,
            ArchivoUltimo2MenuItem.Click,
            ArchivoUltimo3MenuItem.Click,
            ArchivoUltimo4MenuItem.Click,
            ArchivoUltimo5MenuItem.Click
        Try
            Dim mnuB As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim f As String = mnuB.Text
            If f <> "" Then
                If System.IO.File.Exists(f) Then
                    If Not CerrarArchivo(False) Then Exit Sub
                    LeerArchivo(f)
                    ComprobarPDelta()
                    DibujarRegla()
                Else
                    MsgBox("Archivo no encontrado" & vbCrLf & f)
                    mnuB.Text = ""
                    mnuB.Visible = False
                End If
            End If
            mnuB = Nothing
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _O_MAXMIN_2_CheckedChanged(sender As Object, e As EventArgs) Handles _O_MAXMIN_0.CheckedChanged, _O_MAXMIN_1.CheckedChanged, _O_MAXMIN_2.CheckedChanged

        Try
            ' Returns early while Estruct is Nothing, since these events can fire before a model
            ' exists.
            If Estruct Is Nothing Then Exit Sub
            If _O_MAXMIN_0.Checked Then
                Estruct.OpcDib_DiagramaMaximos = True
                Estruct.OpcDib_DiagramaMinimos = True
            ElseIf _O_MAXMIN_1.Checked Then
                Estruct.OpcDib_DiagramaMaximos = True
                Estruct.OpcDib_DiagramaMinimos = False
            ElseIf _O_MAXMIN_2.Checked Then
                Estruct.OpcDib_DiagramaMaximos = False
                Estruct.OpcDib_DiagramaMinimos = True
            End If
            ' Clearing and restoring T_factor's text leaves it unchanged but raises its
            ' TextChanged event twice; no Redibujar call is made here.
            Dim t As String = T_factor.Text
            T_factor.Text = ""
            T_factor.Text = t

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub ChMaximos_CheckedChanged(sender As Object, e As EventArgs) Handles ChMaximos.CheckedChanged
        Try
            ' Toggles value labels at diagram maxima and redraws at once.
            Estruct.OpcDib_DiagramaValoresMaximos = ChMaximos.Checked
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub ChMinimos_CheckedChanged(sender As Object, e As EventArgs) Handles ChMinimos.CheckedChanged
        Try
            ' Same as for maxima, but for the minimum values.
            Estruct.OpcDib_DiagramaValoresMinimos = ChMinimos.Checked
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub T_UNA_B_TextChanged(sender As Object, e As EventArgs) Handles T_UNA_B.TextChanged
        Try
            ' Ajustar_Rango limits the text to 0 through the bar count, and the handler stops when
            ' it returns False. The chosen bar applies only in single-bar mode (_o_b_s_0), and an
            ' out-of-range number falls back to 0.
            If Not Ajustar_Rango(T_UNA_B, 0, Estruct.ColBarras.Count) Then Exit Sub
            If _o_b_s_0.Checked Then
                Dim e1 As Integer = T_UNA_B.Text.A_Integer(False)
                If e1 < 0 Or e1 > Estruct.ColBarras.Count Then e1 = 0
                Estruct.OpcDib_DiagramaSelBarras = e1
                Redibujar()
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_EjesMostrar_Click(sender As Object, e As EventArgs) Handles TSB_EjesMostrar.Click
        Try
            Estruct.OpcDib_EjesReferencia = TSB_EjesMostrar.Checked
            ' Showing reference axes switches off grid display and grid snapping, so node
            ' placement does not mix the two.
            If TSB_EjesMostrar.Checked Then
                TSB_MallaMostrar.Checked = False
                TSB_MallaAlinear.Checked = False
            End If
            Redibujar()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

#Region "ZOOM"
    ''' <summary>
    ''' Pressing on either ruler opens the zoom menu at the mouse position within that ruler.
    ''' </summary>
    Private Sub P_ZOOM_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictReglaV.MouseDown, PictReglaH.MouseDown
        Try
            MITEVEX.Form.Control.__Menu.__PopUp(sender, ZoomMenuItem, e.X, e.Y)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region


End Class
