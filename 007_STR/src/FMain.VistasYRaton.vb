' Handles the main form's menu, toolbar and mouse events for the structure being edited. Menu
' handlers change bar properties, the view projection and bar names or numbers, and then call
' Redibujar to repaint. Mouse handlers on the drawing panel P1 store the pointer position in CX
' and CZ and test it against the edge arrows, nodes and bars. Fase and Visu decide what a click
' does, and the hover results feed the status labels and the repaint flag. Input_support applies
' support restraints to a node, chosen by the current Fase code.
Imports SL.Dibujo
Imports TallaVik
Imports SW.Util
Imports SW.Form.Control

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ' Para la visu en planta, alzado o 3d y dibujo de los nudos, etc
    ' Coords en pixels de la pantalla de Windows

#Region " Barras "

    ''' <summary>Asigna los coef. de reducción de rigidez de la barra o las barras seleccionadas</summary>
    Private Sub AsignarCoefReduccionDeRigidezMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AsignarCoefReduccionDeRigidezMenuItem.Click
        ' Asigna el Coef. de reducción de rigidez 
        Dim NBarra As Integer
        Dim Sux As String
        Dim LlamadaDesdeSelMenu As Boolean
        Try
            ' ¿Ha seleccionado todas las barras?
            If Not Estruct.ColBarras.Hay_seleccion Then
                ' With no bars selected, the user picks one bar by number; the checks below accept
                ' only 1 to ColBarras.Count.
                NBarra = InputBox("Nº de barra a la que se desea asignar el coef. de reducción de rigidez:").A_Integer(False)
                If NBarra <= 0 Or NBarra > Estruct.ColBarras.Count Then
                    DarMensaje("Cancelado")
                    Exit Sub
                End If
                ' The bar is selected only for the length of this command, so the loop at the end
                ' can treat one bar and a selection the same way. LlamadaDesdeSelMenu records this
                ' so the temporary selection is cleared afterwards.
                Estruct.ColBarras(NBarra).Selected = True
                Estruct.ColBarras.Hay_seleccion = True
                LlamadaDesdeSelMenu = True
                Sux = InputBox("Coef. de reducción de rigidez de la barra " & NBarra)
            Else
                Sux = InputBox("Coef. de reducción de rigidez de las barras seleccionadas:")
            End If
            ' Typed dots are converted to the local decimal separator before parsing. For example,
            ' with gl_SepDec = "," the entry "0.5" becomes "0,5".
            If gl_SepDec <> "." And InStr(Sux, ".") > 0 Then Sux = Sux.Replace(".", gl_SepDec)

            ' An empty entry cancels but does not leave the handler early, so the cleanup at the
            ' end still clears a temporary selection.
            If Sux = "" Then
                DarMensaje("Cancelado")
            Else
                Dim Coef As Double = Sux.A_Double(False)
                ' aviso del cero
                If Coef = 0 Then
                    If MsgBox("Se va a asignar un coef. de reducción de rigidez igual a cero.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        DarMensaje("Cancelado")
                        If LlamadaDesdeSelMenu Then
                            Estruct.ColBarras.AnularSeleccion()
                            FinalizarOpcionesVisualizacion()
                            Redibujar()
                        End If
                        Exit Sub
                    End If
                End If
                Cursor.Current = Cursors.WaitCursor
                ' Every selected bar gets the same coefficient in K_I, overwriting its previous
                ' value.
                For NBarra = 1 To Estruct.ColBarras.Count
                    If Estruct.ColBarras(NBarra).Selected Then
                        Estruct.ColBarras(NBarra).K_I = Coef
                    End If
                Next
                DarMensaje("OK")
            End If
            ' Only a selection made by this handler is cleared; a selection the user made
            ' beforehand is kept.
            If LlamadaDesdeSelMenu Then
                Estruct.ColBarras.AnularSeleccion()
                FinalizarOpcionesVisualizacion()
                Redibujar()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Vistas "

    Private Sub PuntoDeVistaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PuntoDeVistaToolStripMenuItem.Click
        MostrarVista3D()
    End Sub

    Private Sub VistaPlantaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaPlantaMenuItem.Click
        Estruct.VA_Planta()
        Redibujar()
    End Sub

    Private Sub VistaAlzadoXZMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaAlzadoXZMenuItem.Click
        Estruct.VA_AlzadoXZ()
        Redibujar()
    End Sub

    Private Sub VistaAlzadoYZMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaAlzadoYZMenuItem.Click
        Estruct.VA_AlzadoYZ()
        Redibujar()
    End Sub

    Private Sub VistaIsometricaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaIsometricaMenuItem.Click
        Try
            ' Each of these preset handlers resets the projection parameters first and then
            ' repaints.
            Estruct.VA_Isometrica()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VistaAxonometricaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaAxonometricaMenuItem.Click
        MostrarVista3D()
    End Sub

    Private Sub VistaCaballera455MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaCaballera455MenuItem.Click
        Try
            Estruct.VA_Caballera()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VistaCaballera451MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaCaballera451MenuItem.Click
        Try
            ' Cavalier view with all three axis scales at 1 and a receding angle of Math.PI / 4,
            ' which is 45 degrees.
            With Estruct.VA
                .tipo = __Vista.TiposVista.Caballera
                .escalaX3D = 1
                .escalaZ3D = 1
                .escalaY3D = 1
                .Alfa3D = 0
                .Beta3D = Math.PI / 4
            End With
            ' Called after the view parameters change and before Redibujar, so that the node
            ' drawing positions are computed from the new settings.
            Estruct.ColNudos_Transforma_W3d_W2d(Nothing)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VistaCaballera305MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaCaballera305MenuItem.Click
        Try
            ' Cavalier view at Math.PI / 6, which is 30 degrees, with the Y axis drawn at half
            ' scale (escalaY3D = 0.5).
            With Estruct.VA
                .tipo = __Vista.TiposVista.Caballera
                .escalaX3D = 1
                .escalaZ3D = 1
                .escalaY3D = 0.5
                .Alfa3D = 0
                .Beta3D = Math.PI / 6
            End With
            Estruct.ColNudos_Transforma_W3d_W2d(Nothing)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VistaCaballera301MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VistaCaballera301MenuItem.Click
        Try
            ' Cavalier view at 30 degrees with the Y axis at full scale; it differs from the
            ' previous handler only in escalaY3D.
            With Estruct.VA
                .tipo = __Vista.TiposVista.Caballera
                .escalaX3D = 1
                .escalaZ3D = 1
                .escalaY3D = 1
                .Alfa3D = 0
                .Beta3D = Math.PI / 6
            End With
            Estruct.ColNudos_Transforma_W3d_W2d(Nothing)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_3D_Click(sender As System.Object, e As System.EventArgs) Handles TSB_3D.Click
        MostrarVista3D()
    End Sub

    Private Sub TSB_Vistas_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TSB_Vistas.MouseDown
        ' e.X is relative to the button, so the button's left edge inside TS1 is added to open the
        ' popup under the pointer in toolstrip coordinates.
        __Menu.__PopUp(TS1, VistasMenuItem, TSB_Vistas.Bounds.Left + e.X, e.Y)
    End Sub

    Private Sub TSB_Seleccionar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        __Menu.__PopUp(TS1, SeleccionarMenuItem, e.X, e.Y)
    End Sub

    ''' <summary>Muestra la pantalla de Vista sólo (ocupando todo el espacio posible) o incluyendo los paneles y barras laterales</summary>
    Private Sub TSB_PantallaCompleta_Click(sender As System.Object, e As System.EventArgs) Handles TSB_PantallaCompleta.Click
        Estruct.MostrarPantallaVistaCompleta()
        Redibujar()
    End Sub

#End Region

#Region " Barras. Giro, Rotulas, Dividir, Nombres "

    Private Function GirarSeleccionBarras(Relativo As Boolean) As Boolean
        Dim i As Integer
        Dim Rad As Double
        Try
            ' In absolute mode an empty entry cancels. In relative mode the typed text is parsed
            ' directly, without that check.
            If Not Relativo Then
                Dim SuxGiro As String = InputBox("Giro de las barras seleccionadas en grados (º):")
                If SuxGiro = "" Then
                    DarMensaje("Cancelado")
                    Exit Function
                End If
                Rad = SuxGiro.A_Double(False)
            Else
                Rad = InputBox("Giro relativo de las barras seleccionadas en grados (º):").A_Double(False)
            End If
            ' The entry is in degrees and is stored in radians. For example, 90 becomes 90 * PI /
            ' 180 ≈ 1.5708.
            Rad = Rad * Math.PI / 180
            Cursor.Current = Cursors.WaitCursor
            For i = 1 To Estruct.ColBarras.Count
                If Estruct.ColBarras(i).Selected Then
                    ' Absolute mode overwrites Incl. Relative mode adds to it, so entering 30
                    ' twice turns a bar with Incl = 0 to about 1.0472 rad (60 degrees).
                    If Not Relativo Then
                        Estruct.ColBarras(i).Incl = Rad
                    Else
                        Estruct.ColBarras(i).Incl = Estruct.ColBarras(i).Incl + Rad
                    End If
                End If
            Next
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BarrasGiroEnValorAbsolutoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarrasGiroEnValorAbsolutoMenuItem.Click
        GirarSeleccionBarras(False)
    End Sub

    Private Sub BarrasIncrementoDeGiroMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarrasIncrementoDeGiroMenuItem.Click
        GirarSeleccionBarras(True)
    End Sub

    ''' <summary>Muestra la pantalla para introducir las rotulas (o excentricidades) en las barras seleccionadas y realiza la asignación</summary>
    Private Sub AsignarRotulasMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AsignarRotulasMenuItem.Click, TSB_Rotulas.Click
        ' Repaints only when MostrarPantallaRotulas returns True.
        If Estruct.MostrarPantallaRotulas() Then Redibujar()
    End Sub

    ''' <summary>Muestra el diálogo para dividir las barras</summary>
    Private Sub DividirBarrasMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DividirBarrasMenuItem.Click
        Try
            Estruct.MostrarPantallaDividirBarras(0)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Asigna un nombre a las barras seleccionadas</summary>
    Private Sub BarrasAsignarNombreSelMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarrasAsignarNombreSelMenuItem.Click
        Dim Sux As String
        Dim NBarrasMod As Integer
        Dim i As Integer
        Dim DrRes As DialogResult
        Try
            If Estruct.ColBarras.Hay_seleccion Then
                ' Preguntar el nombre que se va a asignar
                Sux = InputBox("NOMBRE de las barras seleccionadas:")
                ' An empty name is read as a request to clear names, but only after the user
                ' confirms it.
                If Sux = "" Then
                    If MsgBox("Desea quitarle el nombre a las barras seleccionadas", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        DrRes = DialogResult.Yes
                    End If
                Else
                    DrRes = DialogResult.Yes
                End If
                ' DrRes starts as its default value, DialogResult.None, so only the two branches
                ' above that set Yes lead to the update.
                If DrRes = DialogResult.Yes Then
                    With Estruct.ColBarras
                        ' Counts the bars actually renamed so the count message reflects the
                        ' selection, not the total number of bars.
                        For i = 1 To Estruct.ColBarras.Count
                            With .Item(i)
                                If .Selected Then
                                    .Nombre = Sux
                                    NBarrasMod += 1
                                End If
                            End With
                        Next
                    End With
                    MsgBox(NBarrasMod & " barras actualizadas")
                Else
                    DarMensaje("Cancelado")
                End If
            Else
                MsgBox("No hay barras selecionadas")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Asigna a las barras seleccionadas el nombre de los ejes ortogonales donde se apoyen</summary>
    Private Sub BarrasAsignarNombreEjesMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarrasAsignarNombreEjesMenuItem.Click
        Dim Prefijo As String
        Dim i As Integer
        Dim NN, NP As Integer
        Dim NombN, NombP As String
        Try
            ' An empty or cancelled prompt gives an empty prefix, and the renaming still runs with
            ' the bare axis names.
            Prefijo = InputBox("Prefijo a colocar antes del nombre de los ejes:")
            For i = 1 To Estruct.ColBarras.Count
                With Estruct.ColBarras.Item(i)
                    If .Selected Then
                        NN = .NNeg
                        NP = .NPos
                        ' The name of the reference axes that meet at each end node is looked up.
                        ' A node not on an intersection gives an empty name and the bar is
                        ' skipped.
                        NombN = Estruct.DimeNombreEjesRefInterseccion(NN)
                        NombP = Estruct.DimeNombreEjesRefInterseccion(NP)
                        If NombN <> "" Then
                            ' Example: if both ends give "A-1" and the prefix is "P", the bar is
                            ' named "PA-1". A bar whose ends lie on different intersections keeps
                            ' its name.
                            If NombN = NombP Then  ' Sólo actualiza la barra si los dos nudos extremos están en la misma intersección
                                Estruct.ColBarras(i).Nombre = Prefijo & NombN
                            End If
                        End If
                    End If
                End With
            Next
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub RenumerarBarrasMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RenumerarBarrasMenuItem.Click
        Try
            ' TSL_Info is passed to RenumerarBarras, and the view is repainted afterwards.
            Estruct.RenumerarBarras(TSL_Info)
            Redibujar()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BarrasIntercambiarNumeroMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarrasIntercambiarNumeroMenuItem.Click
        Dim N1, N2 As Integer
        Try
            N1 = InputBox("Número de la primera barra:").A_Integer(False)
            ' The first number must be between 1 and the bar count before the second number is
            ' asked for.
            If N1 > 0 And N1 <= Estruct.ColBarras.Count Then
                N2 = InputBox("Número de la segunda barra:").A_Integer(False)
                ' The second number must also be in range and different from the first. Swap gets
                ' Estruct as well, and "OK" is shown only when it returns True.
                If N2 > 0 And N2 <= Estruct.ColBarras.Count And N1 <> N2 Then
                    ' Se intercambia
                    If Estruct.ColBarras.Swap(Estruct, N1, N2) Then DarMensaje("OK")
                Else
                    DarMensaje("Cancelado")
                End If
            Else
                DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Toolstrip Info Nudo "

    Private Sub TSL_InfoNudo_Click(sender As System.Object, e As System.EventArgs) Handles TSL_InfoNudo.Click
        Dim Sux As String
        Try
            ' Shows the node, bar and load-state counts in a message box; nothing is shown when no
            ' structure is loaded.
            If Estruct IsNot Nothing Then
                Sux = "Nº nudos   = " & Estruct.ColNudos.Count
                Sux = Sux & vbNewLine
                Sux = Sux & "Nº barras  = " & Estruct.ColBarras.Count
                Sux = Sux & vbNewLine
                Sux = Sux & "Nº estados = " & Estruct.ColEstados.Count
                MsgBox(Sux)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region " Seleccionar y MouseDown "

    ''' <summary>
    ''' Gestiona el evento al pulsar un botón: mostrar los menús contextuales, selección en modo fase0, iniciar la visu/modificar
    ''' </summary>
    Private Sub P1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseDown
        Dim NN As Integer
        Try
            If Estruct Is Nothing Then Exit Sub
            ' A click while the pointer is over the left edge arrow is ignored. The flag is set by
            ' Flechas_MouseMove during mouse movement.
            If _PunteroEnFlechaIzquierda Then Exit Sub
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Right                                          ' CLICK con boton derecho 
                    ' The right-button action depends on the current phase: 0 opens context menus,
                    ' 100 to 129 edit supports, and 301 to 307 or 310 open bar diagrams.
                    Select Case STR.Fase
                        Case Is = 0
                            ' A node takes priority over a bar, so a right click on a bar end
                            ' opens the node menu. The node number is stored in the menu's Tag for
                            ' the menu item handlers.
                            If Estruct.Pointer_On_Node(NN, CX, CZ, Estruct.Sesion.CoordenadaFija, 0) Then  ' Se está encima de un nudo
                                NudoContextMenu.Tag = NN
                                PropiedadesNudoMenuItem.Text = "Propiedades del nudo " & NN
                                __Menu.__PopUp(P1, NudoContextMenu, e.X, e.Y)
                            Else
                                If Estruct.Pointer_On_Member(NN, CX, CZ, 0) Then ' Se selecciona la barra sobre la que está el puntero
                                    ' The bar number goes into the menu's Tag, and the menu item
                                    ' text shows it.
                                    BarraContextMenu.Tag = NN
                                    PropiedadesBarraMenuItem.Text = "Propiedades de la barra " & NN
                                    __Menu.__PopUp(P1, BarraContextMenu, e.X, e.Y)
                                End If
                            End If
                        Case 100 To 129
                            If Estruct.Pointer_On_Node(NN, CX, CZ, Estruct.Sesion.CoordenadaFija, 0) Then
                                ' In the support phases a right click on a node opens its support
                                ' editor directly.
                                Estruct.MostrarPantallaEditarApoyo(NN)
                                Redibujar()
                            End If
                        Case 301 To 307, 310
                            If Estruct.Pointer_On_Member(NN, CX, CZ, 0) Then
                                ' The diagram dialog opens only when the current load hypothesis
                                ' number is greater than zero; a click on a bar does nothing
                                ' otherwise.
                                If Estruct.HipotesisActualNumero > 0 Then
                                    Using F As New FDiag
                                        F.Barra = NN
                                        F.Estr = Estruct
                                        F.ShowDialog()
                                    End Using
                                    Redibujar()
                                End If
                            End If
                    End Select
                Case Windows.Forms.MouseButtons.Left
                    ' With the Selection button checked, Visu is forced to 11 before the dispatch,
                    ' except in the editing phases (1 to 299), whose clicks go to P1_Click.
                    ' Visu 0 leaves the left click with no effect.
                    If TS_Seleccionar.Checked And Not (Fase > 0 And Fase < 300) Then Visu = VisuNo.SELEC_W
                    Select Case Visu
                        Case 0 ' Se llamó la ventana Selección desde la barra de menús
                        Case Else
                            Visualization()
                    End Select
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Hit-tests the pointer against the four scroll arrows drawn at the panel edges and sets the
    ''' matching _PunteroEnFlecha flag. It returns True on a hit and otherwise clears all four flags
    ''' and returns False.
    ''' </summary>
    Private Function Flechas_MouseMove(X As Integer, Y As Integer) As Boolean
        Dim WidthPixel As Integer
        Dim HeightPixel As Integer
        Dim MitadFlechaTamaño As Integer
        Try
            ' The side arrows are centred vertically and the top and bottom arrows horizontally,
            ' each spanning half the arrow size on either side of the centre line.
            WidthPixel = CInt(P1.Width / 2)  ' El punto central de la pantalla
            HeightPixel = CInt(P1.Height / 2)
            MitadFlechaTamaño = CInt(_FlechaTamaño / 2)
            ' The tests are an ElseIf chain, so an X inside the left-arrow column stops the search
            ' even when Y misses the arrow. For example, with P1.Height = 400 and _FlechaTamaño =
            ' 20, the left arrow is hit only for Y from 190 to 210.
            If X >= _FlechaMargenIzq AndAlso X <= _FlechaMargenIzq + _FlechaTamaño Then  ' El ratón está encima de la flecha izquierda
                If Y >= HeightPixel - MitadFlechaTamaño AndAlso Y <= HeightPixel + MitadFlechaTamaño Then
                    _PunteroEnFlechaIzquierda = True
                    Return True
                End If
            ElseIf X >= P1.Width - _FlechaTamaño - _FlechaMargenDer AndAlso X <= P1.Width - _FlechaMargenDer Then
                If Y >= HeightPixel - MitadFlechaTamaño AndAlso Y <= HeightPixel + MitadFlechaTamaño Then
                    _PunteroEnFlechaDerecha = True
                    Return True
                End If
            ElseIf Y >= _FlechaMargenSup And Y <= _FlechaMargenSup + _FlechaTamaño Then
                If X >= WidthPixel - MitadFlechaTamaño AndAlso X <= WidthPixel + MitadFlechaTamaño Then
                    _PunteroEnFlechaSup = True
                    Return True
                End If
            ElseIf Y >= P1.Height - _FlechaMargenInf - _FlechaTamaño AndAlso Y <= P1.Height - _FlechaMargenInf Then
                If X >= WidthPixel - MitadFlechaTamaño AndAlso X <= WidthPixel + MitadFlechaTamaño Then
                    _PunteroEnFlechaInf = True
                    Return True
                End If
                ' NO HE PROGRAMADO MÁS FLECHAS
            End If
            ' Reached on any miss, so leaving an arrow clears the flag that P1_MouseDown checks.
            _PunteroEnFlechaSup = False
            _PunteroEnFlechaInf = False
            _PunteroEnFlechaDerecha = False
            _PunteroEnFlechaIzquierda = False
        Catch ex As Exception
            ' Continuar
        End Try
    End Function

    ''' <summary>Gestiona el evento de mover el ratón.</summary>
    Private Sub P1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseMove
        Dim NN As Integer
        Dim OtroNudo As Integer
        Dim _B As Integer
        Dim Act As Boolean
        Dim Ok As Boolean
        Dim XWRef, YWRef, ZWRef As Double
        Dim XPRef, YPRef As Single
        Dim Sux As String
        Try
            If Estruct Is Nothing Then Exit Sub
            ' CX and CZ keep the last pointer position in panel pixels. The hit tests here, the
            ' right-click tests in P1_MouseDown and Visualization use them.
            CX = e.X
            CZ = e.Y
            ' Over an edge arrow the panel is repainted and the node and bar tests are skipped.
            If Flechas_MouseMove(e.X, e.Y) Then
                ' Se ha pasado sobre alguna de las flechas del marco de la pantalla (para hacer scroll redondo)
                P1.Invalidate()
                Exit Sub
            End If
            ' Comprobacion si se ha pasado sobre algun nudo
            Ok = Estruct.Pointer_On_Node(NN, CX, CZ, Estruct.Sesion.CoordenadaFija, OtroNudo)
            TSL_InfoBarra.Text = ""   ' Borra la Barra
            Sux = Estruct.Sesion.FmtDistancia
            If Ok Then
                ' _NudoActual remembers the hovered node, so moving off it can trigger one more
                ' repaint.
                _NudoActual = NN
                With Estruct.ColNudos(NN)
                    Dim sInfoNudo As String = "   X=" & Format(.X, Sux)
                    sInfoNudo &= "   Y=" & Format(.Y, Sux)
                    sInfoNudo &= "   Z=" & Format(.Z, Sux)
                    Estruct.VA.Tr_W2D_SCREEN(.Xp, .Zp, XPRef, YPRef)
                    If OtroNudo > 0 Then
                        sInfoNudo &= "   - Otro nudo: " & OtroNudo
                    End If
                    TSL_InfoNudo.Text = "Nudo: " & NN & sInfoNudo
                End With
                Act = True
            Else  'Si no se ha pasado sobre ningun nudo
                ' Act is set when a node was hovered before, so its highlight is removed.
                If _NudoActual <> 0 Then Act = True
                _NudoActual = 0
                ' With no node under the pointer, the screen point is converted to world
                ' coordinates on the working plane, using the session's fixed coordinate, and
                ' shown in the coordinate boxes.
                Estruct.VA.Tr_SCREEN_W3D(Estruct.PlanoTrabajo, Estruct.Sesion.CoordenadaFija, CX, CZ, XWRef, YWRef, ZWRef)
                TST_CX.Text = Format(XWRef, Sux)
                TST_CY.Text = Format(YWRef, Sux)
                TST_CZ.Text = Format(ZWRef, Sux)
                ' The middle zone of a bar is tested first. _MitadBarraActual records whether the
                ' pointer is there or only somewhere along the bar.
                Ok = Estruct.Pointer_On_MiddleMember(_B, CX, CZ)
                If Ok Then
                    _MitadBarraActual = True
                Else
                    Ok = Estruct.Pointer_On_Member(_B, CX, CZ, 0) 'En en caso de la pregunta solo miramos si está en la barra entera para saber si ha salido de alguna barra
                    _MitadBarraActual = False
                End If
                ' The status label shows the bar's number, length, end nodes, section and
                ' tributary width.
                If Ok Then    ' Escribir las propiedades de las barras
                    _BarraActual = _B
                    With Estruct.ColBarras(_B)
                        TSL_InfoBarra.Text = "B-" & _B & "  L=" & .L & "  NN=" & .NNeg & "  NP=" & .NPos & "  S=" & .Seccion & " AT=" & .AnchoTributario
                        Estruct.VA.Tr_W2D_SCREEN(Estruct.ColNudos(.NNeg).Xp, Estruct.ColNudos(.NNeg).Zp, XPRef, YPRef)
                        Estruct.VA.Tr_W2D_SCREEN(Estruct.ColNudos(.NPos).Xp, Estruct.ColNudos(.NPos).Zp, XPRef, YPRef)
                    End With
                    Act = True
                Else
                    ' Act is set when a bar was hovered before, so its highlight is cleared on
                    ' leaving it.
                    If _BarraActual <> 0 Then Act = True
                    _BarraActual = 0
                    _MitadBarraActual = False
                End If
                TSL_InfoNudo.Text = ""
            End If
            ' Phase 3 and the Visu modes 11, 10, 3, 6 and 12 repaint on every move. Modes 7, 8 and
            ' 9 repaint only on a hover change.
            Select Case STR.Fase
                Case Is = 3
                    Act = True
            End Select
            Select Case Visu
                Case Is = 11 ' OPCION_SELECCION
                    Act = True
                Case Is = 10 ' OPCION_SELECCION_CONTROL
                    Act = True
                Case Is = 3 ' OPCION_MOVER_NUDOS
                    Act = True
                Case Is = 6 ' Giro de las barras
                    Act = True
                Case 12 ' Definición de planos
                    Act = True
                Case 7
                Case 8
                Case 9
            End Select
            ' X4st and Y4st keep the pointer position for the rulers, which are invalidated on
            ' every move; the main panel is invalidated only when Act is set.
            X4st = e.X
            Y4st = e.Y
            PictReglaH.Invalidate()
            PictReglaV.Invalidate()
            If Act Then P1.Invalidate()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

    ''' <summary>Añade desplazamientos prescritos con valor cero en el nudo I, según nudos y elementos seleccionados.</summary>
    Private Sub Input_support(I As Integer)
        Dim J As Integer
        Dim Sux As String
        Try
            ' The structure is marked as changed before the phase is checked, even when the phase
            ' matches no case below.
            Estruct.HayCambios = True
            Select Case STR.Fase
                ' Each support phase sets restraint flags F(J) on node I. Fixed sets F(1) to F(3),
                ' roller F(3), pin F(1) and F(2), 104 all six, 105 F(3) to F(6), and 106 all but
                ' F(3).
                Case Is = 101 ' Apoyo empotrado
                    ' Flags are only set to True, never cleared, so assigning a weaker support
                    ' over a stronger one keeps the earlier restraints.
                    For J = 1 To 3
                        Estruct.ColNudos(I).F(J) = True
                    Next
                Case Is = 102 ' Apoyo rueda
                    Estruct.ColNudos(I).F(3) = True
                Case Is = 103 ' Apoyo rótula
                    For J = 1 To 2
                        Estruct.ColNudos(I).F(J) = True
                    Next
                Case Is = 104 ' Muelle
                    For J = 1 To 6
                        Estruct.ColNudos(I).F(J) = True
                    Next
                Case Is = 110 ' Apoyo muelle vertical
                    ' Spring constants are stored in sK as the raw text typed, without parsing; a
                    ' cancelled prompt stores an empty string.
                    Sux = InputBox("Cte del muelle:")
                    Estruct.ColNudos(I).sK(3) = Sux
                Case Is = 111 ' Soporte muelle contenido en el plano de trabajo
                    ' A constant is asked for only in the directions where OrdG is nonzero, so a
                    ' working plane along one axis prompts once.
                    If Estruct.OrdG(1) <> 0 Then
                        Sux = InputBox("Cte del muelle dirección X:")
                        Estruct.ColNudos(I).sK(1) = Sux
                    End If
                    If Estruct.OrdG(2) <> 0 Then
                        Sux = InputBox("Cte del muelle dirección Y:")
                        Estruct.ColNudos(I).sK(2) = Sux
                    End If
                Case Is = 112 ' Apoyo muelle horizontal
                    Sux = InputBox("Cte del muelle:")
                    Estruct.ColNudos(I).sK(5) = Sux
                Case Is = 120 ' Apoyo fijo vertical
                    Sux = InputBox("Desplazamiento fijo:")
                    ' Prescribed displacements are parsed to Double when entered, unlike the
                    ' spring constants.
                    Estruct.ColNudos(I).D(3) = Sux.A_Double(False)
                Case Is = 121 ' Apoyo fijo contenido en el plano de trabajo
                    Sux = InputBox("Desplazamiento fijo:")
                    Estruct.ColNudos(I).D(1) = Sux.A_Double(False)
                Case Is = 122 ' Apoyo fijo horizontal
                    Sux = InputBox("Desplazamiento fijo")
                    Estruct.ColNudos(I).D(5) = Sux.A_Double(False)
                Case Is = 100
                    ' Phase 100 opens the full support editor for the node instead of setting a
                    ' fixed support type.
                    Estruct.MostrarPantallaEditarApoyo(I)
                    Redibujar()
                Case Is = 105  ' Empotrado deslizante
                    For J = 3 To 6
                        Estruct.ColNudos(I).F(J) = True
                    Next
                Case Is = 106  ' Rotula a momento
                    For J = 1 To 6
                        If J <> 3 Then Estruct.ColNudos(I).F(J) = True
                    Next
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Activación del botón Selección de las opciones de visualización.</summary>
    Private Sub TS_Seleccionar_CheckedChanged(sender As Object, e As System.EventArgs) Handles TS_Seleccionar.CheckedChanged
        Try
            ' Only turning the button on has an effect. Editing phases below 300 are reset to the
            ' initial phase; phases 300 and above are kept.
            If TS_Seleccionar.Checked Then
                FinalizarOpcionesVisualizacion()
                If Fase < 300 Then Cambiar_Fase(FaseSTR.Fase0_Inicial)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

End Class
