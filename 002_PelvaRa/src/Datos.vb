''' <summary>
''' Maintains a data dictionary in three tables, ZA_TABLAS, ZA_VISTAS and ZA_COLUMNAS, which
''' describe the tables, views and columns of the connected database. Loading reads the catalog
''' (INFORMATION_SCHEMA, or sqlite_master on SQLite), inserts one row per table or view, and for
''' each table row inserted reads its column schema into ZA_COLUMNAS. ComprobarTablasDiccionario
''' declares and checks the three tables themselves, BorrarDiccionario empties them, and the XML
''' routines copy their contents to and from a file. ComprobarEstructura works the other way,
''' rebuilding a structure description from the stored rows and passing it to the structure checker.
''' Throughout, a BASE or PROPIETARIO of "*" stands for the connected database or for no owner.
''' </summary>
Public Class Datos

    Public Class DB

        Public Class DiccionarioOld

            ''' <summary>
            ''' Fills ZA_TABLAS (Tipo_TV "T") or ZA_VISTAS ("V") from the catalog and, for each
            ''' table row inserted, loads its columns through BD_CargarCampos. Returns True on
            ''' success, on an empty catalog and even when some inserts fail. Returns False only for
            ''' an unknown type or an exception, which is shown to the user.
            ''' </summary>
            Public Shared Function BD_CargarTablasAlDiccionario(ByRef StrDB As MITEVEX.__DB, Tipo_TV As String,
                                                                Optional ByRef TSPB As ToolStripProgressBar = Nothing) As Boolean
                Try
                    Dim Where = ""
                    Dim Campos = ""
                    Dim From = ""
                    Dim Tabla = ""
                    Dim CampoTabla = ""
                    Dim Sql = ""
                    Dim Base = StrDB.Info.Database
                    Dim DT As DataTable
                    ' Each case sets the catalog columns to read, their source, and the target
                    ' dictionary table with its name column. Only "T" sets a TABLE_TYPE filter,
                    ' because INFORMATION_SCHEMA.TABLES lists views as well as base tables.
                    Select Case Tipo_TV
                        Case "T"
                            Where = "BASE TABLE"
                            Campos = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME"
                            From = "INFORMATION_SCHEMA.TABLES"
                            Tabla = "ZA_TABLAS"
                            CampoTabla = "TABLA"
                        Case "V"
                            Campos = "TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME,VIEW_DEFINITION"
                            From = "INFORMATION_SCHEMA.VIEWS"
                            Tabla = "ZA_VISTAS"
                            CampoTabla = "VISTA"
                        Case Else
                            MsgBox("Tipo incorrecto")
                            Return False
                    End Select
                    ' MySQL/MariaDB: el catálogo es siempre def, la base es TABLE_SCHEMA (sin propietario) y
                    ' INFORMATION_SCHEMA lista todas las bases: sólo la conectada, como en SQL Server
                    If StrDB.TipoConexion = MITEVEX.__DB.TiposConexion.MySql Then Campos = Campos.Replace("TABLE_CATALOG,TABLE_SCHEMA", "TABLE_SCHEMA,''") : From &= " WHERE TABLE_SCHEMA=DATABASE()"
                    ' SQLite no tiene INFORMATION_SCHEMA: sus tablas y vistas están en sqlite_master (sin catálogo ni propietario)
                    If StrDB.TipoConexion = MITEVEX.__DB.TiposConexion.SQLite Then
                        ' Columns are aliased to the INFORMATION_SCHEMA names so the ORDER BY
                        ' added below still resolves. Views also read their CREATE text from the
                        ' sql column, which becomes column 3 and is stored as I_SQL.
                        Campos = "'' AS TABLE_CATALOG,'' AS TABLE_SCHEMA,name AS TABLE_NAME" & If(Tipo_TV = "V", ",sql", "")
                        From = If(Tipo_TV = "V", "sqlite_master WHERE type='view'", "sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%'")
                        ' sqlite_master has no TABLE_TYPE column, so the type filter is dropped;
                        ' the type test lives in From instead.
                        Where = ""
                    End If
                    Sql = "SELECT " & Campos & " FROM " & From
                    ' The filter joins with AND when the MySQL branch has already put a WHERE into
                    ' From. For a MySQL table load the statement becomes SELECT
                    ' TABLE_SCHEMA,'',TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE
                    ' TABLE_SCHEMA=DATABASE() AND TABLE_TYPE='BASE TABLE' ORDER BY
                    ' TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME.
                    If Where <> "" Then Sql &= If(From.Contains(" WHERE "), " AND", " WHERE") & " TABLE_TYPE='" & Where & "'"
                    Sql &= " ORDER BY TABLE_CATALOG,TABLE_SCHEMA,TABLE_NAME"
                    DT = StrDB.DataTable(Sql)
                    ' An empty catalog is not an error: nothing is inserted and no message is
                    ' shown.
                    If DT Is Nothing OrElse DT.Rows.Count = 0 Then Return True

                    Dim Insertados = 0
                    Dim Anomalias = 0
                    If TSPB IsNot Nothing Then
                        TSPB.Visible = True
                        TSPB.Maximum = DT.Rows.Count
                    End If
                    For Each DR As DataRow In DT.Rows
                        ' The bar shows the count of rows inserted or failed before this one.
                        ' Skipped system tables do not advance it.
                        If TSPB IsNot Nothing Then TSPB.Value = Insertados + Anomalias
                        ' The statement starts with empty column and value lists, and each
                        ' ColocarCampoINSERT call adds one pair. In this class the final flag is
                        ' True for text values and False for numeric ones.
                        Sql = "INSERT INTO " & Tabla & " () VALUES ()"
                        Dim s0 As String = DR.Item(0).ToString
                        ' Column 0 is the catalog on SQL Server, the schema on MySQL and empty on
                        ' SQLite. It is stored as "*" when empty or equal to the connected
                        ' database, so dbo.Clientes in the current SQL Server database becomes
                        ' BASE "*", PROPIETARIO "dbo".
                        If s0 = "" Or s0 = Base Then s0 = "*"
                        Dim s1 As String = DR.Item(1).ToString
                        ' MySQL and SQLite always get PROPIETARIO "*", because their column 1 is
                        ' an empty literal.
                        If s1 = "" Then s1 = "*"
                        Dim s2 As String = DR.Item(2).ToString
                        ' The check ignores case. Skipped rows count neither as inserted nor as
                        ' anomalies.
                        Select Case s2.ToUpper
                            Case "DTPROPERTIES", "SYSDIAGRAMS"
                                Continue For
                        End Select
                        Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "BASE", s0, True)
                        Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "PROPIETARIO", s1, True)
                        Sql = StrDB.SQL.ColocarCampoINSERT(Sql, CampoTabla, s2, True)
                        ' Only view queries have a fourth column, the view definition text.
                        If Tipo_TV = "V" Then Sql = StrDB.SQL.ColocarCampoINSERT(Sql, "I_SQL", DR.Item(3).ToString, True)
                        ' A positive affected-row count counts as inserted. Any other result is
                        ' counted as an anomaly and the loop goes on.
                        If StrDB.EjecutarSql(Sql) > 0 Then
                            Insertados += 1
                            ' Columns are loaded only for tables whose row went in. The call
                            ' passes the same "*"-encoded BASE and PROPIETARIO, so ZA_COLUMNAS
                            ' rows match their ZA_TABLAS row; its result is ignored.
                            If Tipo_TV = "T" Then BD_CargarCampos(StrDB, s0, s1, s2)
                        Else
                            Anomalias += 1
                        End If
                    Next
                    If TSPB IsNot Nothing Then TSPB.Visible = False
                    ' Only the inserted count and the type letter are reported; anomalies are not
                    ' shown.
                    MsgBox(Insertados & " REGISTROS INSERTADOS" & vbCrLf & Tipo_TV)

                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Reads the column schema of one table and writes one ZA_COLUMNAS row per column. BASE
            ''' and PROPIETARIO are stored exactly as received, including "*". A failed insert shows
            ''' the statement and the loop goes on.
            ''' </summary>
            Private Shared Function BD_CargarCampos(ByRef StrDB As MITEVEX.__DB, Base As String,
                                               Propietario As String, Tabla As String) As Boolean
                Try
                    ' Builds a quoted name. For example, Base "*", Propietario "dbo", Tabla
                    ' "Clientes" gives SELECT * FROM "dbo"."Clientes", and Base "Ventas" prefixes
                    ' "Ventas". to it.
                    Dim SQL = """" & Propietario & """.""" & Tabla & """"
                    Select Case Base
                        Case "*" : 'vacio
                        Case Else : SQL = """" & Base & """." & SQL
                    End Select
                    ' Sin propietario ("*", MySQL/MariaDB) basta el nombre de la tabla
                    If Propietario = "*" Then SQL = Tabla
                    SQL = "SELECT * FROM " & SQL
                    ' Each row of the returned schema table describes one column of the queried
                    ' table.
                    Dim DTE As DataTable = StrDB.DimeSchemaTable(SQL)
                    For Each DRE As DataRow In DTE.Rows
                        SQL = "INSERT INTO ZA_COLUMNAS () VALUES ()"
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "BASE", Base, True)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "PROPIETARIO", Propietario, True)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "TABLA", Tabla, True)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "CAMPO", DRE.Item("ColumnName").ToString, True)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ORDEN", DRE.Item("ColumnOrdinal").ToString, False)
                        ' In VB, CBool("True") converted by CInt gives -1 and "False" gives 0.
                        ' Math.Abs and Format turn these into "1" or "0" for the BIT field; the
                        ' same pattern is used for the other flags.
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ES_CLAVE", Format(Math.Abs(CInt(CBool(DRE.Item("IsKey").ToString))), ""), False)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ES_UNICO", Format(Math.Abs(CInt(CBool(DRE.Item("IsUnique").ToString))), ""), False)
                        Select Case StrDB.TipoConexion
                            ' OLEDB schemas flag identity columns as IsIdentity, while the other
                            ' providers use IsAutoIncrement.
                            Case MITEVEX.__DB.TiposConexion.OLEDB
                                SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ES_IDENTIDAD", Format(Math.Abs(CInt(CBool(DRE.Item("IsIdentity").ToString))), ""), False)
                            Case Else
                                Try
                                    SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ES_IDENTIDAD", Format(Math.Abs(CInt(CBool(DRE.Item("IsAutoIncrement").ToString))), ""), False)
                                Catch ex As Exception
                                    ' When IsAutoIncrement is absent or cannot be read as a
                                    ' Boolean, the column is recorded as not identity.
                                    SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ES_IDENTIDAD", "0", False)
                                End Try
                        End Select
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ADMITE_NULOS", Format(Math.Abs(CInt(CBool(DRE.Item("AllowDBNull").ToString))), ""), False)
                        ' El esquema de MySQL no tiene DataTypeName: el tipo del proveedor (como en EVROLIN.__Diccionario) con su nombre SQL
                        Dim TipoDato As String = If(DRE.Table.Columns.Contains("DataTypeName"), DRE.Item("DataTypeName").ToString, CType(DRE.Item("ProviderType"), MySql.Data.MySqlClient.MySqlDbType).ToString.ToLower.Replace("newdecimal", "decimal").Replace("int16", "smallint").Replace("int32", "int").Replace("int64", "bigint"))
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "TIPO", TipoDato, True)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "LONGITUD", DRE.Item("ColumnSize").ToString, False)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "PRECIS", DRE.Item("NumericPrecision").ToString, False)
                        SQL = StrDB.SQL.ColocarCampoINSERT(SQL, "ESCALA", DRE.Item("NumericScale").ToString, False)
                        If StrDB.EjecutarSql(SQL) = 0 Then
                            MsgBox("Error grabando" & vbCrLf & SQL)
                        End If
                    Next
                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Reads all three dictionary tables into one DataSet, each under its own table name,
            ''' and writes that set to the file. The result is that of the file write.
            ''' </summary>
            Public Shared Function XML_ExportarDiccionario(ByRef StrDB As MITEVEX.__DB, Archivo As String) As Boolean
                Dim DS As New DataSet
                Dim DT0 As DataTable = StrDB.DataTable("SELECT * FROM ZA_TABLAS", DS, "ZA_TABLAS")
                Dim DT1 As DataTable = StrDB.DataTable("SELECT * FROM ZA_VISTAS", DS, "ZA_VISTAS")
                Dim DT2 As DataTable = StrDB.DataTable("SELECT * FROM ZA_COLUMNAS", DS, "ZA_COLUMNAS")
                Return StrDB.XML_GeneraArchivo(DS, Archivo)
            End Function

            Public Shared Function XML_ImportarDiccionario(db As MITEVEX.__DB, Archivo As String,
                                                           BorrarDiccionarioExistente As Boolean,
                                                           PedirConfirmacionBorrado As Boolean) As Boolean
                ' Makes sure the three dictionary tables exist before rows are deleted or
                ' imported; its result is not checked.
                ComprobarTablasDiccionario(db)
                If BorrarDiccionarioExistente Then
                    ' When the user answers No, existing rows are kept and the import still runs,
                    ' since this result is ignored.
                    BorrarDiccionario(db, PedirConfirmacionBorrado)
                End If
                Return db.XML_ImportarArchivo(Archivo)
            End Function
            ''' <summary>
            ''' Declares the expected layout of the three dictionary tables in the current database
            ''' and has the structure checker compare them against the database. The result is the
            ''' checker's result, or False after a shown exception.
            ''' </summary>
            Public Shared Function ComprobarTablasDiccionario(db As MITEVEX.__DB) As Boolean
                Try
                    Dim db_database = ""
                    Dim db_user = ""
                    ' Base and db_user are passed to every table declaration below.
                    Dim Base = db.Info.IS_BaseDatosActual(db_user)
                    Dim estructura As New EVROLIN.__Estructura
                    Dim Tc = db.TipoConexion
                    ' The key list given here matches the fields declared with a trailing True, so
                    ' each dictionary table is keyed by BASE, PROPIETARIO and its name column or
                    ' columns.
                    With estructura.IncrementarTablas(Base, db_user,
                                                          "ZA_TABLAS", "BASE,PROPIETARIO,TABLA")
                        .IncrementarCampos(Tc, "BASE", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "PROPIETARIO", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "TABLA", "VARCHAR", 50, 0, 0, True)
                        .IncrementarCampos(Tc, "ALIAS", "VARCHAR", 30, 0, 0)
                        .IncrementarCampos(Tc, "TABLA_SCHEMA", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "TIPO", "VARCHAR", 20, 0, 0)
                        .IncrementarCampos(Tc, "DESCRIPCION", "VARCHAR", 70, 0, 0)
                        .IncrementarCampos(Tc, "OBSOLETA", "BIT", 0, 0, 0)
                    End With
                    With estructura.IncrementarTablas(Base, db_user,
                                                              "ZA_VISTAS", "BASE,PROPIETARIO,VISTA")
                        .IncrementarCampos(Tc, "BASE", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "PROPIETARIO", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "VISTA", "VARCHAR", 50, 0, 0, True)
                        .IncrementarCampos(Tc, "ALIAS", "VARCHAR", 30, 0, 0)
                        .IncrementarCampos(Tc, "VISTA_SCHEMA", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "TIPO", "VARCHAR", 20, 0, 0)
                        .IncrementarCampos(Tc, "DESCRIPCION", "VARCHAR", 70, 0, 0)
                        .IncrementarCampos(Tc, "OBSOLETA", "BIT", 0, 0, 0)
                        .IncrementarCampos(Tc, "I_SQL", "TEXT", 0, 0, 0)
                    End With
                    With estructura.IncrementarTablas(Base, db_user,
                                                              "ZA_COLUMNAS", "BASE,PROPIETARIO,TABLA,CAMPO")
                        .IncrementarCampos(Tc, "BASE", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "PROPIETARIO", "VARCHAR", 30, 0, 0, True)
                        .IncrementarCampos(Tc, "TABLA", "VARCHAR", 50, 0, 0, True)
                        .IncrementarCampos(Tc, "CAMPO", "VARCHAR", 50, 0, 0, True)
                        .IncrementarCampos(Tc, "ORDEN", "INT", 0, 0, 0)
                        .IncrementarCampos(Tc, "NOMBRE", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "DESCRIPCION", "VARCHAR", 70, 0, 0)
                        .IncrementarCampos(Tc, "ES_CLAVE", "BIT", 0, 0, 0)
                        .IncrementarCampos(Tc, "ES_UNICO", "BIT", 0, 0, 0)
                        .IncrementarCampos(Tc, "ES_IDENTIDAD", "BIT", 0, 0, 0)
                        .IncrementarCampos(Tc, "VALOR_DEFECTO", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "ORI_BASE", "VARCHAR", 30, 0, 0)
                        .IncrementarCampos(Tc, "ORI_PROPIETARIO", "VARCHAR", 30, 0, 0)
                        .IncrementarCampos(Tc, "ORI_TABLA", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "ORI_CAMPO", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "ORI_CAMPO_DESCR", "VARCHAR", 50, 0, 0)
                        .IncrementarCampos(Tc, "ORI_FILTRO", "VARCHAR", 100, 0, 0)
                        .IncrementarCampos(Tc, "ADMITE_NULOS", "BIT", 0, 0, 0)
                        .IncrementarCampos(Tc, "TIPO", "VARCHAR", 12, 0, 0)
                        .IncrementarCampos(Tc, "LONGITUD", "INT", 0, 0, 0)
                        .IncrementarCampos(Tc, "PRECIS", "INT", 0, 0, 0)
                        .IncrementarCampos(Tc, "ESCALA", "INT", 0, 0, 0)
                    End With
                    If estructura.ComprobarEstructura(db) Then Return True
                    Return False
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Empties the three dictionary tables. With Preguntar set, a No answer returns False
            ''' and deletes nothing.
            ''' </summary>
            Public Shared Function BorrarDiccionario(db As MITEVEX.__DB, Optional Preguntar As Boolean = False) As Boolean
                Try
                    If Preguntar = True Then
                        If MsgBox("¿Desea borrar antes el diccionario existente?",
                                  MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False
                    End If
                    Dim SQL As String
                    ' Columns are deleted first, then views, then tables. Affected-row counts are
                    ' ignored, so already empty tables still give True.
                    SQL = "DELETE FROM ZA_COLUMNAS"
                    db.EjecutarSql(SQL)
                    SQL = "DELETE FROM ZA_VISTAS"
                    db.EjecutarSql(SQL)
                    SQL = "DELETE FROM ZA_TABLAS"
                    db.EjecutarSql(SQL)
                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            Public Shared Function W_MostrarPantalla(ByRef StrDb As MITEVEX.__DB) As Boolean
                Try
                    ' The form gets the connection before it is shown modally, and it is disposed
                    ' once the dialog closes.
                    Dim F As New FDatosEstructura : F.StrDB = StrDb
                    F.ShowDialog()
                    F.Dispose()
                    Return True
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Returns the key columns of one dictionary table as a comma-separated list ordered by
            ''' ORDEN. For example, rows CLI_ID (ORDEN 0) and LIN (ORDEN 1) give "CLI_ID,LIN". It
            ''' gives "" when there are no keys or on an error.
            ''' </summary>
            Public Shared Function DimeCamposClave(ByRef StrDB As MITEVEX.__DB,
                                                   Base As String, Propietario As String,
                                                   Tabla As String) As String
                Try
                    Dim SQL = "SELECT CAMPO FROM ZA_COLUMNAS "
                    SQL &= "WHERE BASE=" & StrDB.SQL.PonComillas(Base)
                    SQL &= " AND PROPIETARIO=" & StrDB.SQL.PonComillas(Propietario)
                    SQL &= " AND TABLA=" & StrDB.SQL.PonComillas(Tabla)
                    SQL &= " AND ES_CLAVE=1"
                    SQL &= " ORDER BY ORDEN"
                    Dim DT As DataTable = StrDB.DataTable(SQL)
                    If DT Is Nothing OrElse DT.Rows.Count = 0 Then Return ""
                    Dim Campos = ""
                    For Each DR As DataRow In DT.Rows
                        If Campos <> "" Then Campos &= ","
                        Campos &= DR.Item(0).ToString
                    Next
                    Return Campos
                Catch ex As Exception
                    MITEVEX.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Rebuilds a structure description from the dictionary and hands it to the structure
            ''' checker, returning that result. Errors go into RespError and, when Log is given, are
            ''' appended to Log.
            ''' </summary>
            Public Shared Function ComprobarEstructura(ByRef StrDB As MITEVEX.__DB,
                                                       Optional ByRef RespError As String = "",
                                                       Optional ByRef Log() As String = Nothing) As Boolean
                Try
                    Dim StrErr = ""
                    Dim Base = StrDB.Info.Database
                    Dim SQL = "SELECT * FROM ZA_TABLAS"
                    Dim DT = StrDB.DataTable(SQL)
                    ' With no table rows the prefixed message is set and False is returned. The
                    ' Finally block then still adds it to Log.
                    If DT Is Nothing OrElse DT.Rows.Count = 0 Then RespError = "No hay tablas " & RespError : Return False
                    Dim Est As New EVROLIN.__Estructura
                    For Each DR As DataRow In DT.Rows
                        Dim Base_Dic = DR.Item("BASE").ToString
                        Dim P_Base = Base_Dic
                        Select Case P_Base
                            ' "*" becomes the connected database for the structure. Dictionary
                            ' lookups keep using the stored "*" value.
                            Case "*" : P_Base = Base
                        End Select
                        Dim Propietario = DR.Item("PROPIETARIO").ToString
                        Dim Tabla = DR.Item("TABLA").ToString
                        Dim Tabla_schema = DR.Item("TABLA_SCHEMA").ToString
                        ' TABLA_SCHEMA names the dictionary entry whose keys and columns are used.
                        ' The structure table is still declared under TABLA, so one entry can
                        ' reuse another table's column list.
                        If Tabla_schema = "" Then Tabla_schema = Tabla
                        Dim Campos = DimeCamposClave(StrDB, Base_Dic, Propietario, Tabla_schema)
                        ' An owner of "*" is passed as empty.
                        Dim Tv = Est.IncrementarTablas(P_Base, If(Propietario = "*", "", Propietario), Tabla, Campos, "", Log)
                        SQL = "SELECT * FROM ZA_COLUMNAS WHERE BASE=" & StrDB.SQL.PonComillas(Base_Dic)
                        SQL &= "  AND PROPIETARIO=" & StrDB.SQL.PonComillas(Propietario)
                        SQL &= " AND TABLA=" & StrDB.SQL.PonComillas(Tabla_schema)
                        SQL &= " ORDER BY ORDEN"
                        Dim DTC = StrDB.DataTable(SQL)
                        ' A table with no column rows stays declared with no fields. Any pending
                        ' RespError is moved into Log and cleared, so it is not logged twice.
                        If DTC Is Nothing OrElse DTC.Rows.Count = 0 Then
                            If RespError <> "" Then
                                If Log IsNot Nothing Then
                                    EVROLIN.Datos.Array_Incrementar(Log, RespError)
                                    RespError = ""
                                End If
                            End If
                            Continue For
                        End If
                        For Each DRC As DataRow In DTC.Rows
                            Dim Campo = DRC.Item("CAMPO").ToString
                            Dim Tipo = DRC.Item("TIPO").ToString.ToUpper
                            Dim Longitud = StrDB.A_Integer(DRC.Item("LONGITUD"))
                            Dim Precis = StrDB.A_Integer(DRC.Item("PRECIS"))
                            Dim Escala = StrDB.A_Integer(DRC.Item("ESCALA"))
                            Dim Es_Clave = StrDB.A_Boolean(DRC.Item("ES_CLAVE"))
                            Dim Valor_Defecto = DRC.Item("VALOR_DEFECTO").ToString
                            Dim Admite_Nulos = StrDB.A_Boolean(DRC.Item("ADMITE_NULOS"))
                            Dim Es_Identidad = StrDB.A_Boolean(DRC.Item("ES_IDENTIDAD"))
                            ' Stored values are converted with the connection's helpers before
                            ' each field is declared, in ORDEN order.
                            Tv.IncrementarCampos(StrDB.TipoConexion, Campo, Tipo, Longitud, Precis, Escala,
                                            Es_Clave, Valor_Defecto,
                                            Admite_Nulos, Es_Identidad)
                        Next
                    Next
                    SQL = "SELECT * FROM ZA_VISTAS"
                    DT = StrDB.DataTable(SQL)
                    ' Views are optional: an empty ZA_VISTAS adds nothing. A view's BASE "*" maps
                    ' to the connected database and PROPIETARIO "*" maps to empty.
                    If Not (DT Is Nothing OrElse DT.Rows.Count = 0) Then
                        For Each DR As DataRow In DT.Rows
                            Dim P_Base = DR.Item("BASE").ToString
                            Select Case P_Base
                                Case "*" : P_Base = Base
                            End Select
                            Dim P_Propietario = DR.Item("PROPIETARIO").ToString
                            If P_Propietario = "*" Then P_Propietario = ""
                            Dim P_Vista = DR.Item("VISTA").ToString
                            Dim SqlV = DR.Item("I_SQL").ToString
                            Dim Descripcion = DR.Item("DESCRIPCION").ToString
                            Est.IncrementarVistas(P_Base, P_Propietario, P_Vista, SqlV, Descripcion)
                        Next
                    End If
                    Return Est.ComprobarEstructura(StrDB, Log)
                Catch ex As Exception
                    ' The full exception text becomes RespError, and the Finally block adds it to
                    ' Log.
                    RespError = ex.ToString
                    Return False
                Finally
                    ' This runs on every exit, so a non-empty RespError passed in by the caller is
                    ' also logged unless it was already cleared above.
                    If RespError <> "" Then
                        If Log IsNot Nothing Then EVROLIN.Datos.Array_Incrementar(Log, RespError)
                    End If
                End Try
            End Function

        End Class

    End Class

End Class
