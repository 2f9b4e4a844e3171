' Runs a SQL statement asynchronously and returns its rows as a DataTable named after the nombre
' argument. The first overload maps a connection kind to a provider connection, opens it from the
' connection string, and passes it to an overload that takes an already open connection. That
' overload gets a reader from __DimeDataReader_Async, loads it into the table and closes the
' reader. The connection is closed again once the table is complete. The StrWS kind instead asks a
' WS_STR.WS_StrDatos object for the table.
Imports System.Data
Imports System.Runtime.CompilerServices
Partial Public Class __DB

#Region "ASync"

    <DebuggerStepThrough>
    Public Shared Async Function __DataTable_Async(ByVal instruccionSql As String, ByVal tipoDeConexion As TiposConexion, ByVal cadenaDeConexion As String, Optional ByVal nombre As String = "Table",
              Optional ByVal timeOut As Integer = 0) As Task(Of DataTable)
        ' Every exception raised below, including the StrWS connect failure, is rethrown with the
        ' message "DATATABLE:" plus the SQL text, and the original exception is kept as
        ' InnerException.
        Try
            'Creamos la conexión
            Select Case tipoDeConexion
                Case TiposConexion.SQL
                    ' The connection lives only for this call. Await returns only after the table
                    ' is fully loaded, so closing it afterwards cannot cut a read short.
                    Using cnx As New Data.SqlClient.SqlConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            ' This runs whether the load succeeded or threw, before Using disposes
                            ' the connection.
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                Case TiposConexion.OleDB
                    Using cnx As New Data.OleDb.OleDbConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                Case TiposConexion.ODBC
                    Using cnx As New Data.Odbc.OdbcConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                Case TiposConexion.Oracle
                    Using cnx As New Data.OracleClient.OracleConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                Case TiposConexion.MySql
                    Using cnx As New MySql.Data.MySqlClient.MySqlConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                Case TiposConexion.SQLite
                    Using cnx As New Data.SQLite.SQLiteConnection(cadenaDeConexion)
                        If cnx Is Nothing Then Return Nothing
                        Await cnx.OpenAsync
                        Try
                            Return Await __DataTable_Async(instruccionSql,
                                                                          cnx, nombre, timeOut)
                        Finally
                            If cnx.State = ConnectionState.Open Then cnx.Close()
                        End Try
                    End Using
                ' These web service calls are synchronous, so the method does not yield while the
                ' remote query runs. The same connection string goes to both the connect and the
                ' query call.
                Case TiposConexion.StrWS
                    Dim ws As New WS_STR.WS_StrDatos
                    If ws.STRDB_Conectar(2, cadenaDeConexion) Then
                        Dim dt As DataTable = ws.STRDB_DimeDT(instruccionSql, 2,
                                cadenaDeConexion)
                        ' The table is renamed here so this path honours nombre, as the provider
                        ' paths do through their overloads.
                        dt.TableName = nombre
                        Return dt
                    Else
                        ' A failed connect ends up wrapped by the Catch below like any other
                        ' error.
                        Throw New System.Exception("Error conectando")
                    End If


                ' An unrecognised connection kind yields Nothing rather than an exception, so
                ' callers must check the result.
                Case Else
                    Return Nothing
            End Select
        Catch ex As System.Exception
            Throw New System.Exception("DATATABLE:" & instruccionSql, ex)
        End Try
    End Function

    ''' <summary>
    ''' The caller owns this connection and must pass it already open; it is neither opened nor
    ''' closed here. timeOut and the optional transaction are forwarded unchanged to
    ''' __DimeDataReader_Async.
    ''' </summary>
    <DebuggerStepThrough>
    Public Shared Async Function __DataTable_Async(ByVal instruccionSql As String, ByVal cnx As Data.SqlClient.SqlConnection, Optional ByVal nombre As String = "Table",
                                                                Optional ByVal timeOut As Integer = 0, Optional transaccion As IDbTransaction = Nothing) As Task(Of DataTable)
        Dim drSql As Data.SqlClient.SqlDataReader = Nothing
        Try
            drSql = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            ' If no reader comes back, the result is Nothing rather than an empty table.
            If drSql Is Nothing Then Return Nothing
            Dim dtSql As New DataTable
            dtSql.TableName = nombre
            ' Load reads every remaining row and takes the column schema from the reader. After it
            ' returns, the reader is positioned at its end.
            dtSql.Load(drSql)
            Return dtSql
        Finally
            ' The reader is closed even when Load throws. A SqlConnection normally allows only one
            ' open reader at a time, so this frees the connection for the next command.
            If Not drSql Is Nothing Then drSql.Close()
        End Try
    End Function

    <DebuggerStepThrough>
    Public Shared Async Function __DataTable_Async(ByVal instruccionSql As String, ByVal cnx As Data.OleDb.OleDbConnection, Optional ByVal nombre As String = "Table",
                                                                Optional ByVal timeOut As Integer = 0, Optional transaccion As IDbTransaction = Nothing) As Task(Of DataTable)
        ' The reader is held through the common DbDataReader base type; Load and Close are all
        ' that is used on it.
        Dim drSql As Data.Common.DbDataReader = Nothing
        Try
            drSql = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            If drSql Is Nothing Then Return Nothing
            Dim dtSql As New DataTable
            dtSql.TableName = nombre
            dtSql.Load(drSql)
            Return dtSql
        Finally
            If Not drSql Is Nothing Then drSql.Close()

        End Try
    End Function

#End Region
End Class
