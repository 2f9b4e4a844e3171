' Option Compare Text makes every = and <> between strings in this file ignore case, and the
' keyword checks below depend on that. This part of __DB sends each database operation through a
' Select Case on TipoConexion, which picks the OleDb, SqlClient, Odbc, OracleClient, MySql or
' SQLite class, or the StrWS calls on WS. DataSetAgregarTabla loads query results into a DataSet,
' __DataSetAplicarCambios writes a DataSet's pending changes back through a caller's adapter, and
' DataSetImportarSchema runs CREATE TABLE through EjecutarSql for DataSet tables the database
' lacks. EjecutarSql runs a statement on the shared transaction (_MyTransCnx/_MyTrans while
' _hayTransaccion is set) or on its own connection. When it fails, it logs the statement, and for
' truncation errors it uses ComprobarCamposInsertOk or ComprobarCamposUpdateOk to list text values
' longer than their columns.
Option Compare Text


Imports TallaVik.Extensiones
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.Common

Partial Public Class __DB


    Private _WS As WS_STR.WS_StrDatos

    ''' <summary>
    ''' Fills or adds the table NombreTabla in DS from InstruccionSql, using the adapter class that
    ''' matches TipoConexion. Each adapter is built from CnxCadenaCompleta and opens and closes its
    ''' own connection during Fill, so this never joins an open transaction. Returns True whenever
    ''' no exception escapes, including when TipoConexion matches no case and nothing is loaded.
    ''' </summary>
    Public Function DataSetAgregarTabla(ByRef DS As DataSet,
                                        ByVal InstruccionSql As String,
                                        ByVal NombreTabla As String,
                                        Optional ByVal SoloEstructura As Boolean = False) As Boolean

        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using adap As New OleDbDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        adap.Fill(DS, 0, 0, NombreTabla)
                    Else
                        adap.Fill(DS, NombreTabla)
                    End If
                End Using
            Case TiposConexion.SQL
                Using adap As New SqlDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        adap.Fill(DS, 0, 0, NombreTabla)
                    Else
                        adap.Fill(DS, NombreTabla)
                    End If
                End Using
            Case TiposConexion.ODBC
                Using adap As New OdbcDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        adap.Fill(DS, 0, 0, NombreTabla)
                    Else
                        adap.Fill(DS, NombreTabla)
                    End If
                End Using
            Case TiposConexion.Oracle
                Using adap As New System.Data.OracleClient.OracleDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        adap.Fill(DS, 0, 0, NombreTabla)
                    Else
                        adap.Fill(DS, NombreTabla)
                    End If
                End Using
            Case TiposConexion.MySql
                Using adap As New MySql.Data.MySqlClient.MySqlDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        ' The cast makes the call bind to DbDataAdapter's Fill overloads; the
                        ' SQLite branch below does the same.
                        DirectCast(adap, DbDataAdapter).Fill(DS, 0, 0, NombreTabla)
                    Else
                        DirectCast(adap, DbDataAdapter).Fill(DS, NombreTabla)
                    End If
                End Using
            Case TiposConexion.StrWS
                ' The StrWS branch ignores SoloEstructura and never passes through a data adapter.
                Dim DT As DataTable = WS.STRDB_DimeDT(InstruccionSql, 2, CnxCadenaCompleta)
                ' The returned table is renamed only when NombreTabla is not empty; Tables.Add
                ' throws if DS already holds a table with the same name.
                If NombreTabla <> "" Then DT.TableName = NombreTabla
                DS.Tables.Add(DT)
            Case TiposConexion.SQLite
                Using adap As New SQLite.SQLiteDataAdapter(InstruccionSql, CnxCadenaCompleta)
                    If SoloEstructura Then
                        DirectCast(adap, DbDataAdapter).Fill(DS, 0, 0, NombreTabla)
                    Else
                        DirectCast(adap, DbDataAdapter).Fill(DS, NombreTabla)
                    End If
                End Using
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Takes the adapter typed as Object and converts it with CType, so an argument that is not an
    ''' IDbDataAdapter throws InvalidCastException before any database work.
    ''' </summary>
    Public Function DataSetAplicarCambios(ByRef DS As DataSet, ByRef AdaptadorDatos As Object, Optional PedirConfirmacion As Boolean = False, Optional ByRef N As Integer = 0) As Boolean
        Return DataSetAplicarCambios(DS, CType(AdaptadorDatos, IDbDataAdapter), PedirConfirmacion, N)
    End Function
    ''' <summary>
    ''' Passes this instance's TipoConexion to the shared worker, which uses it to cast the adapter
    ''' to the matching provider class; N receives the row count.
    ''' </summary>
    Public Function DataSetAplicarCambios(ByRef DS As DataSet, ByRef AdaptadorDatos As IDbDataAdapter, Optional PedirConfirmacion As Boolean = False, Optional ByRef N As Integer = 0) As Boolean
        Return __DataSetAplicarCambios(DS, TipoConexion, AdaptadorDatos, PedirConfirmacion, N)
    End Function
    ''' <summary>
    ''' Sends only DS.GetChanges() through the adapter, attaches a provider command builder so
    ''' Update can derive the INSERT, UPDATE and DELETE commands, then accepts all changes on DS.
    ''' False means nothing was written (DS or adapter is Nothing, or the user answered No). True
    ''' covers both "no changes" and a successful update, with N holding the count returned by
    ''' Update.
    ''' </summary>
    Public Shared Function __DataSetAplicarCambios(DS As DataSet,
                                                   tipoDeConexion As TiposConexion,
                                                   adaptador As IDbDataAdapter,
                                                   Optional pedirConfirmacion As Boolean = False,
                                                   Optional ByRef N As Integer = 0) As Boolean

        ' N is reset first, so every early return reports zero rows.
        N = 0
        If DS Is Nothing Then Return False
        If DS.HasChanges = False Then Return True
        Dim Cambios As DataSet = DS.GetChanges
        If Cambios Is Nothing Then Return True
        ' Rows that carry a RowError stop the call before any database work.
        If Cambios.HasErrors Then Throw New Exception("Hay errores en los cambios realizados")
        ' The adapter is checked only after change detection, so a DataSet with no pending changes
        ' returns True even when no adapter is given.
        If adaptador Is Nothing Then Return False

        If pedirConfirmacion Then
            ' Answering No leaves DS with all its pending changes.
            If MsgBox("¿Actualizo los cambios?", MsgBoxStyle.YesNo) = vbNo Then Return False
        End If

        Select Case tipoDeConexion
            Case TiposConexion.OleDB
                ' Assigning the interface to the provider class is a narrowing conversion that
                ' compiles only with Option Strict Off; it throws InvalidCastException when the
                ' adapter belongs to a different provider than tipoDeConexion.
                Dim DAQ As OleDbDataAdapter = adaptador
                ' The builder is never read, but constructing it registers it on DAQ, and Update
                ' then builds its missing commands from the adapter's SelectCommand. That select
                ' must return a primary key or unique column for the generated commands to work.
                Dim Cmd As New OleDbCommandBuilder(DAQ)
                ' Update works on the copy Cambios, so any values written back to rows during the
                ' update, such as generated keys, stay in Cambios and are not merged into DS.
                N = DAQ.Update(Cambios)
            Case TiposConexion.SQL
                Dim DAQ As SqlDataAdapter = adaptador
                Dim Cmd As New SqlCommandBuilder(DAQ)
                N = DAQ.Update(Cambios)
            Case TiposConexion.ODBC
                Dim DAQ As OdbcDataAdapter = adaptador
                Dim Cmd As New OdbcCommandBuilder(DAQ)
                N = DAQ.Update(Cambios)
            Case TiposConexion.Oracle
                Dim DAQ As System.Data.OracleClient.OracleDataAdapter = adaptador
                Dim Cmd As New System.Data.OracleClient.OracleCommandBuilder(DAQ)
                N = DAQ.Update(Cambios)
            Case TiposConexion.MySql
                Dim DAQ As MySql.Data.MySqlClient.MySqlDataAdapter = adaptador
                Dim Cmd As New MySql.Data.MySqlClient.MySqlCommandBuilder(DAQ)
                N = DAQ.Update(Cambios)
            Case TiposConexion.StrWS
                ' This connection type has no adapter, so saving a DataSet always throws here once
                ' the checks above have passed.
                Throw New Exception("Actualiza adaptador no disponible en WebService")
            Case TiposConexion.SQLite
                Dim DAQ As SQLite.SQLiteDataAdapter = adaptador
                Dim Cmd As New SQLite.SQLiteCommandBuilder(DAQ)
                ' SQLite gives back a DATE written as text ('2026-01-02') as a date that no longer
                ' equals the stored text, so the rows are found by their key alone.
                Cmd.ConflictOption = ConflictOption.OverwriteChanges
                N = DAQ.Update(Cambios)
            Case Else
                ' A TiposConexion value without a branch throws here, while DataSetAgregarTabla
                ' and EjecutarSql do nothing for it.
                Throw New Exception("Tipo de conexión no definida")
        End Select
        ' Reached only if Update did not throw; afterwards every row in DS is Unchanged and
        ' deleted rows are gone. If Update throws, DS keeps its changes.
        DS.AcceptChanges()
        Return True

    End Function

    ''' <summary>
    ''' For each table in DS whose name is not in the database's table list, builds a CREATE TABLE
    ''' statement column by column and runs it. Tables that already exist are skipped without
    ''' comparing their columns.
    ''' </summary>
    Public Function DataSetImportarSchema(ByVal DS As DataSet) As Boolean
        ' The table name is read from column index 2 of each row that Info.Tablas(False) returns.
        Dim Tablas As DataTable = Info.Tablas(False)
        For Each t As DataTable In DS.Tables
            Dim TN As String = t.TableName.ToUpper
            Dim Existe As Boolean = False
            For Each r As DataRow In Tablas.Rows
                ' Both names are upper-cased, so "Clientes" in DS matches "CLIENTES" in the
                ' database.
                If r(2).ToString.ToUpper = TN Then
                    Existe = True
                    Exit For
                End If
            Next
            If Not Existe Then
                ' Starts with an empty column list under the upper-cased name.
                ' __SQL.__CreateTable_NuevoCampo takes the statement so far and returns it with
                ' one more column, built from the DataColumn's name, nullability, .NET type name,
                ' MaxLength and this provider.
                Dim instruccion As String = "CREATE TABLE " & TN & "()"
                For Each C As DataColumn In t.Columns
                    instruccion = __SQL.__CreateTable_NuevoCampo(instruccion,
                                            C.ColumnName, C.AllowDBNull,
                                            C.DataType.ToString, C.MaxLength,
                                            TipoConexion)
                Next
                ' Runs with excluirDeLaTransaccion False, so inside an open transaction the table
                ' is created on the transaction's connection.
                Me.EjecutarSql(instruccion, False)
            Else
            End If
        Next
        ' A failing CREATE TABLE throws out of EjecutarSql, which stops the loop and leaves the
        ' tables created before it in place.
        Return True
    End Function


    ''' <summary>
    ''' Builds one text line per row of DT: column Camp is passed through STR_PonEspacios with
    ''' length LongCampos(Camp), and columns are joined by a single space. A negative length writes
    ''' the value as it is, columns beyond the end of LongCampos are not written, and entries beyond
    ''' DT's column count are skipped.
    ''' </summary>
    Public Overridable Function Array_Rellenar(ByVal DT As DataTable, ByVal LongCampos() As Integer) As String()
        If DT Is Nothing Then Return Nothing
        ' The array is sized to the row count, so an empty table gives a zero-length array rather
        ' than Nothing.
        Dim Resp(DT.Rows.Count - 1) As String
        Dim N As Integer = 0
        For Each R As DataRow In DT.Rows
            Dim LineaStr As String = ""
            For Camp As Integer = 0 To LongCampos.GetUpperBound(0)
                Dim LC As Integer = LongCampos(Camp)
                ' Once Camp is past the last column, every later entry is skipped as well.
                If Camp > DT.Columns.Count - 1 Then Continue For
                ' The separator goes before every column except the first. With lengths {5,-1} and
                ' the row ("AB","xyz"), the line is "AB" passed through STR_PonEspacios with
                ' length 5, then a space, then "xyz" unchanged.
                If Camp > 0 Then LineaStr &= " "
                If LC < 0 Then
                    LineaStr &= R(Camp).ToString
                Else
                    LineaStr &= R(Camp).ToString.STR_PonEspacios(LC, False, False)
                End If
            Next
            Resp(N) = LineaStr
            N += 1
        Next

        Return Resp
    End Function
    Public Overridable Function Array_Rellenar(ByVal InstruccionSql As String, ByVal LongCampos() As Integer) As String()
        ' Loads the query through Me.DataTable under the table name "Table"; a Nothing result
        ' makes the overload above return Nothing.
        Dim DT As DataTable = Me.DataTable(InstruccionSql, Nothing, "Table", False)
        Return Array_Rellenar(DT, LongCampos)
    End Function


    Public Overridable Function Array_Rellenar(ByVal InstruccionSql As String, Optional LongCampo_0 As Integer = 15) As String()
        ' Default layout: the first column uses length LongCampo_0 (15 unless given), the second
        ' is written unchanged, and any further columns are dropped. For example, the row (7,
        ' "North") becomes "7" sized to 15, a space, then "North".
        Return Array_Rellenar(InstruccionSql, {LongCampo_0, -1})
    End Function

    ''' <summary>
    ''' Has the database evaluate Expresion as a condition by wrapping it in SELECT CASE WHEN (…)
    ''' THEN 1 ELSE 0 END with no FROM clause; for example, "2 &gt; 1" returns 1, which A_Boolean
    ''' then converts. No row returns False. A database error is rethrown with the expression in the
    ''' message and the original exception as InnerException.
    ''' </summary>
    Public Function ValidarCondicionExpresionSql(Expresion As String) As Boolean
        Try
            Dim Sql As String = "select case when (" & Expresion & ") then 1 else 0 end"
            Dim DR As DataRow = Me.DimeDataRow(Sql)
            If DR Is Nothing Then Return False
            Return A_Boolean(DR(0))
        Catch ex As Exception
            Throw New Exception("Error validando expresión SQL: " & Expresion, ex)
        End Try
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows and gives back the provider's affected-row count.
    ''' While _hayTransaccion is set and excluirDeLaTransaccion is False, the command runs on the
    ''' shared _MyTransCnx and _MyTrans. Otherwise it opens its own connection from
    ''' CnxCadenaCompleta, and that work completes on its own, apart from any open transaction.
    ''' </summary>
    Public Overridable Function EjecutarSql(ByVal InstruccionSql As String, Optional ByVal excluirDeLaTransaccion As Boolean = False) As Integer
        Try
            ' Unless NoPreguntarVariables is set, PreguntarVariablesInstruccionSql may rewrite the
            ' statement first; the rewritten text is what runs, what is logged and what goes into
            ' HelpLink.
            If NoPreguntarVariables = False Then InstruccionSql = PreguntarVariablesInstruccionSql(InstruccionSql)
            Dim N As Integer
            Select Case TipoConexion
                Case TiposConexion.OleDB
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        ' DirectCast needs the shared connection and transaction to be this
                        ' provider's classes; a mismatch throws InvalidCastException, which the
                        ' Catch below logs.
                        Dim Cmd As New OleDbCommand(InstruccionSql, DirectCast(_MyTransCnx, OleDbConnection))
                        ' The timeout is set only when CnxTimeOut_s is positive; zero or a
                        ' negative value keeps the provider's default.
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, OleDbTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else
                        Using MyCon As New System.Data.OleDb.OleDbConnection(CnxCadenaCompleta)
                        MyCon.Open()
                        Using cmd As New OleDbCommand(InstruccionSql, MyCon)
                        If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                        N = cmd.ExecuteNonQuery()
                        MyCon.Close()
                        cmd.Dispose()
                        MyCon.Dispose()
                        End Using
                        End Using
                    End If
                Case TiposConexion.SQL
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim Cmd As New SqlCommand(InstruccionSql, DirectCast(_MyTransCnx, SqlConnection))
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, SqlTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else
                        Using MyCon As New System.Data.SqlClient.SqlConnection(CnxCadenaCompleta)
                        MyCon.Open()
                        Using cmd As New SqlCommand(InstruccionSql, MyCon)
                        If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                        N = cmd.ExecuteNonQuery()
                        MyCon.Close()
                        cmd.Dispose()
                        MyCon.Dispose()
                        End Using
                        End Using
                    End If
                Case TiposConexion.ODBC
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim Cmd As New OdbcCommand(InstruccionSql, DirectCast(_MyTransCnx, OdbcConnection))
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, OdbcTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else

                        Using MyCon As New System.Data.Odbc.OdbcConnection(CnxCadenaCompleta)
                        MyCon.Open()
                        Using cmd As New OdbcCommand(InstruccionSql, MyCon)
                        If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                        N = cmd.ExecuteNonQuery()
                        MyCon.Close()
                        cmd.Dispose()
                        MyCon.Dispose()
                        End Using
                        End Using

                    End If
                Case TiposConexion.Oracle
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim Cmd As New System.Data.OracleClient.OracleCommand(InstruccionSql, DirectCast(_MyTransCnx, System.Data.OracleClient.OracleConnection))
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, System.Data.OracleClient.OracleTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else
                        Using MyCon As New System.Data.OracleClient.OracleConnection(CnxCadenaCompleta)
                        MyCon.Open()
                        Using cmd As New System.Data.OracleClient.OracleCommand(InstruccionSql, MyCon)
                        If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                        N = cmd.ExecuteNonQuery()
                        MyCon.Close()
                        cmd.Dispose()
                        MyCon.Dispose()
                        End Using
                        End Using
                    End If
                Case TiposConexion.MySql
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand(InstruccionSql, DirectCast(_MyTransCnx, MySql.Data.MySqlClient.MySqlConnection))
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, MySql.Data.MySqlClient.MySqlTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else
                        Using cn As New MySql.Data.MySqlClient.MySqlConnection(CnxCadenaCompleta)
                            cn.Open()
                            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(InstruccionSql, cn)
                                If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                                N = cmd.ExecuteNonQuery()
                                cn.Close()
                            End Using
                        End Using
                    End If

                Case TiposConexion.StrWS
                    ' The reply is a string: a number is taken as the row count, non-numeric text
                    ' is raised as an error, and an empty reply counts as success with N = 0.
                    ' Transactions and CnxTimeOut_s play no part in this branch.
                    Dim resp As String = WS.STRDB_EjecutarSql(InstruccionSql, 2, CnxCadenaCompleta, "", "", "", "")
                    If IsNumeric(resp) Then
                        N = CInt(resp)
                    Else
                        If resp <> "" Then Throw New Exception("Error ejecutando " & InstruccionSql & vbNewLine & resp)
                    End If

                Case TiposConexion.SQLite
                    If _hayTransaccion And excluirDeLaTransaccion = False Then
                        Dim Cmd As New SQLite.SQLiteCommand(InstruccionSql, DirectCast(_MyTransCnx, SQLite.SQLiteConnection))
                        If CnxTimeOut_s > 0 Then Cmd.CommandTimeout = CnxTimeOut_s
                        Cmd.Transaction = DirectCast(_MyTrans, SQLite.SQLiteTransaction)
                        N = Cmd.ExecuteNonQuery()
                    Else
                        Using MyCon As New SQLite.SQLiteConnection(CnxCadenaCompleta)
                        MyCon.Open()
                        Using cmd As New SQLite.SQLiteCommand(InstruccionSql, MyCon)
                        If CnxTimeOut_s > 0 Then cmd.CommandTimeout = CnxTimeOut_s
                        N = cmd.ExecuteNonQuery()
                        MyCon.Close()
                        cmd.Dispose()
                        MyCon.Dispose()
                        End Using
                        End Using
                    End If

            End Select
            ' A TipoConexion with no branch runs nothing and returns 0.
            Return N
        Catch ex As Exception
            Dim sInfo As String = ""
            Try
                ' ex.ToString is searched, so the truncation message is also found in inner
                ' exceptions; only then is the statement parsed again to name the values that are
                ' too long.
                If InStr(ex.ToString, "Los datos de cadena o binario", CompareMethod.Text) > 0 Then
                    If InStr(InstruccionSql.ToUpper, "INSERT INTO ", CompareMethod.Text) > 0 Then
                        ComprobarCamposInsertOk(InstruccionSql, sInfo)
                    ElseIf InstruccionSql.TrimStart.ToUpper.Substring(0, 7) = "UPDATE " Then
                        ComprobarCamposUpdateOk(InstruccionSql, sInfo)
                    End If

                End If
            Catch exInfo As Exception

            End Try
            ' The log entry holds the local date and time in general format, the statement, the
            ' message and the full exception text, framed by rows of dashes.
            Dim sError As String = vbNewLine & Format(Now, "G") & " -------- Error ejecutando SQL:" & StrDup(50, "-") & vbNewLine & vbNewLine & InstruccionSql & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.ToString & vbNewLine & StrDup(100, "-")

            ' Appended to A_ErrorSql.txt in the folder returned by
            ' Sistema.Carpeta.datosUsuario(True).
            Sistema.Archivo.InsertarTexto(IO.Path.Combine(Sistema.Carpeta.datosUsuario(True), "A_ErrorSql.txt"), sError, 15000, Nothing)
            ' HelpLink carries the column report (empty if no truncation was found) followed by
            ' the statement.
            ex.HelpLink = sInfo & InstruccionSql
            ' Throw ex rethrows the same exception object, but its stack trace restarts at this
            ' method.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads "INSERT INTO table (c1,c2) VALUES (v1,v2)" by position and pairs each column with its
    ''' value. For text and unicode columns, it adds "Campo:… Long.max.:… Valor:'…'" to RespInfo
    ''' when the value is longer than the length Info.DimeDataType reports. Returns True only when
    ''' nothing was reported; a parsing exception is caught and its text becomes RespInfo.
    ''' </summary>
    Private Function ComprobarCamposInsertOk(ByVal InstruccionSql As String, ByRef RespInfo As String) As Boolean
        Try
            RespInfo = ""
            InstruccionSql = InstruccionSql.TrimStart
            If InstruccionSql.Substring(0, 12).ToUpper = "INSERT INTO " Then
                InstruccionSql = InstruccionSql.Substring(12)
                ' InStr is 1-based, so Substring(0, x-1) is the table name and Substring(x+1)
                ' starts just after " (". For "T (A,B) VALUES (1,'x')", x = 2, the table is "T"
                ' and the rest is "A,B) VALUES (1,'x')".
                Dim x As Integer = InStr(InstruccionSql, " (", CompareMethod.Text)
                If x > 0 Then
                    Dim Nombre_tabla As String = InstruccionSql.Substring(0, x - 1).Trim
                    InstruccionSql = InstruccionSql.Substring(x + 1)
                    ' In "A,B) VALUES (1,'x')", x = 4, so the columns are "A,B". Substring(13)
                    ' gives "1,'x')", and removing the last character leaves "1,'x'".
                    x = InStr(InstruccionSql.ToUpper, ") VALUES (", CompareMethod.Text)
                    If x > 0 Then
                        Dim campos As String = InstruccionSql.Substring(0, x - 1)
                        Dim ArrCampos() As String = campos.Split(",")
                        InstruccionSql = InstruccionSql.Substring(x + 9).Trim
                        InstruccionSql = InstruccionSql.Substring(0, InstruccionSql.Length - 1)
                        ' Doubled quotes become "~~" so that the search for a closing quote does
                        ' not stop inside a value; they are turned back into a single quote once
                        ' each value is cut out.
                        Dim Values As String = InstruccionSql.Replace("''", "~~")
                        For Each C As String In ArrCampos
                            Dim Valor As String = ""
                            ' A quoted value runs to the next quote; an unquoted value runs to the
                            ' next comma, and that comma stays on Values. For "1,'x'", the first
                            ' pass takes "1" and leaves ",'x'". The leading comma is then dropped,
                            ' and the second pass takes "x" and leaves Values empty.
                            If Values.Substring(0, 1) = "'" Then
                                Values = Values.Substring(1)
                                x = InStr(Values, "'", CompareMethod.Text)
                                Valor = Values.Substring(0, x - 1)
                                Values = Values.Substring(x).Trim
                            Else
                                x = InStr(Values, ",", CompareMethod.Text)
                                If x = 0 Then
                                    Valor = Values
                                    Values = ""
                                Else
                                    Valor = Values.Substring(0, x - 1)
                                    Values = Values.Substring(x - 1).Trim
                                End If
                            End If
                            Valor = Valor.Replace("~~", "'")
                            ' Drops the one character that follows the value, normally the
                            ' separating comma.
                            If Values <> "" Then Values = Values.Substring(1)
                            Dim DT As Datos.TiposBasicos
                            Dim Lon As Integer = 0
                            ' DimeDataType fills DT and Lon by reference for this column; only
                            ' text and unicode types are length-checked.
                            Info.DimeDataType(Nombre_tabla, C, DT, Lon, Nothing, "", 0, 0, False, False, False, False)
                            If DT = Datos.TiposBasicos.Texto Or DT = Datos.TiposBasicos.Unicode Then
                                ' The length is measured on the unescaped value, so 'O''Hara'
                                ' counts as the six characters of O'Hara.
                                If Valor.Length > Lon Then
                                    RespInfo &= "Campo:" & C & " Long.max.:" & Lon.ToString & " Valor:'" & Valor & "'" & vbNewLine
                                End If
                            End If
                        Next
                    End If

                End If

            End If
            If RespInfo = "" Then Return True Else Return False
        Catch ex As Exception
            RespInfo = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Produces the same report for "UPDATE table SET c1=v1, c2=v2 [FROM|WHERE …]". Each column's
    ''' type is looked up before its value is read, so quoted values are only parsed for text,
    ''' unicode and Hora columns, and only text values are length-checked.
    ''' </summary>
    Private Function ComprobarCamposUpdateOk(ByVal InstruccionSql As String, ByRef RespInfo As String) As Boolean
        Try
            RespInfo = ""
            InstruccionSql = InstruccionSql.TrimStart
            If InstruccionSql.Substring(0, 7).ToUpper = "UPDATE " Then
                InstruccionSql = InstruccionSql.Substring(7)
                ' " SET " found at 1-based position x means the table name is the text before it,
                ' and Substring(x+4) starts right after " SET ".
                Dim x As Integer = InStr(InstruccionSql, " SET ", CompareMethod.Text)
                If x > 0 Then
                    Dim Nombre_tabla As String = InstruccionSql.Substring(0, x - 1).Trim
                    InstruccionSql = InstruccionSql.Substring(x + 4)
                    ' " FROM " is searched before " WHERE ", so "UPDATE T SET A='x' WHERE id=1"
                    ' keeps only "A='x'" as the SET list.
                    x = InStr(InstruccionSql.ToUpper, " FROM ", CompareMethod.Text)
                    If x = 0 Then x = InStr(InstruccionSql.ToUpper, " WHERE ", CompareMethod.Text)
                    If x > 0 Then InstruccionSql = InstruccionSql.Substring(0, x - 1).Trim
                    Dim Values As String = InstruccionSql.Replace("''", "~~")
                    Do While Values <> ""
                        x = InStr(Values, "=", CompareMethod.Text)
                        If x = 0 Then Exit Do
                        ' The column name is the text before the next "="; Values then starts at
                        ' its value.
                        Dim nombCampo As String = Values.Substring(0, x - 1)
                        Values = Values.Substring(x).Trim
                        Dim DT As Datos.TiposBasicos
                        Dim Lon As Integer = 0
                        Info.DimeDataType(Nombre_tabla, nombCampo, DT, Lon, Nothing, "", 0, 0, False, False, False, False)
                        Dim Valor As String = ""
                        Select Case DT
                            Case Datos.TiposBasicos.Texto, Datos.TiposBasicos.Unicode, Datos.TiposBasicos.Hora
                                If Values <> "" Then
                                    If Values.Substring(0, 1) = "'" Then
                                        Values = Values.Substring(1)
                                        x = InStr(Values, "'", CompareMethod.Text)
                                        Valor = Values.Substring(0, x - 1)
                                        Values = Values.Substring(x).Trim
                                        ' After a quoted value, the following comma is removed
                                        ' here; the unquoted path instead moves past its comma.
                                        If Values.StartsWith(",") Then Values = Values.Substring(1).Trim
                                    Else
                                        x = InStr(Values, ",", CompareMethod.Text)
                                        If x = 0 Then
                                            Valor = Values
                                            Values = ""
                                        Else
                                            Values = Values.Substring(x).Trim
                                        End If
                                    End If
                                End If
                                Dim VU As String = Valor.ToUpper
                                ' NULL, '' and empty values are not checked; the test ignores case
                                ' because VU is upper-cased.
                                If Not ((VU = "NULL" Or VU = "''") Or VU = "") Then
                                    ' The doubled quote is restored as it is written in SQL, so
                                    ' 'O''Hara' is measured as seven characters (O''Hara).
                                    Valor = Valor.Replace("~~", "''")
                                    If Valor.Length > Lon Then
                                        RespInfo &= "Campo:" & nombCampo & " Long.max.:" & Lon.ToString & " Valor:'" & Valor & "'" & vbNewLine
                                    End If
                                End If
                            Case Else
                                ' For other column types, the value is skipped up to the next
                                ' comma, or the loop ends when no comma is left.
                                x = InStr(Values, ",", CompareMethod.Text)
                                If x = 0 Then
                                    Valor = Values
                                    Values = ""
                                Else
                                    Values = Values.Substring(x).Trim
                                End If
                        End Select
                    Loop


                End If
            End If
            ' True only when no column was reported.
            If RespInfo = "" Then Return True Else Return False
        Catch ex As Exception
            RespInfo = ex.ToString
            Return False

        End Try
    End Function

End Class
