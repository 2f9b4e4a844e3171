' Data access for the __DB class, working through one code path per provider (OleDb, SqlClient,
' ODBC, OracleClient, MySQL and SQLite) plus a web-service mode, chosen by TipoConexion. The
' shared __DataAdapter, __DataTable and __DataSet functions do the provider work, and the instance
' wrappers add two things first: they replace {{...}} placeholders in the SQL, and they send reads
' through the open transaction connection when one is active. The import and export functions copy
' rows between two __DB instances: a SELECT on one side, then one INSERT per row on the other.
' Option Compare Text makes "=", "<>" and InStr on strings case-insensitive here, but
' String.Replace stays ordinal and case-sensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.OracleClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text
Imports TallaVik

Partial Public Class __DB

    ''' <summary>
    ''' Transaction that DataTable attaches to its SELECT command while _hayTransaccion is True, so
    ''' reads can see uncommitted writes made inside it.
    ''' </summary>
    Private _MyTrans As IDbTransaction
    ''' <summary>
    ''' Connection that owns _MyTrans; DataTable only routes through the transaction when this is
    ''' not Nothing.
    ''' </summary>
    Private _MyTransCnx As IDbConnection
    ''' <summary>
    ''' Read by DataTable, together with the two fields above, to choose between the transaction
    ''' connection and a fresh connection built from the connection string.
    ''' </summary>
    Private _hayTransaccion As Boolean

    ''' <summary>
    ''' Copies the rows that Condicion selects from dbOrigen.TablaOrigen into TablaDestino on this
    ''' instance, one INSERT per row, and returns True when there was nothing to copy or every
    ''' insert succeeded. A failed insert raises an exception rather than returning False.
    ''' </summary>
    Public Function ImportarRegistros(ByRef dbOrigen As __DB,
                                      TablaOrigen As String,
                                      Condicion As String,
                                      Optional TablaDestino As String = "",
                                      Optional BorrarOrigen As Boolean = False,
                                      Optional UsarTransaccion As Boolean = False,
                                      Optional ByRef RespNumeroRegistros As Integer = 0,
                                      Optional RecortarTexto As Boolean = True) As Boolean

        Try

            Dim c As Integer = 0
            Dim d As Integer

            ' The only input check is on the table name; Condicion is put into the WHERE clause
            ' exactly as given, and an empty Condicion copies the whole table.
            If TablaOrigen = "" Then Return False
            Dim consulta$ = "SELECT * FROM " & TablaOrigen
            If Condicion <> "" Then
                consulta &= " WHERE " & Condicion
            End If

            ' With no destination name, the rows go into a table with the same name as the source,
            ' on this connection.
            If TablaDestino = "" Then TablaDestino = TablaOrigen

            ' The source read goes through dbOrigen, so placeholder substitution and transaction
            ' routing follow the source instance's settings, not this one's.
            Dim DT As DataTable = dbOrigen.DataTable(consulta)
            If DT Is Nothing Then Return True

            ' Reads the destination's column layout once, before the loop, and passes it to
            ' FormateaValor for every value so it can format values to suit the destination
            ' columns.
            Dim SchemaTable As DataTable = DimeSchemaTable("SELECT * FROM " & TablaDestino)

            ' Called before the first insert. Every exit path below passes "R" or "C" to
            ' Transaccion while UsarTransaccion is still True.
            If UsarTransaccion Then Transaccion("B")

            For Each fila As DataRow In DT.Rows
                ' Each row starts from an empty column list and values list; ColocarCampoINSERT
                ' adds one column and its value to both per call.
                consulta = "INSERT INTO " & TablaDestino & " () VALUES ()"

                For i As Integer = 0 To DT.Columns.Count - 1
                    Dim CampoNombre$ = DT.Columns(i).ColumnName
                    ' A DBNull field turns into an empty string here, so nulls and empty strings
                    ' are treated the same way below.
                    Dim CampoVale$ = fila(i).ToString

                    ' Column names containing a hyphen are put in square brackets so the
                    ' destination does not read the hyphen as a minus sign.
                    If InStr(CampoNombre, "-") > 0 Then
                        CampoNombre = "[" & CampoNombre & "]"
                    End If

                    ' Empty values are left out of the INSERT entirely, so the destination column
                    ' gets its default or NULL instead of an empty value.
                    If CampoVale <> "" Then
                        CampoVale = Info.FormateaValor(TablaDestino, CampoNombre, CampoVale, RecortarTexto, True, SchemaTable)
                        consulta = SQL.ColocarCampoINSERT(consulta, CampoNombre, CampoVale)
                    End If
                Next

                ' EjecutarSql's result is treated as an affected-row count: any non-zero value
                ' counts as a success in c, and zero counts as a failure in d.
                If EjecutarSql(consulta) <> 0 Then
                    c += 1
                Else
                    d += 1
                End If
            Next

            ' Assigned before the failure check. With no transaction, 10 source rows of which 2
            ' fail leave 8 here, the 8 inserted rows stay in the destination, and the exception
            ' reports 2 failures.
            RespNumeroRegistros = c
            ' Any single failure aborts the copy. With a transaction, the count is reset to 0
            ' because none of the inserted rows are meant to stay.
            If d > 0 Then
                If UsarTransaccion Then
                    Transaccion("R")
                    ' Cleared so that the Finally block does not call Transaccion("R") a second
                    ' time after this explicit call.
                    UsarTransaccion = False
                    RespNumeroRegistros = 0
                    Throw New Exception("Cancelado. Falló la importación.")
                Else
                    Throw New Exception("Fallaron " & d & " registros. Tabla origen:" & TablaOrigen)
                End If
            End If


            ' The source rows are deleted only after every insert has succeeded. The DELETE runs
            ' on dbOrigen with the same Condicion, outside the transaction of this instance.
            If BorrarOrigen Then
                dbOrigen.EjecutarSql("DELETE FROM " & TablaOrigen & If(Condicion <> "", " WHERE " & Condicion, ""))
            End If

            If UsarTransaccion Then Transaccion("C")

            Return True

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on every exit, including exceptions from EjecutarSql or FormateaValor, as long
            ' as UsarTransaccion is still True.
            If UsarTransaccion Then
                Transaccion("R")
            End If
        End Try

    End Function

    ''' <summary>
    ''' Export is import with the roles swapped: dbDestino runs the inserts and owns any
    ''' transaction, while this instance provides the SELECT and the optional DELETE.
    ''' </summary>
    Public Function ExportarRegistros(ByRef dbDestino As __DB,
                                      TablaOrigen As String,
                                      Condicion As String,
                                      Optional TablaDestino As String = "",
                                      Optional BorrarOrigen As Boolean = False,
                                      Optional UsarTransaccion As Boolean = False,
                                      Optional ByRef RespNumeroRegistros As Integer = 0,
                                      Optional RecortarTextos As Boolean = True) As Boolean
        Return dbDestino.ImportarRegistros(Me, TablaOrigen, Condicion, TablaDestino, BorrarOrigen, UsarTransaccion, RespNumeroRegistros, RecortarTextos)
    End Function


    ''' <summary>
    ''' Copies only the first row that Condicion matches, but first overrides chosen columns with
    ''' new values. Returns False if the table name is empty, no row matches, or the INSERT reports
    ''' zero rows.
    ''' </summary>
    Public Function ImportarRegistro(ByRef dbOrigen As __DB,
                                     TablaOrigen As String,
                                     Condicion As String,
                                     CampoTabNuevoValorSinComillas As String,
                                     Optional TablaDestino As String = "",
                                     Optional RecortarTextos As Boolean = True) As Boolean

        Dim valor$ = "", consulta$ = ""
        Dim CampoTab$()
        Dim ValorTab() As String, i As Integer, j As Integer
        Dim estaEnTab As Boolean

        Dim i2 As Integer = 0

        ' Reads alternating field-name and value tokens separated by tabs; for example
        ' "Codigo<tab>7<tab>Nombre<tab>X" fills pair 1 with (Codigo, 7) and pair 2 with (Nombre,
        ' X). The loop stops only when the string is empty, so each Datos.VCad call has to consume
        ' the token it returns.
        While CampoTabNuevoValorSinComillas <> ""
            i2 += 1
            ' The arrays are used from index 1; slot 0 stays empty, and i2 ends up holding the
            ' number of pairs.
            ReDim Preserve CampoTab(i2), ValorTab(i2)
            CampoTab(i2) = Datos.VCad(CampoTabNuevoValorSinComillas, Chr(9))
            ValorTab(i2) = Datos.VCad(CampoTabNuevoValorSinComillas, Chr(9))
        End While


        If TablaOrigen = "" Then Return False
        consulta = "SELECT * FROM " & TablaOrigen
        If Condicion <> "" Then
            consulta &= " WHERE " & Condicion
        End If

        If TablaDestino = "" Then TablaDestino = TablaOrigen

        Dim dt = dbOrigen.DataTable(consulta)
        ' Unlike ImportarRegistros, an empty or missing result counts as failure here, because
        ' there is no row to copy.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Return False
        End If

        Dim fila = dt.Rows(0)

        consulta = "INSERT INTO " & TablaDestino & " () VALUES ()"
        For i = 0 To dt.Columns.Count - 1

            estaEnTab = False
            Dim CampoNombre$ = dt.Columns(i).ColumnName

            ' The override match is case-insensitive, so "codigo" in the list replaces the column
            ' Codigo.
            For j = 1 To i2
                If CampoTab(j).ToUpper() = CampoNombre.ToUpper() Then
                    estaEnTab = True
                    valor = ValorTab(j)
                    Exit For
                End If
            Next

            ' Columns not in the override list keep the value from the source row.
            If estaEnTab = False Then
                valor = fila(i).ToString
            End If

            ' Every column goes into the INSERT, empty ones included, and FormateaValor is called
            ' here without a schema table.
            valor = Info.FormateaValor(TablaDestino, CampoNombre, valor, RecortarTextos, True)
            consulta = SQL.ColocarCampoINSERT(consulta, CampoNombre, valor)
        Next


        ' A non-zero count converts to True. For zero, the function ends without an explicit
        ' return and so returns False.
        If EjecutarSql(consulta) Then
            Return True
        End If

    End Function


    ''' <summary>
    ''' Runs the query and joins every field of every row into one string. Separators go only
    ''' between items, so two rows a,b and c,d give "a&lt;tab&gt;b&lt;crlf&gt;c&lt;tab&gt;d". An
    ''' empty result, a result with no columns, or an unlisted connection type gives "".
    ''' </summary>
    Public Function CopiarACadenaTexto(InstruccionSQL As String, Optional SeparadorCampos As String = vbTab, Optional SeparadorLinea As String = vbCrLf) As String

        CopiarACadenaTexto = ""

        ' Each provider branch uses the query text exactly as given, with no placeholder
        ' substitution; only the StrWS branch goes through DataTable, which does substitute.
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using cnx As OleDbConnection = ConectarOleDb()
                    Dim cmd As New OleDb.OleDbCommand(InstruccionSQL, cnx)
                    Dim dr As OleDb.OleDbDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean
                    Dim r2 As Integer

                    ' r marks that a row has already been written and c that a field has already
                    ' been written in the current row; together they keep separators from
                    ' appearing at the start of the text or of a row.
                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            ' Appending a DBNull adds nothing, so null fields appear as empty text
                            ' between separators.
                            salida.Append(dr(i))
                            c = True
                        Next
                        r2 += 1
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using


            Case TiposConexion.SQL
                Using cnx As SqlConnection = ConectarSql()
                    Dim cmd As New SqlCommand(InstruccionSQL, cnx)
                    Dim dr As SqlClient.SqlDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean

                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            salida.Append(dr(i))
                            c = True
                        Next
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using

            Case TiposConexion.ODBC
                Using cnx As OdbcConnection = ConectarOdbc()
                    Dim cmd As New OdbcCommand(InstruccionSQL, cnx)
                    Dim dr As OdbcDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean

                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            salida.Append(dr(i))
                            c = True
                        Next
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using

            Case TiposConexion.Oracle
                Using cnx As OracleConnection = ConectarOracle()
                    Dim cmd As New OracleCommand(InstruccionSQL, cnx)
                    Dim dr As OracleDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean

                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            salida.Append(dr(i))
                            c = True
                        Next
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using

            Case TiposConexion.MySql
                Using cnx As MySqlConnection = ConectarMysql()
                    Dim cmd As New MySqlCommand(InstruccionSQL, cnx)
                    Dim dr As MySqlDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean

                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            salida.Append(dr(i))
                            c = True
                        Next
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using

            ' The web-service mode has no data reader here, so it fetches a DataTable and lets
            ' Datos.A_Texto produce the text, with its own extra formatting arguments.
            Case TiposConexion.StrWS
                Dim respuesta As DataTable = DataTable(InstruccionSQL)
                CopiarACadenaTexto = Datos.A_Texto(respuesta, False, SeparadorCampos, SeparadorLinea, False, "__", "<CrLf>")

            Case TiposConexion.SQLite
                Using cnx As SQLite.SQLiteConnection = ConectarSQLite()
                    Dim cmd As New SQLite.SQLiteCommand(InstruccionSQL, cnx)
                    Dim dr As SQLite.SQLiteDataReader
                    Dim salida As New StringBuilder

                    dr = cmd.ExecuteReader()
                    If dr Is Nothing Then Return ""
                    Dim ci As Integer = dr.FieldCount
                    If ci = 0 Then Return ""
                    Dim i As Integer
                    Dim r As Boolean, c As Boolean

                    While dr.Read
                        If r Then salida.Append(SeparadorLinea)
                        For i = 0 To ci - 1
                            If c Then salida.Append(SeparadorCampos)
                            salida.Append(dr(i))
                            c = True
                        Next
                        r = True
                        c = False
                    End While
                    CopiarACadenaTexto = salida.ToString
                    dr.Close() : cnx.Close()
                End Using
        End Select
    End Function

    ''' <summary>
    ''' Instance hook for placeholder substitution. DataAdapter, DataTable and DataSet call it
    ''' unless NoPreguntarVariables is True, and a subclass can override it to handle more
    ''' placeholders.
    ''' </summary>
    Public Overridable Function PreguntarVariablesInstruccionSql(instruccionSql$) As String
        Return __PreguntarVariablesInstruccionSql(instruccionSql, Me.TipoConexion)
    End Function

    ''' <summary>
    ''' Builds help text listing each supported placeholder and its aliases with the value it would
    ''' get on this machine right now, followed by the {{VAR:...}} syntax and its type letters.
    ''' </summary>
    Public Shared Function __ListaVariablesEntorno() As String
        Dim s As String = "{{WindowsUser}}  {{UsuarioWindows}}  " & Environment.UserName.SQL_EntreComillas & vbCrLf &
                          "{{DomainName}}  {{Dominio}} " & Environment.UserDomainName.SQL_EntreComillas & vbCrLf &
                          "{{MachineName}}  {{Equipo}}  {{Maquina}}  " & My.Computer.Name.SQL_EntreComillas & vbCrLf &
                          "{{RutaApp}}:  " & My.Application.Info.DirectoryPath.SQL_EntreComillas & vbCrLf &
                          "{{ProductName}}:  " & My.Application.Info.ProductName.SQL_EntreComillas & vbCrLf &
                          "{{AssemblyName}}:  " & My.Application.Info.AssemblyName.SQL_EntreComillas & vbCrLf &
                          "{{Version}}:  " & My.Application.Info.Version.ToString().SQL_EntreComillas & vbCrLf &
                          "{{CarpetaDatosPrograma}}:  " & Sistema.Carpeta.datosPrograma().SQL_EntreComillas & vbCrLf & vbCrLf &
                          "{{VAR:Tipo:Nombre de la variables}}" & vbCrLf & vbCrLf &
                          "Tipos: F" & " DATE,  DATETIME, INT, DECIMAL, T TEXT"
        Return s
    End Function

    ''' <summary>
    ''' Replaces the fixed environment placeholders with values quoted for the given connection
    ''' type. Matching is case-sensitive, so "{{windowsuser}}" is left as it is, and any other
    ''' {{...}} text, including {{VAR:...}}, passes through unchanged.
    ''' </summary>
    Public Shared Function __PreguntarVariablesInstruccionSql(instruccionSql$, tipoCnx As TiposConexion) As String

        ' The quote character depends on the provider, so the same placeholder can give different
        ' quoting on different connections.
        Dim cmd As String = __SQL.__ComillaDefecto(tipoCnx)

        ' Aliases are first turned into one canonical name each, so the replacements below need
        ' only one pattern per value; for example {{MachineName}} and {{Equipo}} both become
        ' {{Maquina}}.
        instruccionSql = instruccionSql.Replace("{{WindowsUser}}", "{{UsuarioWindows}}").
                            Replace("{{Equipo}}", "{{Maquina}}").Replace("{{MachineName}}", "{{Maquina}}").
                            Replace("{{DomainName}}", "{{Dominio}}")

        ' For example, "WHERE u={{WindowsUser}}" becomes "WHERE u={{UsuarioWindows}}" above and
        ' then the quoted Windows user name here.
        instruccionSql = instruccionSql.Replace("{{UsuarioWindows}}", Environment.UserName.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{Dominio}}", Environment.UserDomainName.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{Maquina}}", My.Computer.Name.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{RutaApp}}", My.Application.Info.DirectoryPath.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{ProductName}}", My.Application.Info.ProductName.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{AssemblyName}}", My.Application.Info.AssemblyName.SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{Version}}", My.Application.Info.Version.ToString().SQL_EntreComillas(cmd))
        instruccionSql = instruccionSql.Replace("{{CarpetaDatosPrograma}}", Sistema.Carpeta.datosPrograma().SQL_EntreComillas(cmd))

        Return instruccionSql
    End Function


    ''' <summary>
    ''' When True, the instance wrappers skip the overridable PreguntarVariablesInstruccionSql. The
    ''' shared adapter builders still replace the fixed placeholders.
    ''' </summary>
    Public Property NoPreguntarVariables As Boolean


    ''' <summary>
    ''' Creates the adapter that matches the connection type, and the adapter opens its own
    ''' connection from the string when filled. It always runs the shared placeholder substitution
    ''' first, so SQL coming from the instance wrappers goes through substitution twice.
    ''' </summary>
    Public Shared Function __DataAdapter(instruccionSql$, tipoDeConexion As __DB.TiposConexion, cadenaDeConexion$) As IDbDataAdapter

        instruccionSql = __DB.__PreguntarVariablesInstruccionSql(instruccionSql, tipoDeConexion)

        Select Case tipoDeConexion
            Case __DB.TiposConexion.OleDB : Return New OleDb.OleDbDataAdapter(instruccionSql, cadenaDeConexion)
            Case __DB.TiposConexion.SQL : Return New SqlClient.SqlDataAdapter(instruccionSql, cadenaDeConexion)
            Case __DB.TiposConexion.ODBC : Return New Odbc.OdbcDataAdapter(instruccionSql, cadenaDeConexion)
            Case __DB.TiposConexion.Oracle : Return New OracleClient.OracleDataAdapter(instruccionSql, cadenaDeConexion)
            Case __DB.TiposConexion.MySql : Return New MySql.Data.MySqlClient.MySqlDataAdapter(instruccionSql, cadenaDeConexion)
            Case __DB.TiposConexion.StrWS : Throw New Exception("Adaptador no disponible en WebService")
            Case __DB.TiposConexion.SQLite : Return New SQLite.SQLiteDataAdapter(instruccionSql, cadenaDeConexion)
        End Select

        ' Reached only for a connection type not listed above; callers that use the result without
        ' checking it will fail.
        Return Nothing
    End Function

    ''' <summary>
    ''' Same as the overload above, but bound to a connection the caller already has, which is
    ''' needed to take part in an existing transaction.
    ''' </summary>
    Public Shared Function __DataAdapter(instruccionSql$, tipoDeConexion As __DB.TiposConexion, cnn As IDbConnection) As IDbDataAdapter

        instruccionSql = __DB.__PreguntarVariablesInstruccionSql(instruccionSql, tipoDeConexion)

        Select Case tipoDeConexion
            ' DirectCast requires cnn to be the connection class of the chosen provider; a
            ' mismatch throws InvalidCastException.
            Case __DB.TiposConexion.OleDB : Return New OleDb.OleDbDataAdapter(instruccionSql, DirectCast(cnn, OleDb.OleDbConnection))
            Case __DB.TiposConexion.SQL : Return New SqlClient.SqlDataAdapter(instruccionSql, DirectCast(cnn, SqlClient.SqlConnection))
            Case __DB.TiposConexion.ODBC : Return New Odbc.OdbcDataAdapter(instruccionSql, DirectCast(cnn, Odbc.OdbcConnection))
            Case __DB.TiposConexion.Oracle : Return New OracleClient.OracleDataAdapter(instruccionSql, DirectCast(cnn, OracleClient.OracleConnection))
            Case __DB.TiposConexion.MySql : Return New MySql.Data.MySqlClient.MySqlDataAdapter(instruccionSql, DirectCast(cnn, MySql.Data.MySqlClient.MySqlConnection))
            Case __DB.TiposConexion.StrWS : Throw New Exception("Adaptador no disponible en WebService")
            Case __DB.TiposConexion.SQLite : Return New SQLite.SQLiteDataAdapter(instruccionSql, DirectCast(cnn, SQLite.SQLiteConnection))
        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Substitutes placeholders unless disabled, then builds an adapter from the full connection
    ''' string, so the adapter does not use any open transaction.
    ''' </summary>
    Public Overridable Function DataAdapter(instruccionSql As String) As IDbDataAdapter
        If Not Me.NoPreguntarVariables Then instruccionSql = Me.PreguntarVariablesInstruccionSql(instruccionSql)
        Return __DataAdapter(instruccionSql, Me.TipoConexion, Me.CnxCadenaCompleta)
    End Function

    ''' <summary>
    ''' Fills a DataSet and returns its newest table, renamed to Nombre. A caller can pass its own
    ''' DataSet to collect several results in it.
    ''' </summary>
    Public Shared Function __DataTable(InstruccionSql$, tipoDeConexion As __DB.TiposConexion, cadenaDeConexion$, Optional ByRef DS As DataSet = Nothing, Optional Nombre$ = "Table", Optional TimeOut As Integer = 0) As DataTable
        Try
            ' A caller-supplied DataSet is kept, and because the parameter is ByRef a newly
            ' created one is handed back to the caller.
            If DS Is Nothing Then DS = New DataSet

            Select Case tipoDeConexion

                Case __DB.TiposConexion.OleDB,
                     __DB.TiposConexion.SQL,
                     __DB.TiposConexion.ODBC,
                     __DB.TiposConexion.Oracle,
                     __DB.TiposConexion.MySql,
                     __DB.TiposConexion.SQLite

                    Dim DA As IDbDataAdapter = __DataAdapter(InstruccionSql, tipoDeConexion, cadenaDeConexion)
                    ' A TimeOut of 0 leaves the provider's default command timeout in place.
                    If TimeOut <> 0 Then DA.SelectCommand.CommandTimeout = TimeOut

                    DA.Fill(DS)
                    ' The last table is returned, so a batch with several result sets yields the
                    ' final one. Renaming it from "Table" lets a later Fill into the same DataSet
                    ' create a new table, whereas with the default Nombre a later Fill adds its
                    ' rows to this same table.
                    If DS.Tables.Count > 0 Then
                        Dim DT_Out = DS.Tables(DS.Tables.Count - 1) : DT_Out.TableName = Nombre
                        Return DT_Out
                    Else
                        Return Nothing
                    End If

                ' The web-service path connects with the connection string and receives a finished
                ' DataTable; it has no adapter and applies no timeout.
                Case __DB.TiposConexion.StrWS
                    Dim SV As New WS_STR.WS_StrDatos()

                    If SV.STRDB_Conectar(TiposConexion.StrWS, cadenaDeConexion) Then
                        Dim dt As DataTable = SV.STRDB_DimeDT(InstruccionSql, TiposConexion.StrWS, cadenaDeConexion)
                        DS.Tables.Add(dt) : dt.TableName = Nombre
                        Return dt
                    Else
                        Throw New Exception("Error conectando")
                    End If

            End Select
        Catch ex As Exception
            ' Every failure is rethrown with the SQL text in the message and the original error as
            ' InnerException.
            Throw New Exception("DATATABLE:" & InstruccionSql, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same as the string overload but on a connection the caller supplies. When a transaction is
    ''' given, it is attached to the SELECT command so the read takes part in it.
    ''' </summary>
    Public Shared Function __DataTable(InstruccionSql$, tipoCnx As __DB.TiposConexion, cnx As IDbConnection, Optional ByRef DS As DataSet = Nothing, Optional Nombre$ = "Table", Optional TimeOut As Integer = 0, Optional transaccion As IDbTransaction = Nothing) As DataTable
        Try
            If DS Is Nothing Then DS = New DataSet

            Select Case tipoCnx

                Case __DB.TiposConexion.OleDB,
                     __DB.TiposConexion.SQL,
                     __DB.TiposConexion.ODBC,
                     __DB.TiposConexion.Oracle,
                     __DB.TiposConexion.MySql,
                     __DB.TiposConexion.SQLite

                    Dim DA As IDbDataAdapter = __DataAdapter(InstruccionSql, tipoCnx, cnx)
                    If TimeOut <> 0 Then DA.SelectCommand.CommandTimeout = TimeOut
                    ' Providers such as SqlClient refuse to run a command on a connection with a
                    ' pending transaction unless the command carries that transaction.
                    If Not transaccion Is Nothing Then DA.SelectCommand.Transaction = transaccion

                    DA.Fill(DS)
                    If DS.Tables.Count > 0 Then
                        Dim DT_Out = DS.Tables(DS.Tables.Count - 1) : DT_Out.TableName = Nombre
                        Return DT_Out
                    Else
                        Return Nothing
                    End If

                Case __DB.TiposConexion.StrWS
                    Throw New Exception("Error conectando")

            End Select
        Catch ex As Exception
            Throw New Exception("DATATABLE:" & InstruccionSql, ex)
        End Try
    End Function

    ''' <summary>
    ''' Main read entry point. It substitutes placeholders, then reads through the open transaction
    ''' if there is one, otherwise through a new connection; excluirDeLaTransaccion forces the
    ''' new-connection path.
    ''' </summary>
    Public Overridable Function DataTable(InstruccionSql As String, Optional ByRef ds As DataSet = Nothing, Optional nombre As String = "Table", Optional excluirDeLaTransaccion As Boolean = False) As DataTable
        If Not Me.NoPreguntarVariables Then InstruccionSql = Me.PreguntarVariablesInstruccionSql(InstruccionSql)

        ' All four conditions must hold. The web-service mode always uses the connection-string
        ' path, since its shared overload has no transaction support.
        If Me._hayTransaccion AndAlso Not excluirDeLaTransaccion AndAlso Not Me.TipoConexion = TiposConexion.StrWS AndAlso Not Me._MyTransCnx Is Nothing Then
            Return __DataTable(InstruccionSql, Me.TipoConexion, Me._MyTransCnx, ds, nombre, Me.CnxTimeOut_s, Me._MyTrans)
        Else
            Return __DataTable(InstruccionSql, Me.TipoConexion, Me.CnxCadenaCompleta, ds, nombre, Me.CnxTimeOut_s)
        End If

    End Function

    ''' <summary>
    ''' Returns the first row of the result, or Nothing when the query returns no table or no rows;
    ''' any further rows are ignored.
    ''' </summary>
    Public Overridable Function DimeDataRow(instruccionSql As String) As DataRow
        Dim dt As DataTable = Me.DataTable(instruccionSql)
        If dt Is Nothing Then Return Nothing
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function


    ''' <summary>
    ''' Returns the whole filled DataSet, all result sets included, and hands back through
    ''' AdaptadorDatos the adapter that filled it, for the caller to reuse. Unlike __DataTable,
    ''' errors come through unwrapped.
    ''' </summary>
    Public Shared Function __DataSet(InstruccionSql$, TipoDeConexion As __DB.TiposConexion, CadenaDeConexion$, Optional TimeOut As Integer = 0, Optional ByRef AdaptadorDatos As IDbDataAdapter = Nothing) As DataSet
        Select Case TipoDeConexion
            Case __DB.TiposConexion.OleDB,
                 __DB.TiposConexion.SQL,
                 __DB.TiposConexion.ODBC,
                 __DB.TiposConexion.Oracle,
                 __DB.TiposConexion.MySql,
                 __DB.TiposConexion.SQLite

                AdaptadorDatos = __DataAdapter(InstruccionSql, TipoDeConexion, CadenaDeConexion)
                If TimeOut <> 0 Then AdaptadorDatos.SelectCommand.CommandTimeout = TimeOut
                Dim DS As New DataSet
                AdaptadorDatos.Fill(DS)
                Return DS

            Case __DB.TiposConexion.StrWS
                ' No adapter exists in web-service mode, so the caller receives Nothing in
                ' AdaptadorDatos.
                AdaptadorDatos = Nothing
                Dim SV As New WS_STR.WS_StrDatos()
                If SV.STRDB_Conectar(TiposConexion.StrWS, CadenaDeConexion) Then
                    Dim dt As DataTable = SV.STRDB_DimeDT(InstruccionSql, TiposConexion.StrWS, CadenaDeConexion)
                    dt.TableName = "Table"
                    ' A DataTable that belongs to no DataSet is put into a new one so that
                    ' dt.DataSet is never Nothing when it is returned.
                    If dt.DataSet Is Nothing Then
                        Dim DS1 As New DataSet
                        DS1.Tables.Add(dt)
                    End If
                    Return dt.DataSet
                Else
                    Throw New Exception("Error conectando")
                End If

        End Select
        ' Reached only for a connection type not listed above.
        Return Nothing
    End Function

    ''' <summary>
    ''' Always reads through the connection string and does not check for an open transaction, so it
    ''' cannot see uncommitted changes made through _MyTrans.
    ''' </summary>
    Public Function DataSet(instruccionSql$, Optional ByRef adaptadorDatos As IDbDataAdapter = Nothing) As DataSet
        If Not Me.NoPreguntarVariables Then instruccionSql = Me.PreguntarVariablesInstruccionSql(instruccionSql)
        Return __DataSet(instruccionSql, Me.TipoConexion, Me.CnxCadenaCompleta, Me.CnxTimeOut_s, adaptadorDatos)
    End Function

End Class
