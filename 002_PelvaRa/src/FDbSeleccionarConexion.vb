' Lets the user pick one of several database connections defined in the application configuration,
' and can also open a named connection without user interaction. LeerConfiguracionCnx fills the
' private _Cnx array from configuration keys, and the form's Load event lists those entries in
' ListCnx. BConectar copies the selected entry into the public z_ fields and closes with OK, so
' callers read those fields after ShowDialog. ConectarCon searches _Cnx by name, reading the
' configuration first if that has not happened yet, and then builds and opens a Datos.DB.
Imports System.windows.Forms

Imports SL.Datos
Imports SL.Sistema.Archivo

Imports SW.Util


Public Class FDbSeleccionarConexion
    'Variables para la configuracion de la conexion
    Private Structure _Conexion
        ''' <summary>
        ''' One configured connection: its display name, the company and user values stored with it,
        ''' the raw connection string, and the database type.
        ''' </summary>
        Dim Nombre As String, Empresa As String, Usuario As String, CadenaConexion As String, TipoConexion As Datos.DB.TiposConexion
    End Structure
    ''' <summary>
    ''' _DatosCargados records that the configuration has been read, so ConectarCon does not read it
    ''' again; entry 0 of _Cnx is the unnumbered connection.
    ''' </summary>
    Private _DatosCargados As Boolean, _Cnx() As _Conexion
    'Retorno
    Public z_ConexionNombre As String, z_ConexionCadena As String, z_ConexionTipo As Datos.DB.TiposConexion, z_Empresa As String, z_Usuario As String

    ''' <summary>
    ''' Entry 0 comes from the unnumbered keys (NombreConexion, CadenaConexion and so on), and
    ''' further entries come from keys with numeric suffixes 1 to 100. It returns False after
    ''' showing the error if any read fails.
    ''' </summary>
    Private Function LeerConfiguracionCnx() As Boolean
        Try
            Dim OK As Boolean
            z_Empresa = Configuracion.LeerParametro("Empresa")
            z_Usuario = Configuracion.LeerParametro("Usuario")
            'Primera conexion custom del usuario
            z_ConexionNombre = Configuracion.LeerParametro("NombreConexion")
            z_ConexionTipo = Datos.DB.DimeTipoConexion(A_Integer(Configuracion.LeerParametro("TipoConexion")))
            z_ConexionCadena = Configuracion.LeerParametro("CadenaConexion")
            ' ReDim Preserve keeps entries that already exist, so calling this again (from Load
            ' and ConectarCon) rewrites the same slots rather than losing them.
            ReDim Preserve _Cnx(1)
            _Cnx(0).Nombre = z_ConexionNombre
            _Cnx(0).Empresa = z_Empresa
            _Cnx(0).Usuario = z_Usuario
            _Cnx(0).CadenaConexion = z_ConexionCadena
            _Cnx(0).TipoConexion = z_ConexionTipo
            'Conexiones adicionales
            Dim Cnx As String
            Dim I As Integer = 1
            ' Reading stops at the first missing suffix. If NombreConexion1 and NombreConexion2
            ' exist but NombreConexion3 is empty, entries 1 and 2 are loaded and NombreConexion4
            ' is never read.
            Do
                Cnx = Configuracion.LeerParametro("NombreConexion" & I.ToString())
                If Cnx <> "" Then
                    ReDim Preserve _Cnx(I)
                    _Cnx(I).Nombre = Cnx
                    _Cnx(I).Empresa = Configuracion.LeerParametro("Empresa" & I)
                    _Cnx(I).Usuario = Configuracion.LeerParametro("Usuario" & I)
                    _Cnx(I).CadenaConexion = Configuracion.LeerParametro("CadenaConexion" & I)
                    _Cnx(I).TipoConexion = Datos.DB.DimeTipoConexion(A_Integer(Configuracion.LeerParametro("TipoConexion" & I)))
                Else
                    Exit Do
                End If
                I = I + 1
            Loop Until I > 100
            _DatosCargados = True
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The list index maps straight to the _Cnx index because Load adds exactly one item per array
    ''' entry, in the same order. An unnamed entry appears as "-".
    ''' </summary>
    Private Sub BConectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConectar.Click
        Try
            'Conectar
            Dim Cnx As Datos.DB, FuncionError As String
            Dim Indice As Integer
            FuncionError = ""
            Indice = Me.ListCnx.SelectedIndex
            z_ConexionNombre = _Cnx(Indice).Nombre
            z_ConexionCadena = _Cnx(Indice).CadenaConexion
            z_ConexionTipo = _Cnx(Indice).TipoConexion
            z_Empresa = _Cnx(Indice).Empresa
            z_Usuario = _Cnx(Indice).Usuario
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInfo.Click
        Try
            Dim Msg As String, N As Integer
            If Me.ListCnx.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
            Else
                ' The bound check keeps a list position that has no matching array entry from
                ' being read.
                N = Me.ListCnx.SelectedIndices(0)
                If N <= _Cnx.GetUpperBound(0) Then
                    Msg = "Nombre:  " & _Cnx(N).Nombre
                    Msg = Msg & vbNewLine & vbNewLine & "Cadena de conexión:  " & _Cnx(N).CadenaConexion
                    Msg = Msg & vbNewLine & vbNewLine & "Tipo de conexión:  " & _Cnx(N).TipoConexion.ToString
                    MsgBox(Msg)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a connection with the same trimmed name opens. On a failed connect it
    ''' shows the error and stops searching, so a later entry with the same name is never tried.
    ''' </summary>
    Public Function ConectarCon(ByRef Db As Datos.DB, ByVal NombreConexion As String) As Boolean
        Try
            If _DatosCargados = False Then LeerConfiguracionCnx()
            Dim I As Integer, CadConx As String, dlg As FDbServidorSql, Ok As Boolean
            For I = 0 To _Cnx.GetUpperBound(0)
                If ("" & _Cnx(I).Nombre).Trim = NombreConexion.Trim Then
                    With _Cnx(I)
                        'Verificar si hay que preguntar la cadena de conexion
                        If .CadenaConexion = "{PREGUNTAR}" Then
                            dlg = New FDbServidorSql()
                            dlg.ShowDialog()
                            If dlg._CadenaConexion <> "" Then
                                .CadenaConexion = dlg._CadenaConexion
                                dlg.Dispose()
                                ' Ok is set only for entry 0, because only that entry is stored
                                ' under the unnumbered "CadenaConexion" key that is saved back
                                ' after a successful connect.
                                If I = 0 Then Ok = True
                            Else
                                dlg.Dispose()
                                MostrarError(New Exception("Datos de conexión sin definir"), "Cadena de conexión sin definir")
                                Return False
                            End If
                        End If
                        ' The placeholder is expanded in a copy, so the saved value keeps
                        ' {CARPETA_PROGRAMA}. For example, "{CARPETA_PROGRAMA\}datos.db" becomes
                        ' the application folder followed by "\datos.db".
                        CadConx = .CadenaConexion
                        CadConx = CadConx.Replace("{CARPETA_PROGRAMA\}", My.Application.Info.DirectoryPath & "\")
                        CadConx = CadConx.Replace("{CARPETA_PROGRAMA}", My.Application.Info.DirectoryPath)
                        Db = New Datos.DB(.TipoConexion, CadConx, "", 45, Nothing, "", "", "")
                        If Db.Conectar Then
                            If Ok Then 'Grabar config
                                ' A failure to save the configuration is only reported; the
                                ' connection is still returned as successful.
                                Try
                                    Configuracion.GrabarParametro("CadenaConexion", .CadenaConexion, "", "")
                                Catch e As Exception
                                    MostrarError(e, "")
                                End Try
                            End If
                            Return True
                        Else
                            MostrarError(New Exception("(Si desea modificar la cadena de conexión edite el archivo .Config en la carpeta de la aplicación)"), "Error conectando con " & NombreConexion)
                            Exit For
                        End If
                    End With
                End If
            Next
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The edit button stays hidden until the user double-clicks this label.
    ''' </summary>
    Private Sub LEditar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEditar.DoubleClick
        Me.BEditar.Visible = True
    End Sub

    ''' <summary>
    ''' The new connection string replaces the in-memory entry only. Nothing is saved to the
    ''' configuration here, and an empty or cancelled InputBox leaves the old value in place.
    ''' </summary>
    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar.Click
        Try
            Dim Msg As String, V As String, N As Integer
            If Me.ListCnx.SelectedItems.Count = 0 Then
                MsgBox("Seleccione conexión")
            Else
                N = Me.ListCnx.SelectedIndices(0)
                If N <= _Cnx.GetUpperBound(0) Then
                    Msg = "Nombre:  " & _Cnx(N).Nombre
                    Msg = Msg & vbNewLine & vbNewLine & "Cadena de conexión:  " & _Cnx(N).CadenaConexion
                    Msg = Msg & vbNewLine & vbNewLine & "Tipo de conexión:  " & _Cnx(N).TipoConexion.ToString
                    V = InputBox(Msg & vbNewLine & "Nueva cadena de conexión:")
                    If V <> "" Then
                        _Cnx(N).CadenaConexion = V
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' F3 acts as a shortcut for the Connect button. Any exception raised here is swallowed
    ''' silently.
    ''' </summary>
    Private Sub FDbSeleccionarConexion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    BConectar_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each entry in _Cnx becomes one list item in array order, which BConectar relies on to map
    ''' the selected index back to its entry.
    ''' </summary>
    Private Sub FDbSeleccionarConexion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim N As Integer, Conexion As String
            LeerConfiguracionCnx()
            If _Cnx Is Nothing Then
                MsgBox("No se ha definido ninguna conexión")
            Else
                For N = 0 To _Cnx.GetUpperBound(0)
                    Conexion = _Cnx(N).Nombre
                    If Conexion = "" Then Conexion = "-"
                    Me.ListCnx.Items.Add(Conexion)
                Next
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
