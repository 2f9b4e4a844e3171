''' <summary>
''' Núcleo de la ventana principal: inicio y cierre, fases del programa, panel izquierdo y los
''' trabajos del menú Archivo.
''' </summary>
Partial Public Class FMain

#Region "Inicio y cierre"

    ''' <summary>
    ''' La estructura es la de la pantalla de presentación (My.Application la crea con ella, y la
    ''' presentación abre en ella el archivo de la línea de órdenes); sin presentación se crea aquí.
    ''' </summary>
    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Estruct Is Nothing Then Estruct = New ClEstructura

            ' Tipos de hipótesis: 0 estados, 1 envolventes de estados, 2 combinaciones, 3
            ' envolventes de combinaciones, 4 líneas de influencia.
            CoHipotesisTipo.Items.AddRange(New Object() {"Estados", "Envolventes de estados", "Combinaciones", "Envolventes de combinaciones", "Líneas de influencia"})
            ' Planos en el orden de itEjesCartesiano3D: 0 Y fija, 1 X fija, 2 Z fija.
            TSC_Plano.Items.AddRange(New Object() {"XZ", "YZ", "XY"})
            For I As Integer = 1 To 11
                c_n_p.Items.Add(CStr(I))
            Next

            CargarUltimosArchivos()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub FMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' La estructura se pone en pantalla cuando la presentación ya se ha cerrado: el archivo
            ' que esta abre ya está leído.
            PonerEstructuraEnPantalla()
            If Estruct.NombreArchivo <> "" Then ComprobarPDelta()
            ClEstructura.MostrarLicencia(False)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not CerrarArchivo(True) Then e.Cancel = True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "Fases"

    ''' <summary>
    ''' Pasa el programa a la fase NuevaFase (ModGlobal.Fase): 0 normal, 1 nudos, 2-3 barras, 12
    ''' borrar nudos, 13 borrar apoyos, 51-56 cargas en nudos, 100-129 apoyos, 152-153 copiar,
    ''' 301-307 y 310 diagramas, 309 línea de influencia, 311 cálculo de líneas de influencia.
    ''' </summary>
    Public Sub Cambiar_Fase(ByVal NuevaFase As Integer)
        Try
            Fase = NuevaFase
            Select Case Fase
                Case 0 : LInfo1.Text = ""
                Case 1 : LInfo1.Text = "Pulse en la posición del nudo"
                Case 2 : LInfo1.Text = "Pulse en el nudo inicial de la barra"
                Case 3 : LInfo1.Text = "Pulse en el nudo final de la barra"
                Case 12 : LInfo1.Text = "Pulse en el nudo a borrar"
                Case 13 : LInfo1.Text = "Pulse en el nudo cuyo apoyo se borra"
                Case 51 To 56 : LInfo1.Text = "Pulse en el nudo cargado"
                Case 100 To 129 : LInfo1.Text = "Pulse en el nudo del apoyo"
                Case 152 : LInfo1.Text = "Pulse en el punto base de la copia"
                Case 153 : LInfo1.Text = "Pulse en el punto de destino de la copia"
            End Select
            If Fase >= 51 And Fase <= 56 Then TS_CargasNudos.Visible = True
            If Fase = 13 Or (Fase >= 100 And Fase <= 129) Then VerBarraApoyos(True)
            P_Visu_Ley.Visible = (Fase >= 301 And Fase <= 310)
            If Fase < 300 Then TS_Resultados.Visible = False
            BFinalizar.Enabled = (Fase <> 0)
            If Fase > 0 And Fase < 300 Then
                P1.Cursor = Cursors.Cross
            Else
                P1.Cursor = Cursors.Default
            End If
            P1.Invalidate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Termina la opción de visualización en curso (zoom, desplazar, selección por ventana).</summary>
    Public Sub FinalizarOpcionesVisualizacion()
        Try
            Visu = 0
            Aux_1 = 0
            Aux_2 = 0
            If TS_DesplazarVentana.Checked Then TS_DesplazarVentana.Checked = False
            LInfo1.Text = ""
            P1.Cursor = If(Fase > 0 And Fase < 300, Cursors.Cross, Cursors.Default)
            BFinalizar.Enabled = (Fase <> 0)
            P1.Invalidate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Muestra la barra del apartado elegido en el panel izquierdo y pasa a su fase.</summary>
    Private Sub ActivarControlesPanel()
        Try
            TS_Nudos.Visible = RaP_Nudos.Checked
            TS_Barras.Visible = RaP_Barras.Checked
            TS_Cargas.Visible = RaP_Cargas.Checked
            TS_Apoyos.Visible = RaP_Apoyos.Checked
            If RaP_Nudos.Checked Then
                LTituloPanel.Text = "NUDOS"
                Cambiar_Fase(1)
            ElseIf RaP_Barras.Checked Then
                LTituloPanel.Text = "BARRAS"
                Cambiar_Fase(2)
            ElseIf RaP_Cargas.Checked Then
                LTituloPanel.Text = "CARGAS"
                Cambiar_Fase(FaseSTR.Fase0_Inicial)
            ElseIf RaP_Apoyos.Checked Then
                LTituloPanel.Text = "APOYOS"
                Cambiar_Fase(FaseSTR.Fase0_Inicial)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tras el cálculo, muestra los resultados: los estados de carga o, tras el cálculo P-Delta, que
    ''' se hace por combinaciones, las combinaciones; y el diagrama de la ley actual.
    ''' </summary>
    Private Sub PonerVistaEstructuraCalculada(ByVal PDelta As Boolean)
        Try
            CoHipotesisTipo.SelectedIndex = If(PDelta, TipoHipotesis.Combinacion, TipoHipotesis.ESTADOS)
            If CoHipotesisNumero.Items.Count > 1 Then CoHipotesisNumero.SelectedIndex = 1
            If Estruct.LeyActual = 0 Then
                Cambiar_Fase(310)
            Else
                Cambiar_Fase(300 + Estruct.LeyActual)
            End If
            PonerNombreLeyEnBoton()
            If CoHipotesisNumero.SelectedIndex > 0 Then DiagramaCalcular()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>El cálculo P-Delta solo se ofrece si alguna combinación lo pide.</summary>
    Private Sub ComprobarPDelta()
        Try
            CalculoPDeltaMenuItem.Enabled = Estruct.HayCombinacionesPDelta()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ZoomTodo()
        Try
            Estruct.ZoomTodo(P1.ClientSize.Width, P1.ClientSize.Height)
            Redibujar()
            DibujarRegla()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "Archivo"

    ''' <summary>Pone en la ventana los datos de la estructura actual (título, hipótesis, dibujo).</summary>
    Private Sub PonerEstructuraEnPantalla()
        Try
            Text = "STR Cálculo de estructuras" & If(Estruct.NombreArchivo <> "", " - " & Estruct.NombreArchivo, "")
            TSL_NombreProyecto.Text = If(Estruct.TituloProyecto <> "", Estruct.TituloProyecto, "Proyecto")
            If TSC_Plano.Items.Count > Estruct.PlanoTrabajo Then TSC_Plano.SelectedIndex = Estruct.PlanoTrabajo
            ' Si ya estaba en estados el cambio no salta: la lista de hipótesis se rellena igual.
            If CoHipotesisTipo.SelectedIndex = TipoHipotesis.ESTADOS Then CoHipotesisTipo_SelectedIndexChanged(CoHipotesisTipo, EventArgs.Empty) Else CoHipotesisTipo.SelectedIndex = TipoHipotesis.ESTADOS
            LInfo2.Text = "Nº NUDOS: " & Estruct.ColNudos.Count & "  Nº BARRAS: " & Estruct.ColBarras.Count
            Cambiar_Fase(FaseSTR.Fase0_Inicial)
            If P1.ClientSize.Width <= 0 Or P1.ClientSize.Height <= 0 Then Exit Sub
            If Estruct.ColNudos.Count > 0 Then ZoomTodo() Else Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lee el archivo .str en la estructura actual (ClEstructura.Archivo.Leer, que comprueba la
    ''' clave tras leer) y lo añade a los últimos archivos.
    ''' </summary>
    Private Function LeerArchivo(ByVal Archivo As String) As Boolean
        Try
            Cursor = Cursors.WaitCursor
            LeerArchivo = ClEstructura.Archivo.Leer(Estruct, Archivo, LInfo1, LInfo2)
            Cursor = Cursors.Default
            AñadirUltimoArchivo(Archivo)
            PonerEstructuraEnPantalla()
        Catch ex As Exception
            Cursor = Cursors.Default
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Cierra la estructura actual, preguntando si se graban los cambios. Sin Salir deja una
    ''' estructura nueva vacía. Devuelve False si se cancela.
    ''' </summary>
    Private Function CerrarArchivo(ByVal Salir As Boolean) As Boolean
        Try
            If Estruct IsNot Nothing Then
                If Not Estruct.CerrarArchivo() Then Return False
                Borrar_Variables()
            End If
            If Not Salir Then
                Estruct = New ClEstructura
                PonerEstructuraEnPantalla()
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub AñadirUltimoArchivo(ByVal Archivo As String)
        Dim Lista As New List(Of String) From {Archivo, My.Settings._UltimoArchivo1, My.Settings._UltimoArchivo2,
                                               My.Settings._UltimoArchivo3, My.Settings._UltimoArchivo4, My.Settings._UltimoArchivo5}
        Lista = Lista.Where(Function(a) a <> "").Distinct(StringComparer.OrdinalIgnoreCase).ToList
        Do While Lista.Count < 5 : Lista.Add("") : Loop
        My.Settings._UltimoArchivo1 = Lista(0)
        My.Settings._UltimoArchivo2 = Lista(1)
        My.Settings._UltimoArchivo3 = Lista(2)
        My.Settings._UltimoArchivo4 = Lista(3)
        My.Settings._UltimoArchivo5 = Lista(4)
        CargarUltimosArchivos()
    End Sub

    Private Sub ArchivoNuevoMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoNuevoMenuItem.Click, MenuNuevo.Click
        CerrarArchivo(False)
    End Sub

    Private Sub ArchivoAbrirMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoAbrirMenuItem.Click, MenuAbrir.Click
        Try
            Dim f As String = MITEVEX.Util.FormAbrirArchivo("Abrir archivo STR", "", "Archivos STR|*.str")
            If f = "" Then Exit Sub
            If Not CerrarArchivo(False) Then Exit Sub
            LeerArchivo(f)
            ComprobarPDelta()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ArchivoGrabarMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoGrabarMenuItem.Click, MenuGrabar.Click
        Try
            If Estruct.Grabar() Then
                AñadirUltimoArchivo(Estruct.NombreArchivo)
                Text = "STR Cálculo de estructuras - " & Estruct.NombreArchivo
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ArchivoGrabarComoMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoGrabarComoMenuItem.Click
        Try
            If Estruct.GrabarComo() Then
                AñadirUltimoArchivo(Estruct.NombreArchivo)
                Text = "STR Cálculo de estructuras - " & Estruct.NombreArchivo
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ArchivoCerrarMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoCerrarMenuItem.Click
        CerrarArchivo(False)
    End Sub

    Private Sub ArchivoSalirMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoSalirMenuItem.Click
        Close()
    End Sub

    Private Sub ArchivoConfiguracionMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoConfiguracionMenuItem.Click, PreferenciasMenuItem.Click
        Try
            Estruct.MostrarPantallaPreferencias()
            Redibujar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Abre el archivo de datos .str con el programa que el sistema tiene para él.</summary>
    Private Sub ArchivoEditarMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoEditarMenuItem.Click
        Try
            If Estruct.NombreArchivo = "" OrElse Not IO.File.Exists(Estruct.NombreArchivo) Then
                MsgBox("Grabe primero la estructura en un archivo")
                Exit Sub
            End If
            MITEVEX.Sistema.EjecutarArchivoNet(Estruct.NombreArchivo)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ArchivoToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ArchivoToolStripMenuItem.DropDownOpening
        CargarUltimosArchivos()
    End Sub

    Private Sub TSL_NombreProyecto_Click(sender As Object, e As EventArgs) Handles TSL_NombreProyecto.Click
        Try
            Dim s As String = InputBox("Nombre de proyecto:", "STR", Estruct.TituloProyecto)
            If s = "" Then Exit Sub
            Estruct.TituloProyecto = s
            Estruct.HayCambios = True
            TSL_NombreProyecto.Text = s
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#End Region

#Region "Ayuda y herramientas"

    Private Sub AcercaDeSTRMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaDeSTRMenuItem.Click
        ClEstructura.MostrarPantallaAcercaDeStr(Estruct)
    End Sub

    Private Sub MostrarAyudaMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarAyudaMenuItem.Click
        Try
            MITEVEX.App.AbrirNavegador("https://www.empresa.example", True)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub CalculadoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculadoraToolStripMenuItem.Click
        MITEVEX.App.AbrirCalculadora(False, -1)
    End Sub

#End Region

#Region "Panel izquierdo"

    Private Sub MostrarPanelIzquierdoMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles MostrarPanelIzquierdoMenuItem.CheckedChanged
        SplitPanelIzda.Visible = MostrarPanelIzquierdoMenuItem.Checked
        Splitter1.Visible = MostrarPanelIzquierdoMenuItem.Checked
    End Sub

    Private Sub BPanelIzqCerrar_Click(sender As Object, e As EventArgs) Handles BPanelIzqCerrar.Click
        MostrarPanelIzquierdoMenuItem.Checked = False
    End Sub

    Private Sub BP_Nudos_MouseDown(sender As Object, e As MouseEventArgs) Handles BP_Nudos.MouseDown
        __Menu.__PopUp(BP_Nudos, NudosToolStripMenuItem, e.X, e.Y)
    End Sub

    Private Sub BP_Barras_MouseDown(sender As Object, e As MouseEventArgs) Handles BP_Barras.MouseDown
        __Menu.__PopUp(BP_Barras, BarrasToolStripMenuItem, e.X, e.Y)
    End Sub

    Private Sub BP_Cargas_MouseDown(sender As Object, e As MouseEventArgs) Handles BP_Cargas.MouseDown
        __Menu.__PopUp(BP_Cargas, DatosCargasMenuItem, e.X, e.Y)
    End Sub

#End Region

End Class
