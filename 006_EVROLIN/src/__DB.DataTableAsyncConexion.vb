' Runs a SQL statement asynchronously and returns its rows as a named DataTable. Each provider
' overload awaits __DimeDataReader_Async on an already open connection, loads the reader into a
' new table, then closes the reader but leaves the connection open. The overload taking a
' TiposConexion casts the generic connection to the concrete provider type and delegates to the
' matching overload, wrapping any failure with the statement text. DataTable_Async first
' substitutes variables into the statement, then chooses either the active transaction's
' connection or the one from CnxCadenaCompleta() and calls that dispatcher.
Imports System.Data.Odbc
Imports EVROLIN.TypeFunctions


Partial Public Class __DB

    ' Carga asíncrona de un DataTable: por proveedor sobre una conexión abierta, y la de esta instancia
#Region "async"


    ' COMPROBADO: OK
    <System.Diagnostics.DebuggerStepThrough()>
    Shared Async Function __DataTable_Async(ByVal instruccionSql As String,
                                            ByVal cnx As Odbc.OdbcConnection,
                                            Optional ByVal nombre As String = "Table",
                                            Optional ByVal timeOut As Integer = 0,
                                            Optional transaccion As IDbTransaction = Nothing) As Threading.Tasks.Task(Of DataTable)

        Dim res As DataTable

        ' Starts as Nothing so the Finally block can tell whether a reader was ever obtained,
        ' including when the await itself throws.
        Dim dr As Common.DbDataReader = Nothing

        Try
            ' With CommandBehavior.Default, closing the reader does not close cnx, so the caller
            ' keeps ownership of the connection and of any transaction passed through.
            dr = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            ' A null reader gives a null table rather than an empty one; the Finally still runs
            ' but has nothing to close.
            If dr Is Nothing Then Return Nothing
            Dim dt As New DataTable
            dt.TableName = nombre
            ' Load consumes the whole result set before the reader is closed below.
            dt.Load(dr)
            res = dt

        Finally
            ' Runs on success, on the early return and when Load throws, so the reader is not left
            ' open on cnx.
            If dr IsNot Nothing Then dr.Close()
        End Try

        Return res

    End Function

    ' COMPROBADO: OK
    <System.Diagnostics.DebuggerStepThrough()>
    Shared Async Function __DataTable_Async(ByVal instruccionSql As String,
                                            ByVal cnx As OracleClient.OracleConnection,
                                            Optional ByVal nombre As String = "Table",
                                            Optional ByVal timeOut As Integer = 0,
                                            Optional transaccion As IDbTransaction = Nothing) As Threading.Tasks.Task(Of DataTable)

        Dim res As DataTable

        Dim dr As Common.DbDataReader = Nothing

        Try
            ' Same sequence as the ODBC overload, for an Oracle connection.
            dr = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            If dr Is Nothing Then Return Nothing
            Dim dt As New DataTable
            dt.TableName = nombre
            dt.Load(dr)
            res = dt

        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

        Return res

    End Function

    ' COMPROBADO: OK
    <System.Diagnostics.DebuggerStepThrough()>
    Shared Async Function __DataTable_Async(ByVal instruccionSql As String,
                                            ByVal cnx As MySql.Data.MySqlClient.MySqlConnection,
                                            Optional ByVal nombre As String = "Table",
                                            Optional ByVal timeOut As Integer = 0,
                                            Optional transaccion As IDbTransaction = Nothing) As Threading.Tasks.Task(Of DataTable)

        Dim res As DataTable

        Dim dr As Common.DbDataReader = Nothing

        Try
            ' Same sequence, for a MySQL connection.
            dr = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            If dr Is Nothing Then Return Nothing
            Dim dt As New DataTable
            dt.TableName = nombre
            dt.Load(dr)
            res = dt

        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

        Return res

    End Function

    ' COMPROBADO: OK
    <System.Diagnostics.DebuggerStepThrough()>
    Shared Async Function __DataTable_Async(ByVal instruccionSql As String,
                                            ByVal cnx As SQLite.SQLiteConnection,
                                            Optional ByVal nombre As String = "Table",
                                            Optional ByVal timeOut As Integer = 0,
                                            Optional transaccion As IDbTransaction = Nothing) As Threading.Tasks.Task(Of DataTable)

        Dim res As DataTable

        Dim dr As Common.DbDataReader = Nothing

        Try
            ' Same sequence, for a SQLite connection.
            dr = Await __DimeDataReader_Async(instruccionSql, cnx, CommandBehavior.Default, timeOut, transaccion)
            If dr Is Nothing Then Return Nothing
            Dim dt As New DataTable
            dt.TableName = nombre
            dt.Load(dr)
            res = dt

        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

        Return res

    End Function

    ' COMPROBADO: OK
    <System.Diagnostics.DebuggerStepThrough()>
    Shared Async Function __DataTable_Async(ByVal instruccionSql As String,
                                            ByVal tipoCnx As TiposConexion,
                                            ByVal cnx As IDbConnection,
                                            Optional ByVal nombre As String = "Table",
                                            Optional ByVal timeOut As Integer = 0,
                                            Optional transaccion As IDbTransaction = Nothing) As Threading.Tasks.Task(Of DataTable)

        Try

            ' The cast must match the runtime type of cnx. For example, tipoCnx = MySql with an
            ' ODBC connection makes CType throw InvalidCastException, and the Catch below rewraps
            ' it.
            Select Case tipoCnx

                Case TiposConexion.SQL
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, System.Data.SqlClient.SqlConnection), nombre, timeOut, transaccion)

                Case TiposConexion.OleDB
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, System.Data.OleDb.OleDbConnection), nombre, timeOut, transaccion)

                Case TiposConexion.ODBC
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, System.Data.Odbc.OdbcConnection), nombre, timeOut, transaccion)

                Case TiposConexion.Oracle
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, System.Data.OracleClient.OracleConnection), nombre, timeOut, transaccion)

                Case TiposConexion.MySql
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, MySql.Data.MySqlClient.MySqlConnection), nombre, timeOut, transaccion)

                Case TiposConexion.SQLite
                    Return Await __DataTable_Async(instruccionSql, CType(cnx, SQLite.SQLiteConnection), nombre, timeOut, transaccion)

                Case TiposConexion.StrWS
                    ' Web-service connections cannot return a table here; this exception is also
                    ' rewrapped by the Catch.
                    Throw New Exception("Error conectando: No disponible en WS")

                Case Else
                    ' An unrecognised connection type returns Nothing instead of throwing, so
                    ' callers must check for a null table.
                    Return Nothing

            End Select


        Catch ex As Exception
            ' Keeps the original exception as InnerException and puts the full SQL text in the
            ' message, so any provider's error carries the statement that caused it.
            Throw New Exception("DATATABLE:" & instruccionSql, ex)
        End Try


    End Function

    ' COMPROBADO
    <System.Diagnostics.DebuggerStepThrough()>
    Public Overridable Async Function DataTable_Async(ByVal instruccionSql As String,
                                                  Optional ByVal nombre As String = "Table",
                                                  Optional ByVal excluirDeLaTransaccion As Boolean = False) As Threading.Tasks.Task(Of DataTable)

        ' Substitution happens before the connection is chosen, so both branches receive the final
        ' statement text.
        If Not Me.NoPreguntarVariables Then instruccionSql = PreguntarVariablesInstruccionSql(instruccionSql)

        ' The transaction is joined only when all four conditions hold. If _MyTransCnx is Nothing,
        ' or the caller passes excluirDeLaTransaccion = True, the query takes the Else branch.
        If (_hayTransaccion AndAlso Not excluirDeLaTransaccion AndAlso TipoConexion <> TiposConexion.StrWS) AndAlso _MyTransCnx IsNot Nothing Then

            Return Await __DB.__DataTable_Async(instruccionSql, TipoConexion, _MyTransCnx, nombre, CnxTimeOut_s, _MyTrans)

        Else

            ' No transaction is passed here, so the query runs outside any pending transaction.
            Return Await __DB.__DataTable_Async(instruccionSql, TipoConexion, CnxCadenaCompleta(), nombre, CnxTimeOut_s)

        End If

    End Function

#End Region

End Class
