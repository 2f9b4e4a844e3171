' Displays the terminal server sessions and processes reported by Sistema.__TerminalServer in two
' grids, and lets the user refresh them. Loading restores the saved window position, shows the
' current session ID and process name, and builds both lists. Closing stores the position again.
' F5 and the toolbar button both go through RehacerLista, which rebuilds sessions before
' processes. The process list is filtered by the typed process name, an optional session ID and,
' when the checkbox is ticked, the current session. A separate button counts the sessions that use
' the named process.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports TelreVia
Imports TallaVik
Imports EVROLIN
Public Class FrmTerminalServer

    Private Sub FrmTerminalServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form.Posicion.Recuperar(Me, "", True)
            LIdSesion.Text = "ID Sesión=" & Sistema.__TerminalServer.__IdSesion.ToString
            LProcesoActual.Text = "Proceso actual: " & Sistema.__TerminalServer.__ProcesoActual_Nombre
            BSI_Bits.Caption = EVROLIN.Sistema.Bits.ToString & " bits"
            ' The list rebuilders catch and report their own errors, so this Try mainly covers the
            ' header labels and the position restore.
            RehacerLista()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FrmTerminalServer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Errors while saving the position are swallowed so they do not stop the form from
            ' closing.
            Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
            'error
        End Try
    End Sub
    Private Sub FrmTerminalServer_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RehacerLista()
            End Select
        Catch ex As Exception
            'error
        End Try
    End Sub
    ''' <summary>
    ''' Sessions are rebuilt first. The returned value reflects only the process list, so callers
    ''' cannot see a failed session rebuild.
    ''' </summary>
    Private Function RehacerLista() As Boolean
        RehacerListaSesiones()
        Return RehacerListaProcesos()
    End Function


    Private Function GridV(ByVal grid As GridControl) As GridView
        Return grid.DefaultView
    End Function
    ''' <summary>
    ''' Clearing both the data source and the view's columns leaves no stale columns when a list is
    ''' unavailable. A Nothing grid counts as success, and an exception is shown in a message box
    ''' and yields False.
    ''' </summary>
    Private Function VaciarGrid(ByVal grid As GridControl) As Boolean
        Try
            If grid IsNot Nothing Then
                grid.DataSource = Nothing
                GridV(grid).Columns.Clear()
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    Private Function RehacerListaSesiones() As Boolean
        Try
            ' If an exception occurs, the caption stays at ".." because the count line below is
            ' skipped.
            BSI_InfoSesiones.Caption = ".."
            Dim lSesiones As List(Of Sistema.__TerminalServer.Sesiones) = Sistema.__TerminalServer.__ListaSesiones
            If lSesiones Is Nothing Then
                VaciarGrid(GridSesiones)
            Else
                Dim dt As New DataTable
                ' Typed columns keep the ID numeric for sorting, while Estado is stored as its
                ' string form.
                dt.Columns.Add("ID_sesion", Type.GetType("System.Int32"))
                dt.Columns.Add("Nombre", Type.GetType("System.String"))
                dt.Columns.Add("Estado", Type.GetType("System.String"))
                For i As Integer = 0 To lSesiones.Count() - 1
                    With (lSesiones(i))
                        dt.Rows.Add(.IdSesion, .NombreEstacion, .Estado.ToString)
                    End With
                Next
                GridSesiones.DataSource = dt
            End If
            ' The count is read from the grid's default view rather than from the list, so after
            ' VaciarGrid it reflects whatever the cleared grid reports.
            BSI_InfoSesiones.Caption = GridV(GridSesiones).RowCount & " sesiones"
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function RehacerListaProcesos() As Boolean
        Try
            BSI_InfoProcesos.Caption = ".."
            ' Both filters default to -1. An empty session box leaves ID_Sesion at -1, and
            ' ID_Excluir stays -1 unless the checkbox is ticked. For example, with the current
            ' session 3 and the box ticked, 3 is passed as the session to exclude.
            Dim ID_Sesion As Integer = -1
            If TIdSesion.Text <> "" Then
                ID_Sesion = TIdSesion.Text.A_Integer(False)
            End If
            Dim ID_Excluir As Integer = -1
            If ChExcluirSesionActual.Checked Then
                ID_Excluir = Sistema.__TerminalServer.__IdSesion
            End If
            Dim lProcesos As List(Of Sistema.__TerminalServer.Procesos) = Sistema.__TerminalServer.__ListaProcesos(TProceso.Text, ID_Sesion, ID_Excluir)
            If lProcesos Is Nothing Then
                VaciarGrid(GridProcesos)
            Else
                Dim dt As New DataTable
                dt.Columns.Add("NombreProceso", Type.GetType("System.String"))
                dt.Columns.Add("ID_Proceso", Type.GetType("System.Int32"))
                dt.Columns.Add("ID_Sesion", Type.GetType("System.Int32"))
                dt.Columns.Add("SID_Usuario", Type.GetType("System.String"))
                For i As Integer = 0 To lProcesos.Count() - 1
                    With (lProcesos(i))
                        dt.Rows.Add(.NombreProceso, .IdProceso, .IdSesion, .sIdUsuario)
                    End With
                Next
                GridProcesos.DataSource = dt
            End If
            BSI_InfoProcesos.Caption = GridV(GridProcesos).RowCount & " procesos"
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BBI_RehacerLista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_RehacerLista.ItemClick
        RehacerLista()
    End Sub

    Private Sub BNumeroProcesos_Click(sender As Object, e As EventArgs) Handles BNumeroProcesos.Click
        Try
            ' This repeats the empty-name guard that TProceso_TextChanged applies to the button's
            ' enabled state.
            If TProceso.Text <> "" Then
                Dim n As Integer = Sistema.__TerminalServer.__NumeroProcesos(TProceso.Text, ChExcluirSesionActual.Checked, True)
                Dim msg As String = "Existen " & n & " sesiones usando el proceso " & TProceso.Text
                ' The message states whether the current session was counted, matching the
                ' checkbox value passed to __NumeroProcesos.
                If ChExcluirSesionActual.Checked Then
                    msg = msg & vbCrLf & "excluyendo la sesión actual"
                Else
                    msg = msg & vbCrLf & "incluyendo la sesión actual"
                End If
                MsgBox(msg)
            Else
                MsgBox("Indique el proceso")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the count button enabled only while a process name is present.
    ''' </summary>
    Private Sub TProceso_TextChanged(sender As Object, e As EventArgs) Handles TProceso.TextChanged
        Try
            If TProceso.Text = "" Then
                BNumeroProcesos.Enabled = False
            Else
                BNumeroProcesos.Enabled = True
            End If
        Catch ex As Exception
            'error
        End Try
    End Sub


    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            ' Close raises FormClosing, so the window position is also saved when the form is
            ' closed from the toolbar.
            Me.Close()
        Catch ex As Exception
            'ERROR
        End Try
    End Sub
End Class
