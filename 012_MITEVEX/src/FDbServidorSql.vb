''' <summary>
''' Shows a dialog that collects SQL Server connection details, tests them and returns a connection
''' string through public fields. Before showing it, a caller may set _CadenaConexion, _Usuario and
''' _Password; Load splits the preset string into the server, database and login controls.
''' DimeCadenaConexion builds every string: it reads the controls, copies them into the public
''' fields, can open a test connection, and returns "" on any failure, which each caller treats as
''' the signal to stop. Accept, F3, the database drop-down and the create-database button all call
''' it, so each of them can raise validation or connection messages.
''' </summary>
Public Class FDbServidorSql

    ''' <summary>
    ''' Load applies this mask to TPassword, so changing it after the form has loaded has no effect.
    ''' </summary>
    Public _CaracterPassword As String = "*"

    ''' <summary>
    ''' This field is both input and output. Load parses it to pre-fill the controls, and
    ''' PulsarAceptar overwrites it. After OK it holds the tested string, and after a failed accept
    ''' it is "".
    ''' </summary>
    Public _CadenaConexion As String
    ''' <summary>
    ''' DimeCadenaConexion writes these four fields and the flag below each time it runs, whether or
    ''' not the connection later succeeds.
    ''' </summary>
    Public _Servidor As String
    Public _BaseDeDatos As String
    ''' <summary>
    ''' When _Usuario or _Password is not empty at Load, it replaces the value parsed from
    ''' _CadenaConexion. Both are set to "" when Windows authentication is chosen.
    ''' </summary>
    Public _Usuario As String
    Public _Password As String
    Public _AutentificacionWindows As Boolean

    ''' <summary>
    ''' This handler serves both radio buttons, so the SQL login group is visible only while RaSql
    ''' is checked.
    ''' </summary>
    Private Sub RaSql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaSql.CheckedChanged, RaWindows.CheckedChanged
        GrSql.Visible = RaSql.Checked
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            ' Cancel leaves _CadenaConexion as the caller set it.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the connection string, or "" after showing a message. With ProbarConexion it only
    ''' returns a string that actually connected. Example with SQL login:
    ''' "Server=X;Database=Y;User=u;Password=&lt;transformed&gt;".
    ''' </summary>
    Private Function DimeCadenaConexion(ByVal ProbarConexion As Boolean, Optional ByVal OmitirBaseDatos As Boolean = False) As String
        Try

            ' The fields are assigned as each control is read, so an early return can leave the
            ' new server alongside the previous database or credentials.
            _Servidor = CoServidor.Text
            If _Servidor = "" Then
                MsgBox("Debe indicar el servidor")
                LinkInfo.Visible = True
                Return ""
            End If
            Dim CadenaConexion As String = "Server=" & CoServidor.Text
            ' OmitirBaseDatos skips both the database check and the Database part. This lets the
            ' drop-down and the create button reach the server before any database is chosen.
            If OmitirBaseDatos Then
            Else
                _BaseDeDatos = CoBaseDatos.Text
                If _BaseDeDatos = "" Then
                    MsgBox("Debe indicar la base de datos")
                    LinkInfo.Visible = True
                    Return ""
                End If
                CadenaConexion &= ";Database=" & _BaseDeDatos
            End If
            If RaSql.Checked Then
                _AutentificacionWindows = False
                _Usuario = TUsuario.Text
                _Password = TPassword.Text
                CadenaConexion &= ";User=" & _Usuario
                ' The connection string carries the value returned by Cifrado.Encriptar, not the
                ' typed text, while _Password keeps the typed text. A caller reading
                ' _CadenaConexion gets the transformed password. A password already in that form
                ' (the box filled at Load from a saved string) goes in as it is.
                CadenaConexion &= ";Password=" & If(_Password.StartsWith("###STR.CRYP."), _Password, EVROLIN.Datos.__Cifrado.__Encriptar(_Password, 0))
            Else
                ' Example: "Server=X;Database=Y;Integrated Security=SSPI". The login fields are
                ' cleared, so a later Load does not override anything with stale credentials.
                _AutentificacionWindows = True
                CadenaConexion &= ";Integrated Security=SSPI"
                _Usuario = ""
                _Password = ""
            End If
            If ProbarConexion Then
                ' The test object is discarded after Conectar. Only the string is returned, and
                ' callers that need a connection build their own.
                Dim ObjDb As New __DB(__DB.TiposConexion.SQL, CadenaConexion, "", Nothing, "", "", 45, "")
                Cursor.Current = Cursors.WaitCursor
                If ObjDb.Conectar() = False Then
                    Cursor.Current = Cursors.Default
                    LinkInfo.Visible = True
                    ' The default cursor is restored before the message, so the wait cursor does
                    ' not stay on during the error.
                    MITEVEX.Util.MostrarError(New Exception, "Error conectando")
                    Return ""
                End If
                Cursor.Current = Cursors.Default
                ObjDb = Nothing
            End If
            Return CadenaConexion
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            ' The field is assigned before the check, so a failed accept replaces any preset
            ' string with "" and the dialog stays open.
            _CadenaConexion = DimeCadenaConexion(True)
            If _CadenaConexion <> "" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Close()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub BCrearBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCrearBase.Click
        Try
            ' A server-only string is tested first, because the database being created cannot
            ' appear in the string yet.
            Dim _ConexionSql As String = DimeCadenaConexion(True, True)
            If Not _ConexionSql = "" Then
                Dim _BaseDatos As String = CoBaseDatos.Text
                _BaseDatos = InputBox("Base de datos", "", _BaseDatos, -1, -1)
                If Not _BaseDatos = "" Then
                    Dim ObjDb As New __DB(__DB.TiposConexion.SQL, _ConexionSql, "", Nothing, "", "", 45, "")
                    If ObjDb.Conectar() Then
                        ' Closing brackets are doubled so the name stays one bracketed identifier;
                        ' for example, a]b becomes [a]]b]. A non-zero result from EjecutarSql is
                        ' taken as success, and the new name is then put in the combo.
                        If ObjDb.EjecutarSql("CREATE DATABASE [" & _BaseDatos.Replace("]", "]]") & "]", False) <> 0 Then
                            MsgBox("La base de datos '" & _BaseDatos & " ha sido creada")
                            CoBaseDatos.Text = _BaseDatos
                        Else
                            MITEVEX.Util.MostrarError(New Exception("Error creando base de datos"), "")
                        End If
                    Else
                        LinkInfo.Visible = True
                    End If
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub CoBaseDatos_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles CoBaseDatos.DropDown
        Try
            ' The list is cleared first, so if the connection fails the list stays empty while the
            ' typed text remains.
            CoBaseDatos.Items.Clear()
            Dim _ConexionSql As String = DimeCadenaConexion(True, True)
            If Not _ConexionSql = "" Then
                Dim ObjDb As New __DB(__DB.TiposConexion.SQL, _ConexionSql, "", Nothing, "", "", 45, "")
                If ObjDb.Conectar = True Then
                    Dim dt As DataTable = ObjDb.Info.SqlServer_ListaBasesDatos_DT(True)
                    If Not dt Is Nothing Then
                        For Each Dr As DataRow In dt.Rows
                            ' Only the first column of each returned row is used as the database
                            ' name.
                            CoBaseDatos.Items.Add(Dr(0).ToString)
                        Next
                    End If
                    ObjDb = Nothing
                Else
                    LinkInfo.Visible = True
                End If
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            LinkInfo.Visible = True
        End Try
    End Sub

    Private Sub LinkInfo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkInfo.LinkClicked
        Try
            ' This text is shown from LinkInfo, which is made visible whenever building or testing
            ' a connection fails.
            Dim Cadena As String = "Si no es capaz de conectar con su servidor SQL, se debe a una de las siguientes causas:"
            Cadena &= vbNewLine & " 1 - El nombre del servidor no es correcto"
            Cadena &= vbNewLine & " 2 - La contraseña o el modo de autentificación no es correcto"
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "********************************************"
            Cadena &= vbNewLine & "**** CUANDO SQL ESTA EN EL MISMO EQUIPO ****"
            Cadena &= vbNewLine & "********************************************"
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Para acceder a la instancia de SQL predeterminada en el equipo usaremos como nombre del servidor uno de los siguientes:"
            Cadena &= vbNewLine & " - La palabra:  (local)"
            Cadena &= vbNewLine & " - El nombre del equipo"
            Cadena &= vbNewLine & " - La palabra:  localhost"
            Cadena &= vbNewLine & " - Un punto:  ."
            Cadena &= vbNewLine & " - La IP interna del equipo:  127.0.0.1"
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Sin embargo, SQLEXPRESS instala instancias por nombre (no predeterminadas) del tipo NombreEquipo\SqlExpress. Si éste es su caso, usaremos como servidor:"
            Cadena &= vbNewLine & " - Servidor:     (local)\SQLEXPRESS"
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Si cambio el nombre de la instancia y no recuerda cual puso al instalar SQL, podrá verlo abriendo el 'Administrador de Sql' (que aparece normalmente como una flecha verde junto al reloj) y viendo el texto que aparece junto a la palabra SERVIDOR."
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "****************************************"
            Cadena &= vbNewLine & "**** CUANDO SQL ESTA EN OTRO EQUIPO ****"
            Cadena &= vbNewLine & "****************************************"
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Si se trata de un servidor instalado en otro equipo, no podrá ver el Administrador de SQL y deberá preguntar al administrador de la red cual es el nombre de equipo (o la IP) del servidor SQL."
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Si el nombre de su instancia SQL es correcto y no puede conectar, se puede deber a que no tiene permisos de acceso."
            Cadena &= vbNewLine & "Este caso se suele producir en empresas con un servidor SQL gestionado por un administrador y restringido por contraseñas."
            Cadena &= vbNewLine & "Es necesario que el administrador de su sistema le permita el acceso a SQL desde su cuenta de Windows,"
            Cadena &= vbNewLine & "o bien que le proporcione un usuario y contraseña de un inicio de sesión de SQL."
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Si está seguro de que la autentificación es correcta y sigue sin poder conectar, seguramente el problema se debe a la configuración de los protocolos de red del servidor SQL"
            Cadena &= vbNewLine & "(normalmente se requerirá colocar como 'Habilitados' los protocolos de acceso TCP/IP en red local de la configuración de SQL Server, que por defecto están 'Deshabilitados' por motivos de seguridad)."
            Cadena &= vbNewLine
            Cadena &= vbNewLine & "Si ha probado todo y sigue sin poder conectar... Haga la prueba de conectar desde fuera de esta aplicación, en 'Panel de Control'-'Herramientas administrativas'-'Origenes de datos ODBC'. No podrá conectar desde esta aplicación si tampoco es capaz de crear una conexión desde el propio Panel de Control de Windows."
            MsgBox(Cadena)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FDbServidorSql_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F3 follows the same path as the Accept button. Any exception here is swallowed
            ' without a message.
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FDbServidorSql_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The server list is filled before parsing, so the text taken from the preset string
            ' is set afterwards and not replaced by the fill.
            __DB.__Info.__SqlServer_RellenaComboInstancias(CoServidor)
            TPassword.PasswordChar = _CaracterPassword
            If _CadenaConexion <> "" Then
                ' Splitting on ";" turns "Server=X;Database=Y;Integrated Security=SSPI" into three
                ' parts. Each part's key is whatever VCad returns, upper-cased and trimmed. Keys
                ' that are not listed are ignored.
                Dim VCad() As String = _CadenaConexion.Split(";")
                For Each Cad As String In VCad
                    Dim VarSql As String = EVROLIN.Datos.VCad(Cad, "=")
                    Select Case VarSql.ToUpper.Trim
                        Case "SERVER"
                            ' Each control receives Cad as it stands after the VCad call. That
                            ' includes the password in the form it was saved in, which
                            ' DimeCadenaConexion then passes through unchanged.
                            CoServidor.Text = Cad
                        Case "DATABASE"
                            CoBaseDatos.Text = Cad
                        Case "INTEGRATED SECURITY"
                            RaWindows.Checked = True
                        Case "USER"
                            RaSql.Checked = True
                            TUsuario.Text = Cad
                        Case "PASSWORD"
                            TPassword.Text = Cad
                    End Select
                Next
            End If
            ' These explicit values win over those parsed from the string. A caller can therefore
            ' reuse a saved string with different credentials.
            If _Usuario <> "" Then
                TUsuario.Text = _Usuario
            End If
            If _Password <> "" Then
                TPassword.Text = _Password
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the controls that the Handles clauses and Load depend on, so it
    ''' must run before the form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
