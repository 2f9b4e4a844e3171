''' <summary>
''' A dialog that lists saved database connections and lets the user pick, add, edit or delete one.
''' On load it reads DbCon.ini beside the executable, or, when that file is absent, the
''' tab-separated StrSchemaCnn.cfg, and keeps two parallel copies in step: the ListView rows and the
''' z_Conexiones collection. Accepting a row copies its columns into the public z_ fields, saves
''' z_Conexiones to the .ini path remembered at load, and closes with OK. Every close, Cancel
''' included, rewrites StrSchemaCnn.cfg from the ListView rows, so both files end up written after
''' an accept.
''' </summary>
Public Class FDbSeleccionarCnx

#Region "Variables públicas"
    ''' <summary>
    ''' These public fields are outputs, filled only by PulsarAceptar, for the caller to read after
    ''' the dialog returns OK.
    ''' </summary>
    Public z_Nombre As String
    Public z_CadenaConexion As String
    Public z_sTipo As String
    Public z_TipoCnx As Datos.DB.TiposConexion
    Public z_Empresa As String
    Public z_Usuario As String
    ''' <summary>
    ''' Mirrors the ListView rows. Add, edit and delete each update both copies, and this one is
    ''' what gets written to DbCon.ini.
    ''' </summary>
    Public z_Conexiones As Datos.Conexiones

    ''' <summary>
    ''' Set by LeerConexiones at load and reused by PulsarAceptar as the save target, so the save
    ''' depends on load having run first.
    ''' </summary>
    Dim _Archivo As String
#End Region

#Region "Eventos controles"
    Private Sub FDbSeleccionarCnx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Leer las conexiones
        Try
            ' Fills both z_Conexiones and the ListView before the copy menu is attached.
            Me.LeerConexiones()
            Windows.Controles.Lv.Evento_MouseDown_PopUpMenuCopiar(Me.LV)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Function RellenaLv() As Boolean
        Try
            ' Rebuilds every row from z_Conexiones, so any column sort the user applied is lost
            ' after each rebuild.
            Me.LV.Items.Clear()
            If Not Me.z_Conexiones Is Nothing Then
                For Each cnx As Datos.DB In Me.z_Conexiones
                    Dim c As New ListViewItem
                    c.Text = cnx.CnxNombre
                    ' The column order is name, type, connection string, company, user.
                    ' PulsarAceptar, BAbrir_Click and GrabarConexiones all index SubItems by this
                    ' order.
                    c.SubItems.Add(cnx.TipoConexion.ToString)
                    c.SubItems.Add(cnx.CnxCadena)
                    c.SubItems.Add(cnx.CnxEmpresa)
                    c.SubItems.Add(cnx.CnxUsuario)
                    Me.LV.Items.Add(c)
                Next
            End If
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function

#Region "Leer conexiones"
    Private Function LeerConexiones() As Boolean
        Try
            Me._Archivo = My.Application.Info.DirectoryPath & "\DbCon.ini"

            If System.IO.File.Exists(Me._Archivo) Then
                ' With DbCon.ini present, the collection is the source and the ListView is drawn
                ' from it.
                Me.z_Conexiones = Datos.Conexiones.sh_CargarConexiones_Ini(Me._Archivo)
                Me.RellenaLv()
            Else
                ' With no .ini, the flow runs the other way: legacy rows go into the ListView
                ' first, and the collection is then built from those rows. Legacy rows have only
                ' three columns, with no company or user.
                Me.LeerConexiones(Me.LV)
                Me.z_Conexiones = New Datos.Conexiones()
                'Si no existe el archivo por defecto carga de LV.Items (Viene del archivo antiguo
                Dim cnx As String
                Dim tCnx As Datos.DB.TiposConexion
                Dim Nombre As String
                For Each lvi As ListViewItem In Me.LV.Items
                    Try
                        Nombre = lvi.Text
                        ' A row whose type text fails to convert is skipped silently, but it stays
                        ' in the ListView.
                        tCnx = Datos.DB.DimeTipoConexion(lvi.SubItems(1).Text)
                        cnx = lvi.SubItems(2).Text
                        Me.z_Conexiones.Add(New Datos.DB(tCnx, cnx, Nombre))
                    Catch ex As Exception
                    End Try
                Next
            End If

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads one connection per nonblank line, as tab-separated name, type and string. Fields after
    ''' the third are ignored.
    ''' </summary>
    Private Function LeerConexiones(ByRef LV As System.Windows.Forms.ListView) As Boolean
        Dim f As Int32
        Try
            f = FreeFile()
            Dim Archivo As String = Application.StartupPath & "\StrSchemaCnn.cfg"
            FileOpen(f, Archivo, OpenMode.Input, OpenAccess.Read)
            Do While Not EOF(f)
                Dim Linea As String = LineInput(f)
                If Linea <> "" Then
                    Dim Datos() As String = Linea.Split(vbTab)
                    Dim l As New ListViewItem
                    l.Text = Datos(0)
                    For n As Int32 = 1 To 2
                        ' Short lines are padded, so "Main<TAB>SQL" gives the subitems "SQL" and
                        ' "", and every row ends up with exactly three columns.
                        If Datos.GetUpperBound(0) >= n Then
                            l.SubItems.Add(Datos(n))
                        Else
                            l.SubItems.Add("")
                        End If
                    Next
                    LV.Items.Add(l)
                End If
            Loop
            FileClose(f)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Try
                ' Closes the handle that FreeFile reserved even when reading fails. A failure
                ' while closing is ignored.
                FileClose(f)
            Catch
            End Try
            Return False
        End Try
    End Function

#End Region

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Me.PulsarAceptar()
    End Sub
    Private Function PulsarAceptar() As Boolean
        Try
            If Me.LV.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
                Return False
            End If
            Dim lvItm As ListViewItem
            lvItm = Me.LV.SelectedItems(0)
            Me.z_Nombre = lvItm.Text
            Me.z_sTipo = lvItm.SubItems(1).Text
            Me.z_TipoCnx = Datos.DB.DimeTipoConexion(Me.z_sTipo)
            Me.z_CadenaConexion = lvItm.SubItems(2).Text
            ' Legacy rows lack columns 3 and 4. The exception is swallowed here, so company and
            ' user keep their previous values rather than aborting the accept.
            Try
                Me.z_Empresa = lvItm.SubItems(3).Text
                Me.z_Usuario = lvItm.SubItems(4).Text
            Catch ex As Exception
            End Try
            ' An empty connection string stops the accept after the fields have already been
            ' overwritten.
            If Me.z_CadenaConexion = "" Then
                MsgBox("Cadena de conexión incorrecta")
                Return False
            End If

            ' Writes the full collection, including any add, edit or delete made in this session,
            ' to the path found at load.
            Me.z_Conexiones.GrabarLista_Ini(Me._Archivo, True)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbrir.Click
        Dim LVitm As ListViewItem = Nothing
        Try
            If Me.LV.SelectedItems.Count > 0 Then LVitm = Me.LV.SelectedItems(0)
            If Not LVitm Is Nothing Then
                Dim F As New FDbConectar
                Dim Nombre As String = LVitm.Text

                ' Pads the row to five columns so that indices 3 and 4 exist for legacy rows
                ' before they are read or written back.
                While LVitm.SubItems.Count < 5
                    LVitm.SubItems.Add("")
                End While

                F.Nombre = Nombre
                F.sTipo = LVitm.SubItems(1).Text
                F.CadenaConexion = LVitm.SubItems(2).Text
                F.z_Empresa = LVitm.SubItems(3).Text
                F.z_Usuario = LVitm.SubItems(4).Text

                If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                    LVitm.Text = F.Nombre
                    LVitm.SubItems(1).Text = F.sTipo
                    LVitm.SubItems(2).Text = F.CadenaConexion
                    LVitm.SubItems(3).Text = F.z_Empresa
                    LVitm.SubItems(4).Text = F.z_Usuario

                    ' The connection is found by the name captured before the edit, because
                    ' F.Nombre may already hold a new name.
                    Dim cnn As Datos.DB = Me.z_Conexiones.DB(Nombre)
                    cnn.CnxNombre = F.Nombre
                    cnn.TipoConexion = F.TipoCnx
                    cnn.CnxCadena = F.CadenaConexion
                    cnn.CnxEmpresa = F.z_Empresa
                    cnn.CnxUsuario = F.z_Usuario
                    cnn = Nothing
                End If
            Else
                MsgBox("Seleccione conexión a editar")
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This removes rows from LV and z_Conexiones, and the legacy file written on closing is built from LV.
    ''' </summary>
    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        Dim RES As MsgBoxResult
        Try
            RES = MsgBox("¿Está seguro de que desea borrar las conexiones seleccionadas?", MsgBoxStyle.YesNo)
            If RES = MsgBoxResult.Yes Then
                Dim Borrados As New List(Of String)
                For Each LVitm As ListViewItem In Me.LV.Items
                    If LVitm.Selected Then
                        Borrados.Add(LVitm.Text)
                        LVitm.Remove()
                    End If
                Next
                ' Matching is by name, so deleting one row also drops every other connection in
                ' the collection that shares that name.
                If Not Me.z_Conexiones Is Nothing Then
                    Dim Quedan As New Datos.Conexiones()
                    For Each cnx As Datos.DB In Me.z_Conexiones
                        If Not Borrados.Contains(cnx.CnxNombre) Then Quedan.Add(cnx)
                    Next
                    Me.z_Conexiones = Quedan
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click
        Try
            Dim F As New FDbConectar

            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The new connection is added only when the dialog returned a nonempty connection
                ' string.
                If F.CadenaConexion <> "" Then
                    Me.z_Conexiones.Add(New Datos.DB(F.TipoCnx, F.CadenaConexion, F.Nombre, , , F.z_Usuario, , F.z_Empresa))
                    ' Redraws the list from the collection so the new entry appears, at the end of
                    ' the collection order.
                    Me.RellenaLv()
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FSeleccionarConexion_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F3
                    ' F3 runs the same path as the Accept button.
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FSeleccionarConexion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' This runs on every close, including Cancel and the close inside PulsarAceptar. It
            ' saves only name, type and string, so company and user reach only DbCon.ini.
            Me.GrabarConexiones(Me.LV)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    'Ordenar por la columna correspondiente
    Private Sub LV_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        Windows.Controles.Lv.Ordenar(Me.LV, e.Column)
    End Sub

    Private Sub LV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                ' Enter moves focus to Accept rather than accepting, so a second Enter triggers
                ' the button.
                Me.BAceptar.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Grabar Conexiones"
    ''' <summary>
    ''' Each row becomes "name&lt;TAB&gt;type&lt;TAB&gt;string". Rows after the first get a leading
    ''' CRLF and every row a trailing one. Two rows A and B give "A..\r\n\r\nB..\r\n", and the blank
    ''' line between them is skipped by the reader.
    ''' </summary>
    Private Function GrabarConexiones(ByVal LV As System.Windows.Forms.ListView) As Boolean
        Try
            Dim Archivo As String = Application.StartupPath & "\StrSchemaCnn.cfg"
            Dim Texto As String = "", l As Int64
            For Each lvi As ListViewItem In LV.Items
                l = l + 1
                Dim s As String
                If l = 1 Then
                    s = ""
                Else
                    s = vbCrLf
                End If
                s = s & lvi.Text
                For n As Int32 = 1 To 2
                    ' Every row needs at least three columns. A shorter row throws, the error is
                    ' shown, and nothing is written.
                    s = s & vbTab & lvi.SubItems(n).Text
                Next
                Texto = Texto & s & vbCrLf
            Next

            System.IO.File.WriteAllText(Archivo, Texto)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
#End Region


End Class
