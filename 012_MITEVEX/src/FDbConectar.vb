' Edits a named database connection in a dialog. The caller fills the public fields before showing
' the form, Load copies them into the controls and checks the radio button for the connection
' type, and accepting through the button or F3 copies the controls back into the same fields, so
' the fields carry both the input and the result. Checking a type radio button raises its
' CheckedChanged handler, which refills the connection-string combo with sample templates and
' turns the browse button on or off. The browse button builds or edits the string only for the
' OleDb and Sql types.
Imports EVROLIN

Public Class FDbConectar

    Public Nombre As String
    Public CadenaConexion As String
    ''' <summary>
    ''' Load reads TipoCnx first and falls back to sTipo only when TipoCnx is not above zero.
    ''' PulsarAceptar sets both from the checked button, so they always leave the form in agreement.
    ''' </summary>
    Public TipoCnx As __DB.TiposConexion
    Public sTipo As String
    Public z_Empresa As String
    Public z_Usuario As String
    ''' <summary>
    ''' Hiding only affects the label and text box. The value set in Load is still copied back on
    ''' accept, so a hidden company or user round-trips unchanged.
    ''' </summary>
    Public z_OcultarEmpresa As Boolean
    Public z_OcultarUsuario As Boolean

    ''' <summary>
    ''' F3 accepts the same way BAceptar does. Any error is swallowed. The form receives keys
    ''' pressed in child controls only when its KeyPreview property is on.
    ''' </summary>
    Private Sub FDbConectar_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FDbConectar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' In VB an unset Nothing string compares equal to "", so unset fields leave the
            ' designer text in place.
            If Nombre <> "" Then
                TNombre.Text = Nombre
            End If

            If CadenaConexion <> "" Then
                CoCadenaConexion.Text = CadenaConexion
            End If

            If z_OcultarEmpresa = True Then
                LEmpresa.Visible = False
                TEmpresa.Visible = False
            End If

            If z_OcultarUsuario = True Then
                LUsuario.Visible = False
                TUsuario.Visible = False
            End If

            ' Setting Checked raises that button's CheckedChanged handler, which reloads the
            ' template list for the type. When sTipo is used, the comparison ignores case: "mysql"
            ' becomes "MYSQL" and matches the MySql case. An unknown value checks nothing.
            If TipoCnx > 0 Then
                Select Case TipoCnx
                    Case __DB.TiposConexion.OleDb
                        OOleDb.Checked = True
                    Case __DB.TiposConexion.Sql
                        OSql.Checked = True
                    Case __DB.TiposConexion.Odbc
                        OOdbc.Checked = True
                    Case __DB.TiposConexion.Oracle
                        OOracle.Checked = True
                    Case __DB.TiposConexion.MySql
                        OMySql.Checked = True
                    Case __DB.TiposConexion.StrWS
                        RaStrWS.Checked = True
                    Case __DB.TiposConexion.SQLite
                        RaSQLite.Checked = True
                End Select
            ElseIf sTipo <> "" Then
                Select Case sTipo.ToUpper
                    Case "OleDb".ToUpper
                        OOleDb.Checked = True
                    Case "Sql".ToUpper
                        OSql.Checked = True
                    Case "Odbc".ToUpper
                        OOdbc.Checked = True
                    Case "Oracle".ToUpper
                        OOracle.Checked = True
                    Case "MySql".ToUpper
                        OMySql.Checked = True
                    Case "StrWS".ToUpper
                        RaStrWS.Checked = True
                    Case "SQLite".ToUpper
                        RaSQLite.Checked = True
                End Select
            End If
            ' Unlike Nombre, these are assigned even when empty, so an unset field clears the box.
            TEmpresa.Text = z_Empresa
            TUsuario.Text = z_Usuario
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBuscarArchivo_Click(eventSender As Object, eventArgs As EventArgs) Handles BBuscarArchivo.Click
        Try
            ' Choosing C:\x.mdb gives "provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\x.mdb". A
            ' cancelled dialog returns "", which leaves the text as it was.
            If OOleDb.Checked = True Then
                Dim sArchivo As String = Util.FormAbrirArchivo("Abrir archivo", "", "", False)
                If sArchivo <> "" Then
                    CoCadenaConexion.Text = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sArchivo
                End If
            ElseIf OSql.Checked = True Then

                ' The string is passed through a local copy. The combo and user box are updated
                ' only when the server dialog returns True. StrWS also enables this button but has
                ' no branch here, so clicking does nothing for it.
                Dim CCnx As String = CoCadenaConexion.Text
                If __DB.__WPantalla_ServidorSql(CCnx, z_Usuario) = True Then
                    CoCadenaConexion.Text = CCnx
                    TUsuario.Text = z_Usuario
                End If

            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' If no radio button is checked, TipoCnx and sTipo keep their previous values. Returns False
    ''' with the form still open when copying fails. Both callers ignore the result.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            Nombre = TNombre.Text
            CadenaConexion = CoCadenaConexion.Text
            If OOleDb.Checked = True Then
                TipoCnx = __DB.TiposConexion.OleDb
                sTipo = "OleDb"
            ElseIf OSql.Checked = True Then
                TipoCnx = __DB.TiposConexion.Sql
                sTipo = "Sql"
            ElseIf OOdbc.Checked = True Then
                TipoCnx = __DB.TiposConexion.Odbc
                sTipo = "Odbc"
            ElseIf OOracle.Checked = True Then
                TipoCnx = __DB.TiposConexion.Oracle
                sTipo = "Oracle"
            ElseIf OMySql.Checked = True Then
                TipoCnx = __DB.TiposConexion.MySql
                sTipo = "MySql"
            ElseIf RaStrWS.Checked = True Then
                TipoCnx = __DB.TiposConexion.StrWS
                sTipo = "StrWS"
            ElseIf RaSQLite.Checked = True Then
                TipoCnx = __DB.TiposConexion.SQLite
                sTipo = "SQLite"
            End If

            z_Empresa = TEmpresa.Text
            z_Usuario = TUsuario.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BConectar_Click(eventSender As Object, eventArgs As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub OMySql_CheckedChanged(sender As Object, e As EventArgs) Handles OMySql.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            ' The {0}, {1} and {2} markers are left in the text for the user or caller to replace.
            CoCadenaConexion.Items.Add("server={0};user id={1}; password={2}; database=mysql; pooling=false")
            BBuscarArchivo.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both Sql and StrWS, so the two types share these templates and the
    ''' enabled browse button. CheckedChanged also fires when a button is unchecked, and none of
    ''' these handlers test Checked.
    ''' </summary>
    Private Sub OSql_CheckedChanged(sender As Object, e As EventArgs) Handles OSql.CheckedChanged, RaStrWS.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("database=;server=;Integrated Security=SSPI")
            CoCadenaConexion.Items.Add("database=;server=;user=;password=;")
            CoCadenaConexion.Items.Add("database=;server=")
            BBuscarArchivo.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OOracle_CheckedChanged(sender As Object, e As EventArgs) Handles OOracle.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("Data Source=OracleServer;Integrated Security=yes")
            BBuscarArchivo.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OOdbc_CheckedChanged(sender As Object, e As EventArgs) Handles OOdbc.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            CoCadenaConexion.Items.Add("DRIVER={SQL Server};SERVER=MyServer;Trusted_connection=yes;DATABASE=NombreDb;")
            CoCadenaConexion.Items.Add("DSN=dsnname")
            BBuscarArchivo.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OOleDb_CheckedChanged(sender As Object, e As EventArgs) Handles OOleDb.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            ' Both the Jet file template and the SQL Server OLE DB template are offered. Browsing
            ' only ever produces the Jet form.
            CoCadenaConexion.Items.Add("provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\Base.mdb")
            CoCadenaConexion.Items.Add("Provider=SQLOLEDB;Data Source=MySQLServer;Integrated Security=SSPI")
            BBuscarArchivo.Enabled = True
        Catch ex As Exception
        End Try
    End Sub


    Private Sub RaSQLite_CheckedChanged(sender As Object, e As EventArgs) Handles RaSQLite.CheckedChanged
        Try
            CoCadenaConexion.Items.Clear()
            ' The template file name is relative. Browsing stays off because BBuscarArchivo_Click
            ' has no SQLite branch.
            CoCadenaConexion.Items.Add("Data Source=test.db;Pooling=true;FailIfMissing=false")
            BBuscarArchivo.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

End Class
