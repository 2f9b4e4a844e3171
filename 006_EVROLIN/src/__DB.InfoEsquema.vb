Option Compare Text

Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient
Imports StrDatos.Datos
Imports System.IO

Partial Public Class __DB

#Region "Clase original proveedor"
    Partial Public Class __Info
        '===============================================================================
        '===============================================================================
        Public Function ExisteVista(ByRef BaseDatos As String, ByRef Propietario As String, ByVal Vista As String) As Boolean
            'devuelve si existe (true) o no (false) la vista
            If BaseDatos = "" Then BaseDatos = Nothing
            If Propietario = "" Then Propietario = Nothing
            Dim tbl As DataTable
            ' Restrictions follow the Views collection order of catalog, schema and view name, and
            ' a Nothing entry leaves that position unfiltered. For example, empty BaseDatos and
            ' Propietario with Vista "V" look for a view called V in every catalog and schema.
            tbl = DimeSchema("Views", {BaseDatos, Propietario, Vista})
            If tbl.Rows.Count = 0 Then
                'no existe la vista
                Return False
            Else
                ' Only the first matching row is read, so when several schemas hold a view with
                ' that name, the provider's row order decides which catalog and schema are
                ' reported back.
                With tbl.Rows(0)
                    ' Because the parameters are ByRef, a caller that left the catalog or schema
                    ' empty gets back the ones where the view was found, taken from columns 0 and
                    ' 1. A caller that supplied them keeps its own values.
                    If BaseDatos Is Nothing OrElse BaseDatos = "" Then BaseDatos = .Item(0).ToString
                    If Propietario Is Nothing OrElse Propietario = "" Then Propietario = .Item(1).ToString
                End With
                Return True
            End If
        End Function
        '===============================================================================
        Public Function ExisteTabla(ByRef BaseDatos As String, ByRef Propietario As String, ByVal Tabla As String) As Boolean
            'devuelve si existe (true) o no (false) la tabla
            If BaseDatos = "" Then BaseDatos = Nothing
            ' This is the same lookup as ExisteVista, run on the Tables collection. Empty names
            ' become Nothing so that they filter nothing.
            If Propietario = "" Then Propietario = Nothing
            Dim tbl As DataTable
            ' The array has three entries and no table-type restriction, so a row of any type in
            ' the Tables collection counts as a match.
            tbl = DimeSchema("Tables", {BaseDatos, Propietario, Tabla})
            If tbl.Rows.Count = 0 Then
                'no existe la tabla
                Return False
            Else
                With tbl.Rows(0)
                    ' On success an empty catalog and schema are filled in from the first row, so
                    ' a later call can pass them as exact filters.
                    If BaseDatos Is Nothing OrElse BaseDatos = "" Then BaseDatos = .Item(0).ToString
                    If Propietario Is Nothing OrElse Propietario = "" Then Propietario = .Item(1).ToString
                End With
                Return True
            End If
        End Function
        '============================================================================================
        Public Function ExisteClaveExterna(ByVal BaseDatos As String, ByVal Propietario As String,
                                           ByVal Tabla As String, ByVal ClaveExterna As String) As Boolean
            '18/12/2014
            Dim Datos As DataTable
            ' The four restrictions are passed as they arrive, with no empty-to-Nothing step, so
            ' "" reaches GetSchema unchanged.
            Datos = DimeSchema("ForeignKeys", {BaseDatos, Propietario, Tabla, ClaveExterna})
            ' A Nothing result from DimeSchema, which happens for a connection type it does not
            ' handle, gives False here rather than an exception on Rows.
            If Not Datos Is Nothing Then
                If Datos.Rows.Count > 0 Then Return True
            End If
            Return False
        End Function
        '===============================================================================
        Public Function ExisteColumna(ByRef BaseDatos As String, ByRef Propietario As String,
                                      ByVal Tabla As String, ByVal Columna As String,
                                      Optional ByRef Tipo As String = "",
                                      Optional ByRef NMaxCaracteres As Integer = 0) As Boolean
            'devuelve si existe (true) o no (false) la columna
            If BaseDatos = "" Then BaseDatos = Nothing
            If Propietario = "" Then Propietario = Nothing
            Dim tbl As DataTable
            ' The Columns restrictions are catalog, schema, table and column, and a Nothing
            ' catalog or schema matches any.
            tbl = DimeSchema("Columns", {BaseDatos, Propietario, Tabla, Columna})
            If tbl.Rows.Count = 0 Then
                'no existe la columna
                Return False
            Else
                With tbl.Rows(0)
                    If BaseDatos Is Nothing OrElse BaseDatos = "" Then BaseDatos = .Item(0).ToString
                    If Propietario Is Nothing OrElse Propietario = "" Then Propietario = .Item(1).ToString
                    ' Tipo and NMaxCaracteres are written only when the column exists. When the
                    ' function returns False they keep whatever the caller passed in.
                    Tipo = .Item("DATA_TYPE").ToString
                    ' In INFORMATION_SCHEMA-style results, CHARACTER_MAXIMUM_LENGTH is NULL for
                    ' non-character types, so the value goes through _db.A_Integer rather than a
                    ' direct cast.
                    NMaxCaracteres = _db.A_Integer(.Item("CHARACTER_MAXIMUM_LENGTH"))
                End With
                Return True
            End If
        End Function
        ''' <summary>
        ''' This checks a column through the result schema of a query instead of the Columns
        ''' collection. A DT_Schema supplied by the caller skips the query, so one schema table can
        ''' serve several checks on the same table.
        ''' </summary>
        Private Function ExisteCampo_OLD_(ByVal tabla As String, campo As String, Optional ByVal DT_Schema As DataTable = Nothing) As Boolean
            Dim Resp As Boolean = False
            If DT_Schema Is Nothing Then DT_Schema = _db.DimeSchemaTable("SELECT " & campo & " FROM " & tabla)
            If Not DT_Schema Is Nothing Then
                For Each row As DataRow In DT_Schema.Rows
                    ' Both sides are upper-cased, so the names match regardless of case.
                    If row.Item("ColumnName").ToString.ToUpper = campo.ToUpper Then Return True
                Next
            End If
            Return False
        End Function

        '===============================================================================
        Public Function DimeSchema(Optional ByVal Coleccion As String = "", Optional ByVal Restricciones As String() = Nothing) As DataTable
            '29/6/2014 si coleccion="", lo pasamos a nothing
            If Coleccion = "" Then Coleccion = Nothing
            '==========
            Dim Result As DataTable = Nothing
            ' Every branch opens its own connection from CnxCadenaCompleta and closes it, so
            ' schema reads never run on the transaction connection.
            Select Case _db.TipoConexion
                Case TiposConexion.OleDB
                    Using cnx As New OleDb.OleDbConnection(_db.CnxCadenaCompleta)
                        cnx.Open()
                        Result = cnx.GetSchema(Coleccion, Restricciones)
                        cnx.Close()
                    End Using
                Case TiposConexion.SQL
                    Using Cnx As New SqlConnection(_db.CnxCadenaCompleta)
                        Cnx.Open()
                        ' When no collection is named, SqlClient and SQLite call the parameterless
                        ' GetSchema, which returns the list of metadata collections the provider
                        ' offers.
                        If Coleccion Is Nothing Then
                            Result = Cnx.GetSchema()
                        Else
                            Result = Cnx.GetSchema(Coleccion, Restricciones)
                        End If
                        Cnx.Close()
                    End Using
                Case TiposConexion.ODBC
                    Using cnx As New OdbcConnection(_db.CnxCadenaCompleta)
                        cnx.Open()
                        Result = cnx.GetSchema(Coleccion, Restricciones)
                        cnx.Close()
                    End Using
                Case TiposConexion.Oracle
                    Using cnx As New OracleConnection(_db.CnxCadenaCompleta)
                        cnx.Open()
                        Result = cnx.GetSchema(Coleccion, Restricciones)
                        cnx.Close()
                    End Using
                Case TiposConexion.MySql
                    ' MySQL keeps the database in the schema column (its catalog is always "def"), so a
                    ' database name given as the catalog restriction is moved to the schema one.
                    If Restricciones IsNot Nothing AndAlso Restricciones.Length > 0 AndAlso Restricciones(0) IsNot Nothing AndAlso Restricciones(0) <> "def" AndAlso (Restricciones.Length = 1 OrElse Restricciones(1) Is Nothing) Then
                        ' A one-element array is grown to two so that the schema slot exists;
                        ' ReDim Preserve allocates a new array for this. For example, {"shop"}
                        ' becomes {Nothing, "shop"}. With a longer array, the swap writes into the
                        ' array object the caller passed in.
                        If Restricciones.Length = 1 Then ReDim Preserve Restricciones(1)
                        Restricciones(1) = Restricciones(0) : Restricciones(0) = Nothing
                    End If
                    Using cnx As New MySqlConnection(_db.CnxCadenaCompleta)
                        cnx.Open()
                        Result = cnx.GetSchema(Coleccion, Restricciones)
                        cnx.Close()
                    End Using
                Case TiposConexion.StrWS
                    ' The web service builds the schema table remotely from the same connection
                    ' string, collection and restrictions.
                    Result = _db.WS.STRDB_DimeSchema(2, _db.CnxCadenaCompleta, Coleccion, Restricciones)
                Case TiposConexion.SQLite
                    Using cnx As New SQLiteConnection(_db.CnxCadenaCompleta)
                        cnx.Open()
                        If Coleccion Is Nothing Then
                            Result = cnx.GetSchema()
                        Else
                            Result = cnx.GetSchema(Coleccion, Restricciones)
                        End If
                        cnx.Close()
                    End Using
            End Select
            ' Result is still Nothing for a connection type that no case handles.
            ' ExisteClaveExterna checks for that, while ExisteVista, ExisteTabla and ExisteColumna
            ' read Rows straight away.
            Return Result
        End Function
        '===============================================================================
        Public Function DimeSchema_Views(ByVal BaseDatos As String) As DataTable
            Dim Campos As String, Tablas As String
            Select Case _db.TipoConexion
                Case TiposConexion.SQL, TiposConexion.StrWS
                    ' SQL Server and the web service read INFORMATION_SCHEMA.VIEWS directly, which
                    ' also returns each view's definition text, sorted by catalog, schema and
                    ' name. BaseDatos is not used on this path.
                    Campos = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME,VIEW_DEFINITION"
                    Tablas = "INFORMATION_SCHEMA.VIEWS"
                    Dim sqlprocesos As String = "SELECT " & Campos & " FROM " & Tablas
                    sqlprocesos = sqlprocesos & " ORDER BY TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME"
                    Return _db.DataTable(sqlprocesos, Nothing, "Table", False)
                Case Else
                    ' The other engines use the VIEWS schema collection with only the catalog
                    ' restriction set.
                    Return DimeSchema("VIEWS", {BaseDatos})
            End Select
        End Function
        '===============================================================================
        Public Function DimeSchema_Procedures(ByVal BaseDatos As String) As DataTable
            Dim Campos As String, Tablas As String
            Select Case _db.TipoConexion
                Case TiposConexion.SQL, TiposConexion.StrWS
                    Campos = "ROUTINE_CATALOG,ROUTINE_SCHEMA,ROUTINE_NAME,ROUTINE_DEFINITION"
                    Tablas = "INFORMATION_SCHEMA.ROUTINES"
                    Dim sqlprocesos As String = "SELECT " & Campos & " FROM " & Tablas
                    ' Only rows whose ROUTINE_TYPE is PROCEDURE are kept, so functions are left
                    ' out.
                    sqlprocesos = sqlprocesos & " WHERE ROUTINE_TYPE='PROCEDURE'"
                    sqlprocesos = sqlprocesos & " ORDER BY ROUTINE_CATALOG,ROUTINE_SCHEMA,ROUTINE_NAME"
                    Return _db.DataTable(sqlprocesos, Nothing, "Table", False)
                Case TiposConexion.SQLite
                    ' SQLite has no stored procedures (and no schema collection for them).
                    Return New DataTable
                Case Else
                    Return DimeSchema("PROCEDURES", {BaseDatos})
            End Select
        End Function
        '===============================================================================
        Public Function DimeSchema_Table(ByVal BaseDatos As String) As DataTable
            ' Table_Type stays Nothing only for Oracle, whose restriction array is cut to two
            ' entries and gets no table-type filter.
            Dim Table_Type As String = Nothing
            Dim Restricciones As String() = {BaseDatos, Nothing, Nothing, Nothing}
            Select Case _db.TipoConexion
                Case TiposConexion.SQL, TiposConexion.StrWS, TiposConexion.MySql
                    Table_Type = "base table"
                Case TiposConexion.Oracle
                    Restricciones = {BaseDatos, Nothing}
                Case Else
                    Table_Type = "table"
            End Select
            ' Index 3 is the table-type restriction. On SQL Server the array becomes {BaseDatos,
            ' Nothing, Nothing, "base table"}, and on OleDB or SQLite its last entry is "table".
            If Table_Type IsNot Nothing Then Restricciones(3) = Table_Type
            Return DimeSchema("TABLES", Restricciones)
        End Function
        '===============================================================================
        '===============================================================================
        '===============================================================================
        Public Shared Function __DimeDataTypeDadoTipoCampo(ByVal tipo As String) As Type
            '===============================================================================
            'dime el DataType de un campo dado su tipo tal como se lo voy a dar de comer antes
            '===============================================================================
            If InStr(tipo, "(", CompareMethod.Text) > 0 Then
                tipo = VCad(tipo, "(")
            End If
            ' Upper-casing and stripping "SYSTEM." let .NET type names and SQL names share cases.
            ' For example, "System.Int64" becomes "INT64" and returns Int64, and "bigint" becomes
            ' "BIGINT" with the same result.
            tipo = tipo.ToUpper.Replace("SYSTEM.", "")
            Select Case tipo
                Case "INT", "INT32", "BYTE", "INTEGER", "SMALLINT",
                     "UINT", "UINT32", "UINT16"
                    Return System.Type.GetType("System.Int32")
                Case "LONG", "INT64", "UINT64", "BIGINT"
                    Return System.Type.GetType("System.Int64")
                Case "BYTE"
                    Return System.Type.GetType("System.Byte")
                Case "FLOAT", "DOUBLE", "DECIMAL"
                    Return System.Type.GetType("System.Double")
                Case "DECIMAL"
                    Return System.Type.GetType("System.Decimal")
                Case "SINGLE"
                    Return System.Type.GetType("System.Single")
                Case "BIT", "BOOL", "BOOLEAN"
                    Return System.Type.GetType("System.Boolean")
                Case "DATETIME", "DATE", "TIME"
                    Return System.Type.GetType("System.DateTime")
                ' Any name not listed, such as NVARCHAR or CHAR, falls back to String.
                Case Else
                    Return System.Type.GetType("System.String")
            End Select
        End Function

        '===============================================================================
        Public Function EsNumerico(ByVal Tabla As String, ByVal Campo As String) As Boolean
            ' Only ti is read after DimeDataType returns, and each Es* helper makes its own
            ' DimeDataType call, so testing several kinds costs one lookup per test.
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, 0, Nothing, "", 0, 0, False, False, False, False)
            If ti = TiposBasicos.Numero Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Unlike the other Es* helpers, EsUnicode and EsTexto pass the caller's TamanoCampo to
        ''' DimeDataType instead of 0.
        ''' </summary>
        Public Function EsUnicode(ByVal Tabla As String, ByVal Campo As String, Optional ByRef TamanoCampo As Integer = 0) As Boolean
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, TamanoCampo, Nothing, "", 0, 0, False, False, False, False)
            If ti = TiposBasicos.Unicode Then
                Return True
            Else
                Return False
            End If
        End Function
        Public Function EsTexto(ByVal Tabla As String, ByVal Campo As String, Optional ByRef TamanoCampo As Integer = 0) As Boolean
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, TamanoCampo, Nothing, "", 0, 0, False, False, False, False)
            ' Texto and Unicode are separate values of TiposBasicos, so a column whose kind is
            ' Unicode gives False here and True only in EsUnicode.
            If ti = TiposBasicos.Texto Then
                Return True
            Else
                Return False
            End If
        End Function
        Public Function EsFecha(ByVal Tabla As String, ByVal Campo As String) As Boolean
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, 0, Nothing, "", 0, 0, False, False, False, False)
            If ti = TiposBasicos.Fecha Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' EsFecha and EsHora test different single values of ti, so a column answers True in at
        ''' most one of them.
        ''' </summary>
        Public Function EsHora(ByVal Tabla As String, ByVal Campo As String) As Boolean
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, 0, Nothing, "", 0, 0, False, False, False, False)
            If ti = TiposBasicos.Hora Then
                Return True
            Else
                Return False
            End If
        End Function
        Public Function EsBoolean(ByVal Tabla As String, ByVal Campo As String) As Boolean
            Dim ti As TiposBasicos
            DimeDataType(Tabla, Campo, ti, 0, Nothing, "", 0, 0, False, False, False, False)
            If ti = TiposBasicos.Boleano Then
                Return True
            Else
                Return False
            End If
        End Function

        '==========================
        Public Function Vistas() As DataTable
            Dim dt As DataTable = Nothing
            If _db.SQL.sqlListaTablas <> "" AndAlso (_db.TipoConexion = TiposConexion.Oracle Or _db.TipoConexion = TiposConexion.MySql) And 0 Then
                dt = _db.DataTable(_db.SQL.sqlListaTablas, Nothing, "Table", False)
                Return dt
            Else
                ' With no restrictions, the Tables collection lists every row the provider
                ' returns, views included. The sort and the view filter are applied through
                ' DefaultView.
                dt = DimeSchema("Tables")
                dt.DefaultView.Sort = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME"
                ' RowFilter compares according to the table's CaseSensitive setting, which is
                ' false by default, so 'VIEW' also matches a lower-case type name.
                dt.DefaultView.RowFilter = "TABLE_TYPE='VIEW'"
                ' ToTable copies only the rows that pass the filter, in sort order, into a new
                ' table, and dt itself keeps all its rows.
                Return dt.DefaultView.ToTable
            End If
        End Function
        Public Function Tablas(Optional ByVal MostrarVistas As Boolean = False) As DataTable
            Dim dt As DataTable = Nothing
            If _db.SQL.sqlListaTablas <> "" AndAlso (_db.TipoConexion = TiposConexion.Oracle Or _db.TipoConexion = TiposConexion.MySql) And 0 Then
                dt = _db.DataTable(_db.SQL.sqlListaTablas, Nothing, "Table", False)
                Return dt
            Else
                dt = DimeSchema("Tables")
                dt.DefaultView.Sort = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME"
                ' With MostrarVistas False, OleDB and SQLite rows are kept when their type is
                ' 'TABLE' and other engines' rows when it is 'BASE TABLE'. With True no filter is
                ' set, so every row of the collection is returned.
                If MostrarVistas = False Then
                    Select Case _db.TipoConexion
                        Case TiposConexion.OleDB, TiposConexion.SQLite
                            dt.DefaultView.RowFilter = "TABLE_TYPE='TABLE'"
                        Case Else
                            dt.DefaultView.RowFilter = "TABLE_TYPE='BASE TABLE'"
                    End Select
                End If
                Return dt.DefaultView.ToTable
            End If
        End Function
        '================================================================================================
        Public Function TablasArray(Optional ByRef RespNTablas As Integer = 0, Optional ByVal IncluirVistas As Boolean = False, _
                                    Optional ByVal IncluirCatalogo As Boolean = False, Optional ByVal IncluirEsquema As Boolean = False) As String()
            Dim dt As DataTable
            ' Tablas has already sorted by catalog, schema and name, so the array comes out in
            ' that order.
            dt = Tablas(IncluirVistas)
            RespNTablas = dt.Rows.Count
            Dim i As Integer
            ' The array is sized from the row count. With no tables this declares Resp(-1), a
            ' zero-length array, and the loop does not run.
            Dim Resp(RespNTablas - 1) As String
            For Each row As DataRow In dt.Rows
                ' Columns 0, 1 and 2 are read by position as catalog, schema and name, the same
                ' order the sort uses.
                Dim Catalogo As String = row.Item(0).ToString
                Dim Esquema As String = row.Item(1).ToString
                Dim Tbl As String = row.Item(2).ToString
                ' The catalog is added only together with the schema. With catalog "db", schema
                ' "dbo" and table "T", IncluirEsquema gives "dbo.T", both flags give "db.dbo.T",
                ' and IncluirCatalogo alone gives "T".
                If IncluirEsquema Then
                    Tbl = Esquema & "." & Tbl
                    If IncluirCatalogo Then Tbl = Catalogo & "." & Tbl
                End If
                Resp(i) = Tbl
                i += 1
            Next
            Return Resp
        End Function
        Public Function VistasArray(Optional ByRef RespNVistas As Integer = 0, Optional ByVal IncluirCatalogo As Boolean = False, Optional ByVal IncluirEsquema As Boolean = False) As String()
            Dim dt As DataTable
            dt = Vistas()
            ' This follows the same construction as TablasArray, over the rows returned by Vistas.
            RespNVistas = dt.Rows.Count
            Dim i As Integer
            Dim Resp(RespNVistas - 1) As String
            For Each row As DataRow In dt.Rows
                Dim Catalogo As String = row.Item(0).ToString
                Dim Esquema As String = row.Item(1).ToString
                Dim Tbl As String = row.Item(2).ToString
                If IncluirEsquema Then
                    Tbl = Esquema & "." & Tbl
                    If IncluirCatalogo Then Tbl = Catalogo & "." & Tbl
                End If
                Resp(i) = Tbl
                i += 1
            Next
            Return Resp
        End Function
        ''' <summary>
        ''' The count comes from fetching the whole filtered table, so each call runs a full schema
        ''' query.
        ''' </summary>
        Public Function NumeroTablas(Optional ByVal IncluirVistas As Boolean = False) As Integer
            Dim dt As DataTable
            dt = Tablas(IncluirVistas)
            Return dt.Rows.Count
        End Function
        Public Function NumeroVistas() As Integer
            Dim dt As DataTable
            dt = Vistas()
            Return dt.Rows.Count
        End Function

        Public Function BasesDeDatos() As DataTable
            ' The Databases schema collection is read with no restriction.
            Return DimeSchema("Databases")
        End Function
        Public Function ExisteBaseDeDatos(ByVal BaseDeDatos As String) As Boolean
            Dim dt As DataTable
            ' The single restriction is the database name, and any returned row counts as the
            ' database existing.
            dt = DimeSchema("Databases", {BaseDeDatos})
            If dt.Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End Function

        '===============
        ' SCHEMAS
        '===============
        Public Function SCH_GenerarSchema(ByVal Archivo As String, Optional ByVal NombreSchema As String = "") As Boolean
            '============================================================================================
            'genera fichero de SCHEMA, indicando qué campos son clave, nulo o no, etc...
            '============================================================================================
            Dim Tabla As String
            Dim Nombre As String = ""
            Dim Dst As New DataSet
            Dim Dt_Tablas As DataTable

            ' Only base tables are exported, because Tablas(False) filters views out.
            Dt_Tablas = Tablas(False) 'solo las tablas, que es la estructura inicial comun
            If Not IsNothing(Dt_Tablas) Then
                ' A table of its own is built instead of saving a provider schema, so every engine
                ' writes the same seven columns.
                Dim Dt_Schema As New DataTable 'Oracle nos obliga a obtenerlo de otra forma, asi que nosotros generamos la nuestra

                If NombreSchema = "" Then NombreSchema = "STR_SCHEMA"
                Dt_Schema.TableName = NombreSchema

                Dt_Schema.Columns.Add("TableName", System.Type.GetType("System.String"))
                Dt_Schema.Columns.Add("ColumnName", System.Type.GetType("System.String"))
                Dt_Schema.Columns.Add("ColumnOrdinal", System.Type.GetType("System.Int32"))
                Dt_Schema.Columns.Add("IsKey", System.Type.GetType("System.Boolean"))
                Dt_Schema.Columns.Add("AllowDBNull", System.Type.GetType("System.Boolean"))
                Dt_Schema.Columns.Add("DataType", System.Type.GetType("System.String"))
                Dt_Schema.Columns.Add("ColumnSize", System.Type.GetType("System.Int32"))

                For Each row_tablas As DataRow In Dt_Tablas.Rows
                    ' The name is taken unqualified from column 2, so the query that follows uses
                    ' the bare table name.
                    Tabla = row_tablas.Item(2).ToString
                    'pivotamos sobre la coleccion De schema para obtener los campos
                    Dim DtCampos As DataTable = _db.DimeSchemaTable("SELECT * FROM " & Tabla)
                    ' DtCampos holds one row per result column of the query. Its schema-table
                    ' fields ColumnName, ColumnOrdinal, IsKey, AllowDBNull, DataType and
                    ' ColumnSize are copied below.
                    For Each RowCampo As DataRow In DtCampos.Rows
                        Dim row_Schema As DataRow = Dt_Schema.NewRow
                        row_Schema(0) = Tabla
                        row_Schema(1) = RowCampo.Item("ColumnName").ToString
                        row_Schema(2) = CInt(RowCampo.Item("ColumnOrdinal"))
                        row_Schema(3) = RowCampo.Item("IsKey")
                        row_Schema(4) = RowCampo.Item("AllowDBNull")
                        ' DataType is stored as the type's name, for example "System.Int32", and
                        ' SCH_ImportarSchema later turns that name into SQL.
                        row_Schema(5) = RowCampo.Item("DataType").ToString
                        row_Schema(6) = CInt(RowCampo.Item("ColumnSize"))
                        Dt_Schema.Rows.Add(row_Schema)
                    Next
                Next
                Dst.Tables.Add(Dt_Schema)

                ' A StreamWriter given only a path creates the file, or overwrites it if it
                ' exists.
                Dim Sw As New StreamWriter(Archivo)
                ' GetXml writes the data without an XML schema, so every column comes back as text
                ' when the file is read. SCH_ImportarSchema converts the ordinal for that reason.
                Sw.WriteLine(Dst.GetXml) 'graba todas las tablas con el .GetXml()
                Sw.Close()
            End If
            Dst.Dispose()
            ' True is returned whenever no exception escapes, including when Dt_Tablas is Nothing
            ' and no file is written.
            Return True
        End Function
        '===============================================================================
        Public Function SCH_ImportarSchema(ByVal Archivo As String) As Boolean
            '17/9/2013 no admite mas el parametro BaseDatos
            '===============================================================================
            Dim Dst As New DataSet
            Dim Schema As DataTable
            Dim TablaAnterior As String = ""
            Dim Sql As String = ""
            Dim EsCreateTable As Boolean, ClaveTabla As String = ""
            Dim Mis_Campos As New DataTable, ExisteCampo As Boolean
            Dim Existecampo_SqlFinal As String = ""
            Dim EsOracle As Boolean = False
            If _db.TipoConexion = TiposConexion.Oracle Then EsOracle = True
            Dim TipoEnSql As String
            'obtenemos la base de datos original
            Dim Original_Propietario As String = ""
            ' The current catalog and owner are used for every ExisteTabla check. Both are ByRef
            ' there, so if they start empty, the values from the first table found are written
            ' back and reused for later tables.
            Dim Original_BaseDatos As String = IS_BaseDatosActual(Original_Propietario)
            ' Dst.Tables(0) is expected to be the schema table in the layout SCH_GenerarSchema
            ' writes.
            Dst.ReadXml(Archivo)
            Schema = Dst.Tables(0)
            ' The file's ColumnOrdinal is text, and as text "10" sorts before "2". This computed
            ' Int32 column lets the Select below order the columns numerically.
            Schema.Columns.Add("STR_OrdinalNum", GetType(Integer), "Convert(ColumnOrdinal, 'System.Int32')")

            ' Rows are walked table by table in column order. Each table's statement is built up
            ' and run only when the table name changes or the loop ends.
            For Each rowAdding As DataRow In Schema.Select("", "TableName,STR_OrdinalNum")
                Dim TablaMia As String = rowAdding.Item("TableName").ToString
                Dim CampoMio As String = rowAdding.Item("ColumnName").ToString

                ' A new table name first flushes the statement built for the previous table.
                If TablaMia <> TablaAnterior Then
                    If Sql <> "" Then
                        If EsCreateTable And ClaveTabla <> "" Then
                            ' For a CREATE TABLE with keys, the last character of the statement is
                            ' dropped and the primary-key constraint plus a closing parenthesis
                            ' are appended. For example, table T with key columns a and b ends in
                            ' ",CONSTRAINT PK_T PRIMARY KEY(a,b))".
                            Sql = Sql.Substring(0, Sql.Length - 1)
                            Sql = Sql & ",CONSTRAINT PK_" & TablaAnterior & " PRIMARY KEY(" & ClaveTabla & "))"
                        ElseIf Not EsCreateTable Then
                            If Existecampo_SqlFinal <> "" Then
                                Sql = Sql & Existecampo_SqlFinal
                            Else
                                ' An ALTER TABLE with no missing columns is discarded, so an
                                ' existing table that already has every column gets no statement.
                                Sql = ""
                            End If
                        End If
                        ' Statements go one per table through EjecutarSql, with False as the
                        ' second argument, before the next table is checked.
                        If Sql <> "" Then _db.EjecutarSql(Sql, False)
                        Sql = ""
                        ClaveTabla = ""
                        Existecampo_SqlFinal = ""
                    End If

                    If ExisteTabla(Original_BaseDatos, Original_Propietario, TablaMia) Then
                        EsCreateTable = False
                        ' The missing columns of an existing table are gathered into one ALTER
                        ' TABLE ... ADD list, and Mis_Campos holds the current columns for the
                        ' comparison.
                        Sql = "ALTER TABLE " & TablaMia & " ADD "
                        Mis_Campos = _db.DimeSchemaTable("SELECT * FROM " & TablaMia)

                    Else
                        EsCreateTable = True
                        ' The empty parentheses are the starting text passed to
                        ' __CreateTable_NuevoCampo for the first column.
                        Sql = "CREATE TABLE " & TablaMia & "()"
                    End If
                End If

                If EsCreateTable Then
                    ' IsKey is text read from the XML and is converted to Boolean here. Key names
                    ' are joined with commas in ordinal order.
                    If rowAdding.Item("IsKey") Then
                        '2/2/2022: si ya hay claveTable => insertamos una coma (no es el primer campo clave)
                        If ClaveTabla <> "" Then ClaveTabla &= ","
                        ClaveTabla = ClaveTabla & CampoMio
                    End If
                    ' Nullability, type name and size are passed on for each column, while key
                    ' status only feeds ClaveTabla.
                    Sql = __SQL.__CreateTable_NuevoCampo(Sql, CampoMio, rowAdding.Item("AllowDBNull"), rowAdding.Item("DataType").ToString, rowAdding.Item("ColumnSize"), _db.TipoConexion)
                Else
                    'ALTER TABLE...ADD tenemos que ver si existe ya el campo
                    ExisteCampo = False
                    ' For columns added to an existing table, only name and SQL type are written;
                    ' key and nullability from the file are not applied.
                    For Each rowCampos As DataRow In Mis_Campos.Rows
                        ' Names are compared upper-cased, so a column that differs only in case
                        ' counts as already present.
                        If rowCampos.Item("ColumnName").ToString.ToUpper = CampoMio.ToUpper Then ExisteCampo = True
                    Next
                    If Not ExisteCampo Then
                        If Existecampo_SqlFinal <> "" Then Existecampo_SqlFinal = Existecampo_SqlFinal & ","
                        'modificacion 16/9/2013
                        Dim nMax As Integer = rowAdding.Item("ColumnSize")
                        ' Files written by SCH_GenerarSchema have no NumericPrecision or
                        ' NumericScale columns, so both values are 0 for such files.
                        Dim precision As Integer = If(Schema.Columns.Contains("NumericPrecision"), rowAdding.Item("NumericPrecision"), 0)
                        Dim escala As Integer = If(Schema.Columns.Contains("NumericScale"), rowAdding.Item("NumericScale"), 0)
                        Dim tipoString As String = rowAdding.Item("DataType").ToString
                        Dim tipo As Datos.TiposBasicos = Datos.TiposBasicos.Otro
                        ' TipoSqlDadoDataType receives the .NET type name, size, precision, scale
                        ' and the Oracle flag, and returns the SQL type text appended after the
                        ' column name.
                        TipoEnSql = Datos.TipoSqlDadoDataType(tipoString, nMax, precision, escala, EsOracle, tipo)
                        Existecampo_SqlFinal &= CampoMio & " " & TipoEnSql
                    End If
                End If
                TablaAnterior = TablaMia
            Next
            ' After the loop, the last table is still pending and is flushed under the same rules
            ' used inside the loop.
            If Sql <> "" Then
                If EsCreateTable And ClaveTabla <> "" Then
                    Sql = Sql.Substring(0, Sql.Length - 1)
                    Sql = Sql & ",CONSTRAINT PK_" & TablaAnterior & " PRIMARY KEY(" & ClaveTabla & "))"
                ElseIf Not EsCreateTable Then
                    If Existecampo_SqlFinal <> "" Then
                        Sql = Sql & Existecampo_SqlFinal
                    Else
                        Sql = ""
                    End If
                End If
                If Sql <> "" Then _db.EjecutarSql(Sql, False)
                Sql = ""
                ClaveTabla = ""
                Existecampo_SqlFinal = ""
            End If
            ' True is returned whenever the loop finishes without an exception.
            Return True
        End Function


        '==================================================================================================================
        Public Function IS_BaseDatosActual(Optional ByRef respPropietario As String = "") As String
            ' This reads the catalog and schema of one row of INFORMATION_SCHEMA.TABLES. On SQL
            ' Server that view covers the current database.
            Dim sql As String = "SELECT TOP 1 TABLE_CATALOG,TABLE_SCHEMA FROM INFORMATION_SCHEMA.TABLES"
            ' TOP is SQL Server's: on the other engines the current database is the connection's own.
            If _db.TipoConexion <> TiposConexion.SQL AndAlso _db.TipoConexion <> TiposConexion.StrWS Then Return Database
            Dim d() As Object
            ' When d is Nothing, the function returns an empty name and leaves respPropietario
            ' unchanged.
            d = _db.DimeValorCampos(sql)
            If d Is Nothing Then Return ""
            respPropietario = d(1).ToString
            Return d(0).ToString
        End Function
        '==================================================================================================================
        Public Function IS_ExisteVista(ByVal nombreVista As String, Optional ByRef Base As String = "", Optional ByRef Propietario As String = "", _
                                      Optional ByRef respInstruccionSql As String = "") As Boolean
            'si en la BD no podemos introducir parámetros en sql de Ado devuelve False
            Dim campos As String = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME,VIEW_DEFINITION"
            ' The name filters are built as literal text through PonComillas, not as ADO
            ' parameters. An empty Base or Propietario leaves that filter out.
            Dim sqlprocesos As String = "SELECT " & campos & " FROM INFORMATION_SCHEMA.VIEWS"
            sqlprocesos = sqlprocesos & " WHERE TABLE_NAME=" & _db.SQL.PonComillas(nombreVista)
            If Base <> "" Then sqlprocesos = sqlprocesos & " AND TABLE_CATALOG=" & _db.SQL.PonComillas(Base)
            If Propietario <> "" Then sqlprocesos = sqlprocesos & " AND TABLE_SCHEMA=" & _db.SQL.PonComillas(Propietario)
            Dim d() As Object
            ' Only the first matching row is used. On success, Base and Propietario are replaced
            ' with the catalog and schema found, and respInstruccionSql gets the fourth field,
            ' VIEW_DEFINITION.
            d = _db.DimeValorCampos(sqlprocesos)
            ' When nothing matches, the ByRef arguments keep the caller's values.
            If d Is Nothing Then
                Return False
            End If
            Base = d(0).ToString
            Propietario = d(1).ToString
            respInstruccionSql = d(3).ToString
            Return True
        End Function
    End Class
#End Region


End Class
