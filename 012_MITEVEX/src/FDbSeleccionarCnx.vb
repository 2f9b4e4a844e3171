' Lists the known database connections, lets the user add, edit or delete them, and returns the
' chosen one through the public z_ fields. On load the list comes from DbCon.ini in the
' application folder when that file exists, otherwise from the tab-separated StrSchemaCnn.cfg.
' Connections are held in two places, the ListView LV and the z_Conexiones collection, and every
' edit or delete changes both and sets _hayCambios. When the user accepts and something changed,
' the list is written back to whichever of the two files it was read from, and the form then
' closes with OK.
Imports System.IO        '.File
Imports EVROLIN
Imports EVROLIN.__DB

''' <summary>
''' The z_ fields hold the chosen connection only after the dialog closes with OK. Until then they
''' keep whatever values they had before.
''' </summary>
Public Class FDbSeleccionarCnx
    Public z_Nombre As String
    Public z_CadenaConexion As String
    Public z_sTipo As String    ' "SqlServer" "MySql" "Oracle"
    ''' <summary>
    ''' Derived from z_sTipo through __DimeTipoConexion, so it always matches the text in the type
    ''' column of the selected row.
    ''' </summary>
    Public z_TipoCnx As TiposConexion
    Public z_Empresa As String
    Public z_Usuario As String
    ''' <summary>
    ''' Replaced by a new, empty collection each time the form loads, so any collection a caller
    ''' assigns before showing the form is discarded.
    ''' </summary>
    Public z_Conexiones As __Datos.__ColDB

    'Si la lista ha venido abierta, leerá desde el ini o la cfg
    'Al hacer cambios directamente se actualizarán en el ini o la cfg
    'Si el control es cerrado con ok, actualizará las conexiones a disco
    '    z_Conexiones tendrá todas las conexiones cargadas
    'sino ha venido abierta, grabará la cadena de conexión en la lista

    Dim _hayCambios As Boolean = False       ' Indica si se ha modificado la lista de DB Conexiones

    Private Sub FDbSeleccionarCnx_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.LeerConexiones()
            ' An error in either step is reported through MostrarError, and the form still opens
            ' with whatever has loaded so far.
            Form.Control.LV.Evento_MouseDown_PopUpMenuCopiar(LV)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds LV from scratch with five columns: name, type, connection string, company and user.
    ''' A Nothing or empty collection leaves the list empty. Returns False only when an exception
    ''' occurs.
    ''' </summary>
    Private Function RellenaLv() As Boolean
        Try
            LV.Items.Clear()
            If z_Conexiones IsNot Nothing Then
                For Each db As __DB In z_Conexiones
                    Dim it As New ListViewItem
                    it.Text = db.CnxNombre
                    it.SubItems.Add(db.TipoConexion.ToString)
                    it.SubItems.Add(db.CnxCadena)
                    it.SubItems.Add(db.CnxEmpresa)
                    it.SubItems.Add(db.CnxUsuario)
                    LV.Items.Add(it)
                Next
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function


    Private ReadOnly Property ArchivoIni As String
        Get
            ' The existence of this file decides both where connections are loaded from and where
            ' changes are saved.
            Return My.Application.Info.DirectoryPath & "\DbCon.ini"
        End Get
    End Property

    Private ReadOnly Property ArchivoCfg As String
        Get
            Return Application.StartupPath & "\StrSchemaCnn.cfg"
        End Get
    End Property

    ''' <summary>
    ''' The two sources fill the data in opposite directions. The ini is loaded into the collection
    ''' and then shown in LV, while the cfg is read into LV first and then copied into the
    ''' collection.
    ''' </summary>
    Private Function LeerConexiones() As Boolean
        ' Lee lista de base conexiones que vienen en el archivo DbCon.Ini ó StrSchemaCnn.cfg
        Try
            z_Conexiones = New __Datos.__ColDB

            If File.Exists(ArchivoIni) Then
                ' Hay archivo DbCon.ini en el directorio del aplicativo
                z_Conexiones.CargarConexiones_Ini(ArchivoIni)
                RellenaLv()
            Else
                ' When the cfg file is missing this adds nothing, so both LV and the collection
                ' stay empty.
                Me.LeerConexiones(LV)
                For Each it As ListViewItem In LV.Items
                    Try
                        Dim sNombre As String = it.Text
                        ' Any row that fails to convert is skipped silently. Such a row stays
                        ' visible in LV but has no entry in z_Conexiones.
                        Dim tipo As TiposConexion = __DimeTipoConexion(it.SubItems(1).Text)
                        Dim cnx As String = it.SubItems(2).Text
                        ' The cfg holds only three fields per row, so company and user are created
                        ' blank here.
                        z_Conexiones.Add(New __DB(tipo, cnx, sNombre, Nothing, "", "", 45, ""))
                    Catch ex As Exception
                    End Try
                Next
            End If
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads each non-empty line, splits it on tabs and keeps the first three fields, padding any
    ''' missing field with an empty string. For example, "Prod&lt;tab&gt;SqlServer" gives name Prod,
    ''' type SqlServer and an empty connection string, and a fourth field would be ignored. Returns
    ''' False when the file does not exist.
    ''' </summary>
    Private Function LeerConexiones(ByRef LV As ListView) As Boolean
        ' The handle is taken before the Try block so the error handler can close it.
        Dim f As Integer = FreeFile()
        ' lee lista de base conexiones que vienen en el archivo StrSchemaCnn.cfg
        Try
            Dim sArchivo As String = ArchivoCfg
            If (IO.File.Exists(sArchivo)) Then
                FileOpen(f, sArchivo, OpenMode.Input, OpenAccess.Read)
                Dim s As String
                Do While (Not EOF(f))
                    'Línea del archivo
                    s = LineInput(f)
                    If s <> "" Then
                        Dim aElem() As String = s.Split(vbTab)
                        Dim lvitem As New ListViewItem
                        lvitem.Text = aElem(0)
                        For j As Integer = 1 To 2
                            If aElem.GetUpperBound(0) >= j Then
                                lvitem.SubItems.Add(aElem(j))
                            Else
                                lvitem.SubItems.Add("")
                            End If
                        Next
                        LV.Items.Add(lvitem)
                    End If
                Loop
                FileClose(f)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            ' FileClose is wrapped in its own Try because the file may never have opened if
            ' FileOpen itself threw.
            Try : FileClose(f) : Catch : End Try
            Return False
        End Try
    End Function

    Private Sub BCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    ' Devuelve el item seleccionado del Listview
    Private Function PulsarAceptar() As Boolean
        Try
            ' Only the first selected row is used, even when several are selected.
            If LV.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
                Return False
            End If
            Dim it As ListViewItem = LV.SelectedItems(0)
            Me.z_Nombre = it.Text
            Me.z_sTipo = it.SubItems(1).Text
            Me.z_TipoCnx = __DimeTipoConexion(Me.z_sTipo)
            Me.z_CadenaConexion = it.SubItems(2).Text
            ' Rows loaded from the cfg have no company or user columns, so these indexes can
            ' throw. The exception is swallowed, leaving z_Empresa and z_Usuario with their
            ' previous values.
            Try
                Me.z_Empresa = it.SubItems(3).Text
                Me.z_Usuario = it.SubItems(4).Text
            Catch ex As Exception
            End Try
            ' An empty connection string keeps the form open. The z_ fields above have already
            ' been overwritten by this point.
            If Me.z_CadenaConexion = "" Then
                MsgBox("Cadena de conexión incorrecta")
                Return False
            End If

            Try
                ' Guarda lista de conexiones
                If _hayCambios Then
                    If File.Exists(ArchivoIni) Then
                        ' Hay archivo DbCon.ini en el directorio del aplicativo
                        z_Conexiones.GrabarLista_Ini(ArchivoIni, True)
                    Else
                        GrabarConexionesCfg(LV)
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex, "Error grabando lista de conexiones")
                ' Answering Yes closes the form with OK even though the save failed.
                If MsgBox("Hubo errores grabando las conexiones ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End Try

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens FDbConectar pre-filled with the selected row. On OK it updates the row and the
    ''' matching __DB object. Extra columns are copied only when the row has them.
    ''' </summary>
    Private Sub BAbrir_Click(sender As System.Object, e As System.EventArgs) Handles BAbrir.Click
        Dim f As FDbConectar
        Dim it As ListViewItem = Nothing
        Try
            If LV.SelectedItems.Count > 0 Then it = LV.SelectedItems(0)
            If it IsNot Nothing Then
                f = New FDbConectar
                Dim sNombre As String = it.Text
                f.Nombre = sNombre
                f.sTipo = it.SubItems(1).Text
                f.CadenaConexion = it.SubItems(2).Text
                If it.SubItems.Count > 3 Then f.z_Empresa = it.SubItems(3).Text
                If it.SubItems.Count > 4 Then f.z_Usuario = it.SubItems(4).Text
                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    it.Text = f.Nombre
                    it.SubItems(1).Text = f.sTipo
                    it.SubItems(2).Text = f.CadenaConexion
                    If it.SubItems.Count > 3 Then it.SubItems(3).Text = f.z_Empresa
                    If it.SubItems.Count > 3 Then it.SubItems(4).Text = f.z_Usuario
                    ' The entry is looked up by the name captured before the dialog opened,
                    ' because the user may have renamed the connection in the dialog.
                    Dim dbg As __DB = z_Conexiones.DB(sNombre)
                    dbg.CnxNombre = f.Nombre
                    dbg.TipoConexion = f.TipoCnx
                    dbg.CnxCadena = f.CadenaConexion
                    dbg.CnxEmpresa = f.z_Empresa
                    dbg.CnxUsuario = f.z_Usuario
                    dbg = Nothing
                    _hayCambios = True
                End If
            Else
                MsgBox("Seleccione conexión a editar")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBorrar_Click(sender As System.Object, e As System.EventArgs) Handles BBorrar.Click
        Try
            Dim result As MsgBoxResult = MsgBox("¿Está seguro de que desea borrar las conexiones seleccionadas?", MsgBoxStyle.YesNo)
            If result <> MsgBoxResult.Yes Then
                Exit Sub
            End If
            ' Each selected row is removed from the collection by its name and from LV.
            ' _hayCambios is set so the removal is saved on accept.
            For Each it As ListViewItem In LV.Items
                If it.Selected Then
                    If z_Conexiones IsNot Nothing Then z_Conexiones.Remove(z_Conexiones.DB(it.Text))
                    it.Remove()
                    _hayCambios = True
                End If
            Next
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BNuevo_Click(sender As System.Object, e As System.EventArgs) Handles BNuevo.Click
        Try
            Dim f As New FDbConectar
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A new entry is added only when its connection string is non-empty. LV is then
                ' rebuilt from the collection, so the new row shows all five columns.
                If f.CadenaConexion <> "" Then
                    If z_Conexiones Is Nothing Then z_Conexiones = New __Datos.__ColDB
                    z_Conexiones.Add(New __DB(f.TipoCnx, f.CadenaConexion, f.Nombre, Nothing, f.z_Usuario, "", 45, f.z_Empresa))
                    _hayCambios = True
                    RellenaLv()
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' F3 runs the same accept path as the BAceptar button, and any exception from it is ignored
    ''' here.
    ''' </summary>
    Private Sub FSeleccionarConexion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LV_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        Form.Control.LV.Ordenar(LV, e.Column, False, "")
    End Sub

    Private Sub LV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        Try
            ' Enter only moves focus to the accept button. The user still has to press it to close
            ' the form.
            If e.KeyCode = Keys.Enter Then
                Me.BAceptar.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes one CRLF-terminated line per row containing name, type and connection string
    ''' separated by tabs, which is the format LeerConexiones(LV) reads back. The company and user
    ''' columns are not stored. The whole file is overwritten, so an empty list produces an empty
    ''' file.
    ''' </summary>
    Private Function GrabarConexionesCfg(ByVal LV As ListView) As Boolean
        Try
            ' Guarda lista de bases de datos en el fichero
            If Me._hayCambios Then
                Dim z As Integer = 0
                Dim sDatos As String = ""
                For Each it As ListViewItem In LV.Items
                    z += 1
                    Dim value As String = it.Text
                    For i As Integer = 1 To 2
                        value &= vbTab & it.SubItems(i).Text
                    Next
                    sDatos &= value & vbCrLf
                Next
                IO.File.WriteAllText(Me.ArchivoCfg, sDatos)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
