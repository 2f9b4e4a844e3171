' Declares the connection kinds the class knows about, and a set of overloads that run one SQL
' statement asynchronously and hand back the resulting data reader. Each overload takes a
' provider-specific connection, builds that provider's command from the statement text, and sets a
' timeout and transaction only when they are supplied. It then awaits ExecuteReaderAsync with the
' requested CommandBehavior. None of the overloads opens the connection, so it must already be
' open, and the caller is responsible for closing the returned reader. A small structure at the
' end pairs a field name with a value.
Imports TallaVik
Imports System.Data.Common
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization
Imports System.Threading
Imports System.Threading.Tasks
Imports System.IO.Compression

Partial Public Class __DB
    <System.Serializable()> _
    Public Enum TiposConexion
        ''' <summary>
        ''' Each member has an explicit number, so reordering the members does not change the
        ''' integer stored or serialized for them; SinDefinir, being 0, is also the value of an
        ''' uninitialized variable.
        ''' </summary>
        SinDefinir = 0
        OleDB = 1
        SQL = 2
        ODBC = 3
        Oracle = 4
        MySql = 5
        StrWS = 6
        SQLite = 7
    End Enum

#Region "DimeDataReader_Async"
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As OleDb.OleDbConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of DbDataReader)
        Dim ReaderX As DbDataReader

        Dim CommandX = New OleDb.OleDbCommand(InstruccionSql, Conexion)
        ' A TimeOut of 0 or less leaves the provider's default CommandTimeout unchanged; the
        ' default argument 0 keeps that default, while 45 sets 45 seconds.
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        ' When no transaction is passed, the command runs outside any explicit transaction.
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ' Comportamiento is passed through unchanged; for example, CommandBehavior.CloseConnection
        ' makes closing the reader also close Conexion.
        ReaderX = Await CommandX.ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As SqlClient.SqlConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of SqlClient.SqlDataReader)
        Dim ReaderX As SqlClient.SqlDataReader

        Dim CommandX = New SqlClient.SqlCommand(InstruccionSql, Conexion)
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ReaderX = Await CommandX.ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As Odbc.OdbcConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of DbDataReader)
        Dim ReaderX As DbDataReader

        Dim CommandX = New Odbc.OdbcCommand(InstruccionSql, Conexion)
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ReaderX = Await CommandX.ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As OracleClient.OracleConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of DbDataReader)
        Dim ReaderX As DbDataReader

        Dim CommandX = New OracleClient.OracleCommand(InstruccionSql, Conexion)
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ReaderX = Await CommandX.ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As MySql.Data.MySqlClient.MySqlConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of DbDataReader)
        Dim ReaderX As DbDataReader

        Dim CommandX = New MySql.Data.MySqlClient.MySqlCommand(InstruccionSql, Conexion)
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ' The cast sends the call through DbCommand.ExecuteReaderAsync, whose result is typed as
        ' DbDataReader and so matches ReaderX directly.
        ReaderX = Await DirectCast(CommandX, DbCommand).ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
    <DebuggerStepThrough()> _
    Public Shared Async Function __DimeDataReader_Async(InstruccionSql As String, Conexion As SQLite.SQLiteConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional ByVal TimeOut As Integer = 0, Optional ByVal Transaccion As IDbTransaction = Nothing) As Task(Of DbDataReader)
        Dim ReaderX As DbDataReader

        Dim CommandX = New SQLite.SQLiteCommand(InstruccionSql, Conexion)
        If TimeOut > 0 Then CommandX.CommandTimeout = TimeOut
        If Transaccion IsNot Nothing Then CommandX.Transaction = Transaccion

        ' Same pattern as the MySql overload: the call goes through DbCommand so the awaited
        ' result is a DbDataReader.
        ReaderX = Await DirectCast(CommandX, DbCommand).ExecuteReaderAsync(Comportamiento)

        Return ReaderX
    End Function
#End Region


    ''' <summary>
    ''' Pairs a field name with its value; Valor is an Object, so it can hold a value of any type,
    ''' or Nothing.
    ''' </summary>
    Public Structure CampoValor
        Dim Campo As String
        Dim Valor As Object
    End Structure

End Class
