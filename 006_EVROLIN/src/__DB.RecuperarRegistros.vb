Option Compare Text

Imports System.Data.SqlClient
Imports System.Threading
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Data.Odbc
Imports TallaVik.Extensiones

Partial Public Class __DB
#Region "Recuperar registros"

    ''' <summary>
    ''' Runs one SELECT and returns the first row as an Object array with one slot per column, or
    ''' Nothing when no row comes back. Each provider branch opens its own connection from
    ''' CnxCadenaCompleta and reads at most one row, so a new connection is opened on every call.
    ''' The StrWS branch goes through this class's DataTable method instead of a live connection. A
    ''' TipoConexion value that matches no branch also yields Nothing.
    ''' </summary>
    Public Function DimeValorCampos(InstruccionSql As String) As Object()
        ' Variable substitution runs before the emptiness check, so an instruction that becomes
        ' blank after PreguntarVariablesInstruccionSql throws below instead of reaching the
        ' database.
        If NoPreguntarVariables = False Then InstruccionSql = PreguntarVariablesInstruccionSql(InstruccionSql)

        Dim SQL = InstruccionSql
        If String.IsNullOrWhiteSpace(SQL) Then Throw New Exception("DimeValorCampos(iSql): No se ha definido instrucción SQL")

        Dim Cont, i As Integer
        Dim obj() As Object

        obj = Nothing
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using CN As New OleDbConnection(CnxCadenaCompleta)
                    Dim dr As OleDbDataReader = Nothing
                    Try
                        CN.Open()
                        ' SingleResult and SingleRow let the provider stop after the first row of
                        ' the first result set. CloseConnection makes closing the reader also
                        ' close CN, so the Finally block below normally finds the connection
                        ' already closed.
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        ' A Return inside the Try still runs the Finally block, so the reader and
                        ' the connection are released on this path too.
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            ' Zero columns, an empty result or a failed Read all leave obj as
                            ' Nothing. Callers tell "no row" apart from a row of NULLs by checking
                            ' for Nothing, not by looking at element values.
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        ' SQL NULL arrives as DBNull.Value, not Nothing. The A_
                                        ' converters further down in this class check for it with
                                        ' IsDBNull.
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        ' The reader is closed first because CloseConnection ties the connection's
                        ' closing to it. The state check on the next line avoids a second close,
                        ' and Using disposes CN afterwards in every case.
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using

            Case TiposConexion.SQL
                Using CN As New SqlConnection(CnxCadenaCompleta)
                    Dim dr As SqlDataReader = Nothing
                    Try
                        CN.Open()
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using

            Case TiposConexion.ODBC
                Using CN As New OdbcConnection(CnxCadenaCompleta)
                    Dim dr As OdbcDataReader = Nothing
                    Try
                        CN.Open()
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using

            Case TiposConexion.Oracle
                Using CN As New OracleConnection(CnxCadenaCompleta)
                    Dim dr As OracleDataReader = Nothing
                    Try
                        CN.Open()
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using

            Case TiposConexion.MySql
                Using CN As New MySqlConnection(CnxCadenaCompleta)
                    Dim dr As MySqlDataReader = Nothing
                    Try
                        CN.Open()
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using

            Case TiposConexion.StrWS
                Dim t As DataTable, Ds As DataSet = Nothing
                ' Ds is passed in empty, and only the returned DataTable is used here. When t is
                ' Nothing or has no rows, obj stays Nothing, the same result as the reader
                ' branches give.
                t = DataTable(SQL, Ds)
                If Not (t Is Nothing) Then
                    Cont = t.Columns.Count
                    If t.Rows.Count > 0 Then
                        Dim dr As DataRow
                        dr = t.Rows(0)
                        ' Sized from the column count of the returned table. Only row 0 is copied,
                        ' even if the table has more rows.
                        ReDim obj(Cont - 1)
                        For i = 0 To Cont - 1
                            obj(i) = dr(i)
                        Next
                    End If
                End If

            Case TiposConexion.SQLite
                Using CN As New SQLiteConnection(CnxCadenaCompleta)
                    Dim dr As SQLiteDataReader = Nothing
                    Try
                        CN.Open()
                        dr = __DimeDataReader(SQL, CN, CommandBehavior.SingleResult Or CommandBehavior.SingleRow Or CommandBehavior.CloseConnection, CnxTimeOut_s)
                        If dr Is Nothing Then Return Nothing
                        Cont = dr.FieldCount
                        If Cont > 0 Then
                            If dr.HasRows Then
                                If dr.Read Then
                                    ReDim obj(Cont - 1)
                                    For i = 0 To Cont - 1
                                        obj(i) = dr(i)
                                    Next
                                End If
                            End If
                        End If
                    Finally
                        If dr IsNot Nothing Then dr.Close()
                        If CN IsNot Nothing And CN.State = ConnectionState.Open Then CN.Close()
                    End Try
                End Using
        End Select
        ' Nothing here means no row, no columns or an unhandled connection type. Otherwise the
        ' array length equals the column count of the first row.
        Return obj
    End Function

    ''' <summary>
    ''' Assembles a SELECT from its parts and delegates to the string overload. For example, campos
    ''' "Nombre, Edad", tablas "Clientes", condicion "Id=5" and an empty orden give "SELECT Nombre,
    ''' Edad FROM Clientes WHERE Id=5". Every part is inserted verbatim, so literals in condicion
    ''' must already be quoted by the caller. campos is ByRef but is never reassigned here.
    ''' </summary>
    Public Function DimeValorCampos(ByRef campos As String, tablas As String, condicion As String, Optional orden As String = "") As Object()
        ' In VB a Nothing string compares equal to "", so a null campos or tablas also throws.
        If campos = "" Or tablas = "" Then Throw New Exception("Datos de tablas y/o campos incorrectos")
        Dim instSQL As String

        instSQL = "SELECT " + campos + " FROM " + tablas
        If condicion <> "" Then instSQL = instSQL + " WHERE " + condicion
        If orden <> "" Then instSQL = instSQL + " ORDER BY " + orden

        Return DimeValorCampos(instSQL)
    End Function

    ''' <summary>
    ''' The first column of the first row, or Nothing when there is no row, is passed unchanged to
    ''' A_Boolean_O.
    ''' </summary>
    Public Function DimeValorCampo_bool(instruccionSql As String) As Boolean
        Return A_Boolean_O(DimeValorCampo_obj(instruccionSql))
    End Function
    ''' <summary>
    ''' Same path as DimeValorCampo_bool, but the value goes through A_Integer_O.
    ''' </summary>
    Public Function DimeValorCampo_int(instruccionSql As String) As Integer
        Return A_Integer_O(DimeValorCampo_obj(instruccionSql))
    End Function
    ''' <summary>
    ''' Dime el valor del primer campo de una instrucción sql
    ''' </summary>
    Public Function DimeValorCampo_obj(instruccionSql As String) As Object
        Dim dat() As Object

        dat = DimeValorCampos(instruccionSql)
        ' Only element 0 is kept, so any extra columns in the SELECT are read and discarded. A
        ' NULL first column comes back as DBNull.Value, not Nothing.
        If dat Is Nothing Then Return Nothing Else Return dat(0)
    End Function
    ''' <summary>
    ''' Dime el valor del primer campo de una instrucción sql
    ''' </summary>
    Public Function DimeValorCampo(instruccionSql As String) As String
        Dim dat() As Object

        dat = DimeValorCampos(instruccionSql)
        ' No row gives "". A NULL first column also gives "", because DBNull.ToString returns an
        ' empty string, so the two cases look the same to callers.
        If dat Is Nothing Then Return "" Else Return dat(0).ToString
    End Function

    ''' <summary>
    ''' Asks the database server for its current date and time, using the expression that
    ''' SQL.Getdate returns. The local machine clock is the fallback.
    ''' </summary>
    Public Function FechaSistema() As Date
        Dim ob() As Object

        Try
            ob = DimeValorCampos("SELECT " + SQL.Getdate)
            ' The Object returned for the column is converted implicitly to Date. If that
            ' conversion fails, the Catch below supplies Now as well.
            If ob IsNot Nothing Then Return ob(0) Else Return Now

        Catch ex As Exception
            ' Any failure, such as a connection error, bad SQL or a non-date value, silently
            ' yields the local clock instead of propagating.
            Return Now
        End Try
    End Function

    ''' <summary>
    ''' Shared overloads, one per provider, all with the same shape. Each builds a command on the
    ''' caller's connection, which must already be open, and returns the open reader. The caller
    ''' owns the reader and must close it; with CloseConnection in Comportamiento, closing it also
    ''' closes the connection.
    ''' </summary>
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As OleDbConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As OleDbDataReader
        Dim cmd As New OleDbCommand(InstruccionSql, Conexion)

        ' A TimeOut of 0 or below leaves the provider's default command timeout in place, so
        ' CnxTimeOut_s only takes effect when it is positive.
        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As SqlConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As SqlDataReader
        Dim cmd As New SqlCommand(InstruccionSql, Conexion)

        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As OdbcConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As OdbcDataReader
        Dim cmd As New OdbcCommand(InstruccionSql, Conexion)

        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As OracleConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As OracleDataReader
        Dim cmd As New OracleCommand(InstruccionSql, Conexion)

        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As MySqlConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As MySqlDataReader
        Dim cmd As New MySqlCommand(InstruccionSql, Conexion)

        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function
    Public Shared Function __DimeDataReader(InstruccionSql As String, Conexion As SQLiteConnection, Optional Comportamiento As CommandBehavior = CommandBehavior.Default, Optional TimeOut As Integer = 0) As SQLiteDataReader
        Dim cmd As New SQLiteCommand(InstruccionSql, Conexion)

        If TimeOut > 0 Then cmd.CommandTimeout = TimeOut
        Return cmd.ExecuteReader(Comportamiento)
    End Function

    ''' <summary>
    ''' Returns the column metadata table of a reader the caller already has, or Nothing for a
    ''' Nothing reader. The reader is left open.
    ''' </summary>
    Public Function DimeSchemaTable(DataReader As IDataReader) As DataTable
        If DataReader Is Nothing Then Return Nothing

        Return DataReader.GetSchemaTable
    End Function
    ''' <summary>
    ''' Returns column metadata for a query without fetching its rows. It follows the same
    ''' substitution and per-provider branching as DimeValorCampos, but has no Try/Finally and no
    ''' empty-SQL check. A connection type with no matching branch returns Nothing.
    ''' </summary>
    Public Function DimeSchemaTable(InstruccionSql As String) As DataTable
        If NoPreguntarVariables = False Then InstruccionSql = PreguntarVariablesInstruccionSql(InstruccionSql)
        Dim t As DataTable = Nothing

        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using CN As New OleDbConnection(CnxCadenaCompleta)
                    Dim dr As OleDbDataReader

                    CN.Open()
                    ' SchemaOnly asks only for column information, and KeyInfo adds key and
                    ' base-table details to the schema rows. CloseConnection is not set here, so
                    ' CN is closed explicitly below.
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.SQL
                Using CN As New SqlConnection(CnxCadenaCompleta)
                    Dim dr As SqlDataReader

                    CN.Open()
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.ODBC
                Using CN As New OdbcConnection(CnxCadenaCompleta)
                    Dim dr As OdbcDataReader

                    CN.Open()
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.Oracle
                Using CN As New OracleConnection(CnxCadenaCompleta)
                    Dim dr As OracleDataReader

                    CN.Open()
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.MySql
                Using CN As New MySqlConnection(CnxCadenaCompleta)
                    Dim dr As MySqlDataReader

                    CN.Open()
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.SQLite
                Using CN As New SQLiteConnection(CnxCadenaCompleta)
                    Dim dr As SQLiteDataReader

                    CN.Open()
                    dr = __DimeDataReader(InstruccionSql, CN, CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo, CnxTimeOut_s)
                    If Not (dr Is Nothing) Then
                        t = dr.GetSchemaTable()
                        If Not (dr.IsClosed) Then dr.Close()
                    End If
                    CN.Close()
                End Using

            Case TiposConexion.StrWS
                ' For StrWS, the schema comes from the WS call, which receives the full connection
                ' string and the substituted instruction.
                t = WS.STRDB_DimeSchemaTable(2, CnxCadenaCompleta, InstruccionSql)

        End Select

        Return t
    End Function

#End Region

#Region "A_"

    ''' <summary>
    ''' Instance wrapper over A_Texto_SH so callers with or without an instance share the same
    ''' conversion rules.
    ''' </summary>
    Public Function A_Texto(Objeto As Object, Optional Formato As String = "") As String
        Return A_Texto_SH(Objeto, Formato)
    End Function
    Public Shared Function A_Texto_SH(Objeto As Object, Optional Formato As String = "") As String
        If IsDBNull(Objeto) Then Return ""

        ' An empty Formato uses plain ToString. Otherwise the VB Format function applies, for
        ' example 12.5 with "0.00" gives "12.50". DBNull was already mapped to "" above.
        If Formato = "" Then Return Objeto.ToString Else Return Format(Objeto, Formato)
    End Function

    Public Function A_Fecha(Objeto As Object) As Date
        Return __A_Fecha(Objeto)
    End Function
    ''' <summary>
    ''' DBNull and anything IsDate rejects both return Nothing, which for Date is the minimum value
    ''' 01/01/0001. Callers must test for that value rather than for Nothing.
    ''' </summary>
    Public Shared Function __A_Fecha(Objeto As Object) As Date
        If IsDBNull(Objeto) Then Return Nothing
        ' IsDate accepts Date values and strings that parse as dates under the current culture, so
        ' the same text can be accepted or rejected depending on regional settings.
        If IsDate(Objeto) Then Return CDate(Objeto)

        Return Nothing
    End Function

    Public Function A_Boolean(Objeto As Object) As Boolean
        Return __A_Boolean(Objeto)
    End Function
    ''' <summary>
    ''' Never throws. DBNull and any value CType cannot turn into Boolean, such as "abc", give
    ''' False. Numbers give True when nonzero.
    ''' </summary>
    Public Shared Function __A_Boolean(Objeto As Object) As Boolean
        Dim i As Boolean

        If IsDBNull(Objeto) Then Return False

        Try
            i = CType(Objeto, Boolean)
        Catch ex As Exception
            i = False
        End Try

        Return i
    End Function

    Public Function A_Integer(Objeto As Object) As Integer
        Return __A_Integer(Objeto)
    End Function
    ''' <summary>
    ''' Never throws. DBNull, unparsable text and values outside the Integer range all give 0, so a
    ''' real 0 cannot be told apart from a failure.
    ''' </summary>
    Public Shared Function __A_Integer(Objeto As Object) As Integer
        Dim i As Integer

        If IsDBNull(Objeto) Then Return 0

        Try
            ' CInt rounds half to even, so 2.5 gives 2 and 3.5 gives 4. A value like 3E10
            ' overflows and is caught, giving 0.
            i = CInt(Objeto)
        Catch ex As Exception
            i = 0
        End Try

        Return i
    End Function

    Public Function A_Double(Objeto As Object) As Double
        Return __A_Double(Objeto)
    End Function
    ''' <summary>
    ''' Same pattern as __A_Integer: DBNull and any failed CDbl conversion give 0, without rounding.
    ''' </summary>
    Public Shared Function __A_Double(Objeto As Object) As Double
        Dim d As Double

        If IsDBNull(Objeto) Then Return 0

        Try
            d = CDbl(Objeto)
        Catch ex As Exception
            d = 0
        End Try

        Return d
    End Function

    ''' <summary>
    ''' Copies one column of every row into a string array in row order. Columna is a zero-based
    ''' index; an index out of range throws.
    ''' </summary>
    Public Shared Function A_Array(DT As DataTable, Optional Columna As Integer = 0) As String()
        ' A missing or empty table gives Nothing, not a zero-length array, so callers must check
        ' for Nothing before reading Length.
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Return Nothing
        Dim c As Integer = DT.Rows.Count
        Dim a(c - 1) As String
        For i = 0 To c - 1
            ' DBNull cells become "" through ToString.
            a(i) = DT.Rows(i).Item(Columna).ToString
        Next
        Return a
    End Function

    Public Function A_Decimal(Objeto As Object) As Decimal
        Return __A_Decimal(Objeto)
    End Function
    ''' <summary>
    ''' Same pattern as __A_Double: DBNull and any failed CDec conversion, including overflow, give
    ''' 0.
    ''' </summary>
    Public Shared Function __A_Decimal(Objeto As Object) As Decimal
        Dim d As Decimal

        If IsDBNull(Objeto) Then Return 0

        Try
            d = CDec(Objeto)
        Catch ex As Exception
            d = 0
        End Try

        Return d
    End Function

#End Region

#Region "XML Y DATACONTAINER"

    ''' <summary>
    ''' Builds an XSD for the tables listed by Info.Tablas. For each kept row, the text in column 2
    ''' is used both as the table to SELECT from and as the name passed to DataSetAgregarTabla, and
    ''' the schema of the resulting DataSet is returned.
    ''' </summary>
    Public Function XML_GeneraSchemaTablas(FiltroTablas As String) As String
        Dim Ds As New DataSet
        Dim dt As DataTable = Info.Tablas()
        Dim dr As DataRow

        For Each dr In dt.Rows
            ' Only the tables whose name contains FiltroTablas, ignoring case; an empty filter takes them all.
            If InStr(dr.Item(2).ToString, FiltroTablas, CompareMethod.Text) = 0 Then Continue For
            ' The name goes into the SQL unquoted, so table names with spaces or reserved words
            ' depend on how the database treats them.
            DataSetAgregarTabla(Ds, "SELECT * FROM " & dr.Item(2).ToString, dr.Item(2).ToString)
        Next

        Return Ds.GetXmlSchema
    End Function
    ''' <summary>
    ''' Returns the XSD only, or the data as XML, of a DataSet the caller already holds.
    ''' </summary>
    Public Function XML_DimeContenido(DS As DataSet, Optional SoloEstructura As Boolean = False) As String
        Dim s As String = ""

        If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml
        Return s
    End Function
    ''' <summary>
    ''' Writes the table as a SpreadsheetML workbook with one worksheet named after DT.TableName.
    ''' Style ID 1 makes the header row bold, and every cell, numbers and dates included, is typed
    ''' String. For example, 2 columns and 3 rows give 2 Column elements, one header row and 3 data
    ''' rows.
    ''' </summary>
    Public Function XML_DimeContenidoExcel(DT As DataTable) As String
        Dim s As String = "<?xml version=""1.0""?>"

        s &= vbCrLf & "<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">"
        s &= vbCrLf & "    <ss:Styles>"
        s &= vbCrLf & "        <ss:Style ss:ID=""1"">"
        s &= vbCrLf & "            <ss:Font ss:Bold=""1""/>"
        s &= vbCrLf & "        </ss:Style>"
        s &= vbCrLf & "    </ss:Styles>"
        ' SecurityElement.Escape replaces &, <, >, quotes and apostrophes, so names and values
        ' cannot break the XML structure.
        s &= vbCrLf & "    <ss:Worksheet ss:Name=""" & System.Security.SecurityElement.Escape(DT.TableName) & """>"
        s &= vbCrLf & "        <ss:Table>"
        ' Every column gets the same fixed width of 80, whatever its content.
        For i = 0 To DT.Columns.Count - 1
            s &= vbCrLf & "            <ss:Column ss:Width=""80""/>"
        Next

        s &= vbCrLf & "            <ss:Row ss:StyleID=""1"">"
        For i = 0 To DT.Columns.Count - 1
            s &= vbCrLf & "                <ss:Cell>"
            s &= vbCrLf & "                    <ss:Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(DT.Columns.Item(i).ColumnName) & "</ss:Data>"
            s &= vbCrLf & "                </ss:Cell>"
        Next
        s &= vbCrLf & "            </ss:Row>"

        For Each dr As DataRow In DT.Rows
            s &= vbCrLf & "            <ss:Row>"
            For i = 0 To DT.Columns.Count - 1
                s &= vbCrLf & "                <ss:Cell>"
                ' DBNull cells are written as empty strings through ToString.
                s &= vbCrLf & "                    <ss:Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(dr(i).ToString) & "</ss:Data>"
                s &= vbCrLf & "                </ss:Cell>"
            Next
            s &= vbCrLf & "            </ss:Row>"
        Next
        s &= vbCrLf & "        </ss:Table>"
        s &= vbCrLf & "    </ss:Worksheet>"
        s &= vbCrLf & "</ss:Workbook>"

        Return s
    End Function

    ''' <summary>
    ''' Runs a query through a data adapter and returns the resulting DataSet as XML data or as its
    ''' XSD. When no NombreTabla is given, a table name is derived from the FROM clause. Each
    ''' adapter opens and closes its own connection from the connection string.
    ''' </summary>
    Public Function XML_DimeContenido(InstruccionSQL As String, Optional NombreTabla As String = "", Optional SoloEstructura As Boolean = False) As String
        Dim DS As New DataSet
        Dim s As String = ""

        If NombreTabla = "" Then
            Dim SQL As String = InstruccionSQL
            Dim Pos As Integer
            Dim aux2 As String = ""
            Dim aux3 As String = ""

            ' aux2 and aux3 receive other parts of the parsed statement and are not used here.
            NombreTabla = __DB.__SQL.__Select_DimeTablas(SQL, aux2, aux3)
            Pos = InStr(NombreTabla, ",", CompareMethod.Text)
            ' A comma means several tables, so the generic name "DATOS" is used.
            If Pos <> 0 Then
                NombreTabla = "DATOS"
            Else
                Pos = InStr(NombreTabla.ToUpper, " AS ", CompareMethod.Text)
                If Pos = 0 Then
                Else
                    ' Keeps the alias after " AS ". Pos is the one-based position of the
                    ' four-character " AS ", so Substring(Pos + 3) starts right after it. For
                    ' example, "Clientes AS C" gives Pos 9, Substring(12) and the name "C".
                    NombreTabla = NombreTabla.Substring(Pos + 3).Trim
                End If
            End If
        End If

        ' Applies both to an empty FROM parse and to an empty alias.
        If NombreTabla = "" Then NombreTabla = "TABLA_DATOS"
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using cmd As New OleDbDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    ' The XML text has already been copied into s, so disposing the DataSet and
                    ' the adapter here loses nothing. Using disposes the adapter again harmlessly.
                    DS.Dispose()
                    cmd.Dispose()
                End Using
            Case TiposConexion.SQL
                Using cmd As New SqlDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    DS.Dispose()
                    cmd.Dispose()
                End Using
            Case TiposConexion.ODBC
                Using cmd As New OdbcDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    DS.Dispose()
                    cmd.Dispose()
                End Using
            Case TiposConexion.Oracle
                Using cmd As New OracleDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    DS.Dispose()
                    cmd.Dispose()
                End Using
            Case TiposConexion.MySql
                Using cmd As New MySqlDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    DS.Dispose()
                    cmd.Dispose()
                End Using

            Case TiposConexion.StrWS
                ' StrWS delegates the whole job, including the table name derived above, to the WS
                ' service.
                s = WS.STRDB_XML_DimeContenido(InstruccionSQL, NombreTabla, SoloEstructura, 2, CnxCadenaCompleta)

            Case TiposConexion.SQLite
                Using cmd As New SQLiteDataAdapter(InstruccionSQL, CnxCadenaCompleta)
                    cmd.Fill(DS, NombreTabla)
                    If SoloEstructura Then s = DS.GetXmlSchema Else s = DS.GetXml

                    DS.Dispose()
                    cmd.Dispose()
                End Using

        End Select

        ' An unmatched connection type returns "".
        Return s
    End Function

    ''' <summary>
    ''' Loads a DataSet from an XML file, an XSD file or both, using only the files that exist. It
    ''' throws when both paths are empty, or when neither named file exists.
    ''' </summary>
    Public Function XML_GeneraDataSet(ArchivoXml As String, Optional ArchivoXsd As String = "") As DataSet
        Dim conxsd, conxml As Boolean

        If ArchivoXml <> "" Or ArchivoXsd <> "" Then
            If ArchivoXsd <> "" AndAlso IO.File.Exists(ArchivoXsd) Then conxsd = True
            If ArchivoXml <> "" AndAlso IO.File.Exists(ArchivoXml) Then conxml = True
            If conxsd Or conxml Then
                Dim Ds As New DataSet

                ' The schema is read before the data so that ReadXml fills the tables and column
                ' types the XSD defines. Without it, ReadXml infers the structure from the data
                ' itself.
                If conxsd Then Ds.ReadXmlSchema(ArchivoXsd)
                If conxml Then Ds.ReadXml(ArchivoXml)
                Return Ds
            Else
                Throw New Exception("Archivo no encontrado:" & vbCrLf & "XML:" & ArchivoXml & vbCrLf & "XSD:" & ArchivoXsd)
            End If
        Else
            Throw New Exception("No se ha definido el archivo XML")
        End If
    End Function
    ''' <summary>
    ''' Alias of XML_GeneraDataSet with the same arguments, checks and exceptions.
    ''' </summary>
    Public Function XML_ImportarArchivoDS(ArchivoXml As String, Optional ArchivoXsd As String = "") As DataSet
        Return XML_GeneraDataSet(ArchivoXml, ArchivoXsd)
    End Function
#End Region

End Class
