''' <summary>
''' A Windows Forms screen that shows terminal server sessions and processes in two list views,
''' built from the session and process lists of `__TerminalServer`. On load it adds a copy popup to
''' both lists, shows the current session ID and builds both lists. The rebuild button and F5 build
''' them again. The process list is filtered by the name box, an optional session ID box and a
''' checkbox that excludes the current session; the same name and checkbox also drive the process
''' count message. Most handlers send errors to `MostrarError`, but the key and text handlers drop
''' them silently.
''' </summary>
Public Class FTerminalServer
    ''' <summary>
    ''' Sessions are rebuilt first, but the returned value comes only from the process rebuild, so a
    ''' session failure is shown to the user yet not reported to the caller.
    ''' </summary>
    Private Function RehacerLista() As Boolean
        Call RehacerListaSesiones()
        Return RehacerListaProcesos()

    End Function

    Private Function RehacerListaSesiones() As Boolean
        Try
            Me.LInfoSesiones.Text = ".."
            ' Columns are added only while the list has none, so repeated rebuilds keep one header
            ' set; their order must match the subitems added below.
            If Me.LvSesiones.Columns.Count = 0 Then
                Me.LvSesiones.Columns.Add("ID sesión")
                Me.LvSesiones.Columns.Add("Nombre")
                Me.LvSesiones.Columns.Add("Estado")
            End If
            Me.LvSesiones.Items.Clear()
            Dim LS As List(Of MITEVEX.Sistema.__TerminalServer.Sesiones) = MITEVEX.Sistema.__TerminalServer.__ListaSesiones
            ' When the list is Nothing the view stays empty and the label reads "0 sesiones".
            If Not LS Is Nothing Then
                For Each s In LS
                    Dim Item As New ListViewItem(s.IdSesion.ToString)
                    Item.SubItems.Add(s.NombreEstacion)
                    Item.SubItems.Add(s.Estado.ToString)
                    Me.LvSesiones.Items.Add(Item)
                Next
            End If
            Me.LInfoSesiones.Text = LvSesiones.Items.Count.ToString & " sesiones"
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function
    Private Function RehacerListaProcesos() As Boolean
        Try
            Me.LInfoProcesos.Text = ".."
            If Me.LvProcesos.Columns.Count = 0 Then
                Me.LvProcesos.Columns.Add("Nombre proceso")
                Me.LvProcesos.Columns.Add("ID proceso")
                Me.LvProcesos.Columns.Add("ID sesión")
                Me.LvProcesos.Columns.Add("SID usuario")
            End If
            Me.LvProcesos.Items.Clear()

            ' With an empty box the list call receives -1; text such as "3" is converted with
            ' `A_Integer` and passed as 3.
            Dim IdSesion As Integer = -1
            If Me.TIdSesion.Text <> "" Then IdSesion = A_Integer(Me.TIdSesion.Text)
            ' Unchecked leaves -1; checked passes the current session's ID, the same one shown in
            ' the label on load.
            Dim ExcluirIdSesion As Integer = -1
            If Me.ChExcluirActual.Checked = True Then ExcluirIdSesion = MITEVEX.Sistema.__TerminalServer.__IdSesion

            Dim Lp As List(Of MITEVEX.Sistema.__TerminalServer.Procesos) = MITEVEX.Sistema.__TerminalServer.__ListaProcesos(Me.TProceso.Text, IdSesion, ExcluirIdSesion)


            If Not Lp Is Nothing Then
                For Each p In Lp
                    Dim Item As New ListViewItem(p.NombreProceso)
                    Item.SubItems.Add(p.IdProceso.ToString)
                    Item.SubItems.Add(p.IdSesion.ToString)
                    Item.SubItems.Add(p.SidUsuario.ToString)
                    Me.LvProcesos.Items.Add(Item)
                Next
            End If
            ' The count is read back from the view, so it matches the rows actually added.
            Me.LInfoProcesos.Text = LvProcesos.Items.Count.ToString & " procesos"
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try


    End Function

    Private Sub BRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRehacerLista.Click
        RehacerLista()
    End Sub

    ''' <summary>
    ''' Any error while rebuilding from the keyboard is caught here and discarded without a message.
    ''' </summary>
    Private Sub FProcesos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RehacerLista()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MITEVEX.Form.Control.LV.Evento_MouseDown_PopUpMenuCopiar(Me.LvSesiones)
            MITEVEX.Form.Control.LV.Evento_MouseDown_PopUpMenuCopiar(Me.LvProcesos)

            Me.LIdSesion.Text = "ID Sesión=" & MITEVEX.Sistema.__TerminalServer.__IdSesion.ToString
            Call RehacerLista()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub LV_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LvProcesos.ColumnClick
        Try
            Dim Numerico As Boolean
            ' Column 0 holds the process name and is sorted as text; each later column (process
            ' ID, session ID, user SID) is sorted with the numeric flag set.
            If e.Column > 0 Then Numerico = True Else Numerico = False
            MITEVEX.Form.Control.LV.Ordenar(Me.LvProcesos, e.Column, Numerico, "")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        MITEVEX.Sistema.__TerminalServer.__ListaSesiones()
    End Sub

    Private Sub BNumeroProcesos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNumeroProcesos.Click
        Try
            If Me.TProceso.Text <> "" Then
                ' The checkbox state is passed as a Boolean here, unlike the process list, which
                ' receives a session ID.
                Dim NProcesos As Integer = MITEVEX.Sistema.__TerminalServer.__NumeroProcesos(Me.TProceso.Text, Me.ChExcluirActual.Checked, True)
                Dim Msg = "Existen " & CStr(NProcesos) & " sesiones usando el proceso " & Me.TProceso.Text
                If Me.ChExcluirActual.Checked = True Then
                    Msg &= vbCrLf & "excluyendo la sesión actual"
                Else
                    Msg &= vbCrLf & "incluyendo la sesión actual"
                End If
                MsgBox(Msg)
            Else
                MsgBox("Indique el proceso")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TProceso_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TProceso.TextChanged
        Try
            ' Keeps the count button disabled while the name box is empty; the click handler also
            ' checks for an empty name.
            If Me.TProceso.Text = "" Then Me.BNumeroProcesos.Enabled = False Else Me.BNumeroProcesos.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
End Class
