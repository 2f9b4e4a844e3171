' A dialog for choosing a database connection: its name, connection type, connection string,
' company and user. The caller sets the public fields before showing the form. Load copies them
' into the controls. PulsarAceptar, reached from the accept button or F3, copies the controls back
' into the same fields, sets DialogResult to OK and closes the form. Each type radio button's
' CheckedChanged handler refills the connection-string combo with sample templates and enables or
' disables the browse button. On load TipoCnx takes precedence over sTipo, and on accept both are
' written.
Partial Public Class FDbConectar
    Public Nombre As String
    Public CadenaConexion As String
    ''' <summary>
    ''' The connection type as an enum value. Load only maps it to a radio button when it is greater
    ''' than Sin_Definir.
    ''' </summary>
    Public TipoCnx As Datos.DB.TiposConexion
    ''' <summary>
    ''' The same type as text, for example "Sql". Load only consults it when TipoCnx is not above
    ''' Sin_Definir.
    ''' </summary>
    Public sTipo As String
    Public z_Empresa As String
    Public z_Usuario As String
    ''' <summary>
    ''' The two hide flags are only read in Load. Hidden fields still receive z_Empresa and
    ''' z_Usuario and are still copied back on accept.
    ''' </summary>
    Public z_OcultarEmpresa As Boolean
    Public z_OcultarUsuario As Boolean

    ''' <summary>
    ''' F3 accepts the dialog like the accept button. Any exception here is swallowed silently.
    ''' </summary>
    Private Sub FDbConectar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FDbConectar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An empty value leaves the designer's text in place rather than blanking the control.
            If Nombre <> "" Then Me.TNombre.Text = Nombre
            If CadenaConexion <> "" Then Me.CoCadenaConexion.Text = CadenaConexion

            If z_OcultarEmpresa Then
                LEmpresa.Visible = False
                TEmpresa.Visible = False
            End If

            If z_OcultarUsuario Then
                LUsuario.Visible = False
                TUsuario.Visible = False
            End If

            ' Setting Checked raises that radio button's CheckedChanged handler, so the combo's
            ' template list follows the preselected type.
            If TipoCnx > Datos.DB.TiposConexion.Sin_Definir Then
                Select Case CType(TipoCnx, Datos.DB.TiposConexion)
                    Case Datos.DB.TiposConexion.OleDB
                        Me.OOleDb.Checked = True
                    Case Datos.DB.TiposConexion.SQL
                        Me.OSql.Checked = True
                    Case Datos.DB.TiposConexion.ODBC
                        Me.OOdbc.Checked = True
                    Case Datos.DB.TiposConexion.Oracle
                        Me.OOracle.Checked = True
                    Case Datos.DB.TiposConexion.MySql
                        Me.OMySql.Checked = True
                    Case Datos.DB.TiposConexion.StrWS
                        Me.RaStrWS.Checked = True
                    Case Datos.DB.TiposConexion.SQLite
                        Me.RaSQLite.Checked = True
                End Select
            ElseIf sTipo <> "" Then
                Dim sTEx As String = sTipo.ToUpper
                Select Case sTEx
                    Case "OleDb".ToUpper
                        Me.OOleDb.Checked = True
                    Case "Sql".ToUpper
                        Me.OSql.Checked = True
                    Case "Odbc".ToUpper
                        Me.OOdbc.Checked = True
                    Case "Oracle".ToUpper
                        Me.OOracle.Checked = True
                    Case "MySql".ToUpper
                        Me.OMySql.Checked = True
                    Case "StrWS".ToUpper
                        Me.RaStrWS.Checked = True
                    Case "SQLite".ToUpper
                        Me.RaSQLite.Checked = True
                End Select
            End If

            ' These are assigned even when empty or hidden, overwriting any designer text.
            TEmpresa.Text = z_Empresa
            TUsuario.Text = z_Usuario

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The browse button only acts for OleDb and Sql. For any other checked type a click does
    ''' nothing.
    ''' </summary>
    Private Sub BBuscarArchivo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BBuscarArchivo.Click
        Dim cpath As String
        Try
            If OOleDb.Checked = True Then
                cpath = FormAbrirArchivo("Abrir archivo", "", "", False)
                If cpath <> "" Then
                    ' Replaces the whole string. For example, choosing C:\d\a.mdb gives
                    ' "provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\d\a.mdb". A cancelled
                    ' dialog returns "" and leaves the text unchanged.
                    CoCadenaConexion.Text = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & cpath
                End If
            ElseIf OSql.Checked Then

                ' A copy of the current text is handed to the server screen, so the combo and the
                ' user box only change when it returns True.
                Dim csTemp As String = CoCadenaConexion.Text
                If Datos.DB.WPantalla_ServidorSql_SH(csTemp, z_Usuario) Then

                    CoCadenaConexion.Text = csTemp
                    TUsuario.Text = z_Usuario

                End If

            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after the form has closed. If an exception occurs, it shows the error, returns
    ''' False and leaves the dialog open. If no radio button is checked, TipoCnx and sTipo keep
    ''' whatever values they had before.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            Nombre = TNombre.Text
            CadenaConexion = CoCadenaConexion.Text

            If OOleDb.Checked = True Then
                TipoCnx = Datos.DB.TiposConexion.OleDB
                sTipo = "OleDb"
            ElseIf OSql.Checked Then
                TipoCnx = Datos.DB.TiposConexion.SQL
                sTipo = "Sql"
            ElseIf OOdbc.Checked Then
                TipoCnx = Datos.DB.TiposConexion.ODBC
                sTipo = "Odbc"
            ElseIf OOracle.Checked Then
                TipoCnx = Datos.DB.TiposConexion.Oracle
                sTipo = "Oracle"
            ElseIf OMySql.Checked Then
                TipoCnx = Datos.DB.TiposConexion.MySql
                sTipo = "MySql"
            ElseIf RaStrWS.Checked Then
                TipoCnx = Datos.DB.TiposConexion.StrWS
                sTipo = "StrWS"
            ElseIf RaSQLite.Checked Then
                TipoCnx = Datos.DB.TiposConexion.SQLite
                sTipo = "SQLite"
            End If

            z_Empresa = TEmpresa.Text
            z_Usuario = TUsuario.Text

            ' DialogResult is set before Close so that a caller using ShowDialog receives OK
            ' instead of Cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Close()

            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Boolean result is not used here.
    ''' </summary>
    Private Sub BConectar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click
        Call PulsarAceptar()
    End Sub

    ''' <summary>
    ''' These handlers don't test Checked, so they run both when their button is checked and when it
    ''' is unchecked. Each clears the list before adding its own templates.
    ''' </summary>
    Private Sub OMySql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OMySql.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("server={0};user id={1}; password={2}; database=mysql; pooling=false")
            Me.BBuscarArchivo.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by the Sql and StrWS buttons, so both get the same SQL Server templates and an
    ''' enabled browse button.
    ''' </summary>
    Private Sub OSql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OSql.CheckedChanged, RaStrWS.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("database=;server=;Integrated Security=SSPI")
            CoCadenaConexion.Items.Add("database=;server=;user=;password=;")
            CoCadenaConexion.Items.Add("database=;server=")
            Me.BBuscarArchivo.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Oracle offers a single template and disables browsing.
    ''' </summary>
    Private Sub OOracle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OOracle.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("Data Source=OracleServer;Integrated Security=yes")
            Me.BBuscarArchivo.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Offers a driver-based string and a DSN form. Browsing is disabled.
    ''' </summary>
    Private Sub OOdbc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OOdbc.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("DRIVER={SQL Server};SERVER=MyServer;Trusted_connection=yes;DATABASE=NombreDb;")
            CoCadenaConexion.Items.Add("DSN=dsnname")
            Me.BBuscarArchivo.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' OleDb keeps browsing enabled because BBuscarArchivo builds a Jet string from a picked file.
    ''' </summary>
    Private Sub OOleDb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OOleDb.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\Base.mdb")
            CoCadenaConexion.Items.Add("Provider=SQLOLEDB;Data Source=MySQLServer;Integrated Security=SSPI")
            Me.BBuscarArchivo.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SQLite offers one file-based template, but browsing is disabled because BBuscarArchivo has
    ''' no SQLite case.
    ''' </summary>
    Private Sub RaSQLite_CheckedChanged(sender As Object, e As EventArgs) Handles RaSQLite.CheckedChanged
        Try
            Me.CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("Data Source=test.db;Pooling=true;FailIfMissing=false")
            Me.BBuscarArchivo.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
End Class
