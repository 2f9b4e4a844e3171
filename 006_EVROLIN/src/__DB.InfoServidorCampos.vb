' Reads database and server metadata for the enclosing `__DB` object. It checks stored procedures
' through INFORMATION_SCHEMA, queries SQL Server system views and @@ functions, reads key and
' column lists from provider schema tables, formats values by column type, and builds field
' definitions from a data dictionary. Every query goes through helpers on `_db`
' (`DimeValorCampos`, `DimeValorCampo`, `DataTable`, `DimeSchemaTable`), which give Nothing when
' there is no result; most methods here pass that on as Nothing, False, 0 or -1.
' `SqlServer_iVersion` and `EsClave` keep Static caches between calls on the same instance. Option
' Compare Text makes `=`, `<>`, `Select Case` and `InStr` on strings ignore case throughout the
' file.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports System.Data.OracleClient
Imports STD
Imports TallaVik

Partial Public Class __DB


    Partial Public Class __Info

        ''' <summary>
        ''' Looks up a stored procedure by name in INFORMATION_SCHEMA.ROUTINES. An empty Base or
        ''' Propietario adds no catalog or schema filter. On a match, Base, Propietario and
        ''' respInstruccionSql are written back through ByRef with the row's catalog, schema and
        ''' definition, so the caller learns where the procedure was found. It returns False when
        ''' `DimeValorCampos` gives Nothing.
        ''' </summary>
        Public Function IS_ExisteProcedimiento(nombreProcedimiento As String, Optional ByRef Base As String = "", Optional ByRef Propietario As String = "", Optional ByRef respInstruccionSql As String = "") As Boolean

            ' http://www.w3schools.com/sql/sql_view.asp

            Dim Resp As Boolean
            Dim Instrucc As String
            Dim col As String
            Dim Valores() As Object

            ' The column order fixes the indexes read below: 0 is the catalog, 1 the schema and 3
            ' the definition. Index 2, the name, is fetched but never read.
            col = "ROUTINE_CATALOG" _
             & ",ROUTINE_SCHEMA" _
             & ",ROUTINE_NAME" _
             & ",ROUTINE_DEFINITION" _
             & ""

            Instrucc = "SELECT " & col & " FROM INFORMATION_SCHEMA.ROUTINES"
            Instrucc = Instrucc & " WHERE ROUTINE_NAME=" & _db.SQL.PonComillas(nombreProcedimiento)
            Instrucc = Instrucc & " AND ROUTINE_TYPE='PROCEDURE'"

            If Base <> "" Then
                Instrucc = Instrucc & " AND ROUTINE_CATALOG=" & _db.SQL.PonComillas(Base)
            End If

            If Propietario <> "" Then
                Instrucc = Instrucc & " AND ROUTINE_SCHEMA=" & _db.SQL.PonComillas(Propietario)
            End If

            Valores = _db.DimeValorCampos(Instrucc)

            If Valores Is Nothing Then Return False
            ' These overwrite the caller's filter values. When no filter was given and several
            ' schemas hold the name, the values come from whichever row `DimeValorCampos` returns.
            Base = Valores(0).ToString
            Propietario = Valores(1).ToString
            respInstruccionSql = Valores(3).ToString

            Resp = True

            Return Resp
        End Function


        Public Function ServerVersion() As String
            ' Each provider's connection object reports its own ServerVersion string. StrWS has
            ' none, so it uses the parsed number from `SqlServer_iVersion`, e.g. "2019". Any other
            ' connection type gives "".
            Select Case _db.TipoConexion
                Case TiposConexion.OleDB
                    ServerVersion = _db.ConectarOleDb.ServerVersion
                Case TiposConexion.SQL
                    ServerVersion = _db.ConectarSql.ServerVersion
                Case TiposConexion.ODBC
                    ServerVersion = _db.ConectarOdbc.ServerVersion
                Case TiposConexion.MySql
                    ServerVersion = _db.ConectarMysql.ServerVersion
                Case TiposConexion.Oracle
                    ServerVersion = _db.ConectarOracle.ServerVersion
                Case TiposConexion.StrWS
                    ServerVersion = SqlServer_iVersion.ToString
                Case TiposConexion.SQLite
                    ServerVersion = _db.ConectarSQLite.ServerVersion
                Case Else
                    ServerVersion = ""
            End Select
        End Function
        ''' <summary>
        ''' Counts the sessions in sys.sysprocesses that are attached to a database (dbid &gt; 0). A
        ''' non-empty BaseDatos limits the count to that database name. It returns 0 when no value
        ''' comes back, so a failed query looks the same as no connections.
        ''' </summary>
        Public Function SqlServer_Pool_NumeroConexiones(Optional BaseDatos As String = "") As Integer
            Dim Instrucc As String
            Dim Valores() As Object

            Instrucc = "SELECT count(dbid) as NoOfConnections"
            Instrucc = Instrucc & " FROM sys.sysprocesses "
            Instrucc = Instrucc & " WHERE dbid > 0 "
            If BaseDatos <> "" Then
                Instrucc = Instrucc & " AND db_name(dbid) = " & BaseDatos.SQL_EntreComillas("'")
            End If

            Valores = _db.DimeValorCampos(Instrucc)
            If Valores IsNot Nothing Then
                Return __A_Integer(Valores(0))
            Else
                Return 0
            End If
        End Function
        ''' <summary>
        ''' Returns Nothing without querying when `_db.Conectar` is False. The True option reads
        ''' every entry in master..sysdatabases; otherwise the names come from
        ''' INFORMATION_SCHEMA.SCHEMATA. Either way the column is aliased Base, and DISTINCT
        ''' collapses repeated names.
        ''' </summary>
        Public Function SqlServer_ListaBasesDatos_DT(Optional TambienLasQueNoTengoAcceso As Boolean = False) As DataTable
            Dim Instrucc As String

            If _db.Conectar Then
                If TambienLasQueNoTengoAcceso Then
                    Instrucc = "SELECT DISTINCT Name Base FROM master..sysdatabases ORDER BY Name"
                Else
                    Instrucc = "SELECT DISTINCT CATALOG_NAME Base FROM INFORMATION_SCHEMA.SCHEMATA ORDER BY CATALOG_NAME"
                End If
                Return _db.DataTable(Instrucc)
            Else
                Return Nothing
            End If
        End Function
        Public Function SqlServer_ExisteBaseDatos(NombreBaseDatos As String) As Boolean
            Dim Instrucc As String
            Dim Valores() As Object

            ' Single quotes are doubled so that a name like O'Brien becomes 'O''Brien' inside the
            ' literal. Any returned row counts as existing.
            Instrucc = "SELECT * FROM master..sysdatabases WHERE Name = '" & Replace(NombreBaseDatos, "'", "''") & "'"
            Valores = _db.DimeValorCampos(Instrucc)
            If Valores Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Function
        ''' <summary>
        ''' Copies the first column of the database list into a string array, growing it by one with
        ''' ReDim Preserve for each row. With zero rows, vector is never dimensioned, so the result
        ''' is Nothing, the same as a failed query.
        ''' </summary>
        Public Function SqlServer_ListaBasesDatos(Optional TambienLasQueNoTengoAcceso As Boolean = False) As String()
            Dim Dt As DataTable
            Dim vector() As String
            Dim i As Integer

            Dt = SqlServer_ListaBasesDatos_DT(TambienLasQueNoTengoAcceso)
            If Dt IsNot Nothing Then
                vector = Nothing
                For Each Dr As DataRow In Dt.Rows
                    ReDim Preserve vector(i)
                    vector(i) = Dr(0).ToString
                    i += 1
                Next
                Return vector
            Else
                Return Nothing
            End If
        End Function
        Public Function SqlServer_Servidor() As String
            ' The five methods below each read a single server value through `DimeValorCampo` and
            ' return it as text.
            Return _db.DimeValorCampo("SELECT @@SERVERNAME")
        End Function
        Public Function SqlServer_Version() As String
            Return _db.DimeValorCampo("SELECT @@VERSION")
        End Function
        Public Function SqlServer_Servicio() As String
            Return _db.DimeValorCampo("SELECT @@SERVICENAME")
        End Function
        Public Function SqlServer_Lenguaje() As String
            Return _db.DimeValorCampo("SELECT @@LANGUAGE")
        End Function
        Public Function SqlServer_Usuario() As String
            Return _db.DimeValorCampo("SELECT USER")
        End Function
        Public Function SqlServer_SPID_string() As String
            Return _db.DimeValorCampo("SELECT @@SPID")
        End Function
        Public Function SqlServer_SPID() As Integer
            ' Same query as `SqlServer_SPID_string`, converted to Integer with the A_Integer
            ' extension. `SqlServer_Conexiones` compares it with each row's spid.
            Return _db.DimeValorCampo("SELECT @@SPID").A_Integer
        End Function
        ''' <summary>
        ''' Returns -1 when `SqlServer_Conexiones` gives no table, so callers can tell a failed
        ''' query apart from zero matching sessions.
        ''' </summary>
        Function SqlServer_ConexionesNumero(Optional UsuarioSql As String = "", Optional BaseDatos As String = "", Optional ExcluirActual As Boolean = False) As Integer
            Dim Dt As DataTable

            Dt = SqlServer_Conexiones(UsuarioSql, BaseDatos, ExcluirActual)
            If Dt Is Nothing Then Return -1
            Return Dt.Rows.Count
        End Function
        ''' <summary>
        ''' Runs sp_who, passing the login name as an argument when one is given, with its quotes
        ''' doubled. The rows for other databases and, if asked, the current session are then
        ''' removed from the table in memory, and the filtered table is returned.
        ''' </summary>
        Function SqlServer_Conexiones(Optional UsuarioSql As String = "", Optional BaseDatos As String = "", Optional ExcluirActual As Boolean = False) As DataTable
            Dim Instrucc As String
            Dim Dt As DataTable
            Dim iSpid As Integer
            Dim Elimino As Boolean

            Instrucc = "EXEC SP_WHO"
            If UsuarioSql <> "" Then
                Instrucc = Instrucc & " '" & Replace(UsuarioSql, "'", "''") & "'"
            End If
            Dt = _db.DataTable(Instrucc)

            If BaseDatos <> "" Or ExcluirActual Then
                If ExcluirActual Then
                    ' The own SPID is only fetched when it is needed for exclusion.
                    iSpid = SqlServer_SPID()
                End If

                If Not Dt Is Nothing Then
                    ' Removing a row while For Each walks Dt.Rows would break the enumeration. So
                    ' each pass removes at most one row, leaves the For loop and starts a new
                    ' scan. The While ends after a full pass removes nothing. For example, with 3
                    ' rows where 2 belong to other databases, it takes 3 passes.
                    While True
                        Elimino = False
                        For Each Dr As DataRow In Dt.Rows
                            If BaseDatos <> "" Then
                                ' The dbname comparison ignores case on both sides. A row from
                                ' another database is removed here before its spid is checked.
                                If Dr("dbname").ToString.ToUpper <> BaseDatos.ToUpper Then
                                    Dt.Rows.Remove(Dr)
                                    Elimino = True
                                    Exit For
                                End If
                            End If

                            If ExcluirActual Then
                                If _db.A_Integer(Dr("spid")) = iSpid Then
                                    Dt.Rows.Remove(Dr)
                                    Elimino = True
                                    Exit For
                                End If
                            End If
                        Next

                        If Not Elimino Then
                            Exit While
                        End If
                    End While

                End If

            End If

            Return Dt
        End Function
        ''' <summary>
        ''' Shared and independent of any connection. It reads the InstalledInstances value from
        ''' HKLM\SOFTWARE\Microsoft\Microsoft SQL Server. If the key is missing, OpenSubKey gives
        ''' Nothing, so GetValue throws and the Catch returns Nothing. If the value is missing,
        ''' GetValue itself gives Nothing.
        ''' </summary>
        Public Shared Function __SqlServer_InstanciasInstaladas() As String()
            ' > https://www.microsoft.com/en-us/sql-server/developer-get-started/csharp/win/step/2.aspx

            Try
                Dim RegKval As String()
                Dim Reg As Microsoft.Win32.RegistryKey

                Reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server", False)
                RegKval = Reg.GetValue("InstalledInstances")
                Reg.Close()

                Return RegKval
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The Static Version is kept across calls on this instance. 0 means not yet known, so a
        ''' failed or non-numeric parse is retried on the next call. Example: "Microsoft SQL Server
        ''' 2019 (RTM)..." is upper-cased, the product text is removed and the rest is trimmed to
        ''' "2019 (RTM)...". The first 4 characters, "2019", give 2019.
        ''' </summary>
        Public Function SqlServer_iVersion() As Integer
            Static Version As Integer
            Dim Texto As String
            Dim Dr As DataRow

            If Version = 0 Then
                Dr = _db.DimeDataRow("SELECT @@VERSION")
                If Not Dr Is Nothing Then
                    Texto = Dr(0).ToString.ToUpper
                    ' String.Replace matches case exactly, which is why the text is upper-cased
                    ' first.
                    Texto = Texto.Replace("MICROSOFT SQL SERVER", "").Trim
                    If Texto.Length > 4 Then
                        Texto = Texto.Substring(0, 4)
                    End If
                    If IsNumeric(Texto) Then
                        Version = CInt(Texto)
                    End If
                End If
            End If

            Return Version
        End Function
        ''' <summary>
        ''' Maps a type name to a basic type by calling `TipoSqlDadoDataType` with zero length,
        ''' precision and scale. The Oracle flag comes from the connection type. Only Tipo, passed
        ''' as the last argument, is used; the returned SQL type text is discarded. The value is
        ''' then formatted by `_db.SQL.FormateaValor`.
        ''' </summary>
        Public Function FormateaValor(TipoCampo As String, Valor As String) As String
            Dim Tipo As TiposBasicos
            Dim EsOracle As Boolean

            EsOracle = False
            If _db.TipoConexion = TiposConexion.Oracle Then
                EsOracle = True
            End If
            TipoSqlDadoDataType(TipoCampo, 0, 0, 0, EsOracle, Tipo)

            Return _db.SQL.FormateaValor(Valor, Tipo)
        End Function
        ''' <summary>
        ''' Gets the column's basic type and length from `DimeDataType`, which uses DT_Schema when
        ''' one is supplied, and hands both back through ByRef. With RecortarTexto, a text or
        ''' Unicode value longer than the column is cut in place, so the caller's Valor changes too.
        ''' Example: length 5 and "ABC  DEF" give "ABC  ", and AplicarTrimEndAlRecortar turns that
        ''' into "ABC".
        ''' </summary>
        Function FormateaValor(Tabla As String, Campo As String, ByRef Valor As String, Optional RecortarTexto As Boolean = False, Optional AplicarTrimEndAlRecortar As Boolean = False, Optional DT_Schema As DataTable = Nothing, Optional ByRef tipoBasico As TiposBasicos = TiposBasicos.Otro, Optional ByRef longitudCampo As Integer = 0) As String
            _db.Info.DimeDataType(Tabla, Campo, tipoBasico, longitudCampo, DT_Schema)
            If RecortarTexto Then
                If tipoBasico = TiposBasicos.Texto OrElse tipoBasico = TiposBasicos.Unicode Then
                    If longitudCampo > 0 Then
                        ' An empty value and the literal NULL, in any case, are never truncated,
                        ' so NULL still reaches the formatter as NULL.
                        If Valor <> "" And Valor.ToUpper <> "NULL" Then
                            If Valor.Length > longitudCampo And longitudCampo > 0 Then
                                Valor = Valor.Substring(0, longitudCampo)
                                If AplicarTrimEndAlRecortar Then
                                    Valor = Valor.TrimEnd
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return _db.SQL.FormateaValor(Valor, tipoBasico)
        End Function
        ''' <summary>
        ''' Resets the count and builds the provider schema table for the query, then reads the keys
        ''' from it. It returns Nothing when no schema is available.
        ''' </summary>
        Function DimeClaves(InstruccionSql As String, Optional ByRef NumeroClaves As Integer = 0) As String()
            Dim Dt As DataTable

            NumeroClaves = 0
            Dt = _db.DimeSchemaTable(InstruccionSql)
            If Not IsNothing(Dt) Then
                Return DimeClaves(Dt, NumeroClaves)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Collects BaseColumnName, not ColumnName, for each schema row flagged IsKey, so an
        ''' aliased key column is reported by its table name. When no key is found, vecClaves is
        ''' never dimensioned, so the result is Nothing and NumeroClaves is 0.
        ''' </summary>
        Function DimeClaves(DtSchema As DataTable, Optional ByRef NumeroClaves As Integer = 0) As String()
            Dim vecClaves() As String
            Dim Fila As DataRow

            'DataRow objeto fila de la tabla
            'Donde tenemos varias columnas basicas y en funcion del driver varias mas
            '       ColumName           Nombre del campo que se está chequeando
            '       ColumnOrdinal       Orden de la columna dentro de la fuente de datos
            '       ColumnSize          El " máximo de caracteres de longitud de columna, utilice el que mas abajo mucho mas
            '       NumericPrecision    Precisión del campo (sobre todo a efectos de campos numéricos)
            '       NumericScale        Decimales que maneja el campo (sobre todo para campos numéricos)
            '       DataType            Tipo de dato que maneja de tipo object 
            '       ProviderType        Tipo de dato nativo del driver
            '       IsLong              Indica si es un campo long o no (generalmente el tipo de dato que permite dicho almacenamiento)
            '       AllowDBNull         Si admite valores nulos el campo
            '       IsReadOnly          Si el campo es de solo lectura
            '       IsRowVersion        Si el campo es o no una versión en cada fila 
            '       IsUnique            Si el campo es único o no (por ejemplo recuperar un código sin repeticiones)
            '       IsKey               Si el campo es clave o no en la tabla
            '       IsAutoIncrement     Si el campo se incrementa automáticamente en las inserciones (CONTADOR) debe ser clave e indexado para esto
            '       BaseCatalogName     Base de datos de la tabla del campo
            '       BaseColumnName      Nombre del campo base en la tabla (porque aqui ColumName puede ser un ALIAS)
            '       BaseSchemaName      Esquema de la tabla
            '       BaseTableName       Tabla a la que pertenece el campo
            '       IsAliased           Si el campo se llama de un modo en la tabla y de otro (Alias) en la consulta
            '       IsExpression        Si el campo es una instrucción aplicada y no el campo en sí
            '       ...                 Y más dependientes del driver en uso

            NumeroClaves = 0
            If Not IsNothing(DtSchema) Then
                vecClaves = Nothing
                For Each Fila In DtSchema.Rows
                    If Fila("IsKey") Then
                        ReDim Preserve vecClaves(NumeroClaves)
                        vecClaves(NumeroClaves) = Fila("BaseColumnName").ToString
                        NumeroClaves += 1
                    End If
                Next

                Return vecClaves
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' The Static cache holds the key list of the last table asked for on this instance. The
        ''' table name comparison ignores case because of Option Compare Text, and asking for
        ''' another table reloads the cache. Keys of the cached table are not re-read later. A table
        ''' without keys always gives False.
        ''' </summary>
        Public Function EsClave(Tabla As String, Campo As String) As Boolean
            Static clavesTabla() As String
            Static tablaClaves As String

            If Tabla = tablaClaves Then
            Else
                clavesTabla = DimeClaves("SELECT * FROM " & Tabla)
                tablaClaves = Tabla
            End If
            If clavesTabla Is Nothing Then Return False
            For Each Item As String In clavesTabla
                If Item.ToUpper = Campo.ToUpper Then
                    Return True
                End If
            Next
            Return False
        End Function
        ''' <summary>
        ''' Text longer than 7 characters that starts with "SELECT " in any case is used as the
        ''' query as given. Anything else is treated as a table name, and a name containing a space
        ''' is wrapped in double quotes, e.g. Mis Datos becomes SELECT * FROM "Mis Datos". The
        ''' result is the provider schema table, one row per column. Empty text gives Nothing.
        ''' </summary>
        Public Function DimeCampos(Tabla_SQL As String) As DataTable
            Dim Instrucc As String

            Instrucc = ""

            If Tabla_SQL.Length > 0 Then
                ' The length must exceed 7, so the bare text "SELECT " is treated as a table name.
                If Tabla_SQL.Length > 7 Then
                    If Tabla_SQL.Substring(0, 7).ToUpper = "SELECT " Then
                        Instrucc = Tabla_SQL
                    End If
                End If
                If Instrucc = "" Then
                    If InStr(Tabla_SQL, " ") > 0 Then
                        Tabla_SQL = """" & Tabla_SQL & """"
                    End If
                    Instrucc = "SELECT * FROM " & Tabla_SQL
                End If
                Return _db.DimeSchemaTable(Instrucc)
            Else
                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Returns the first schema column, the column name, for each field. The array is sized for
        ''' all columns and shrunk only when some were skipped as hidden. If every column is hidden,
        ''' i stays 0 and ReDim Preserve to -1 leaves an empty array. A table with no columns also
        ''' gives an empty array.
        ''' </summary>
        Public Function CamposArray(Tabla As String, Optional IncluirOcultos As Boolean = False) As String()
            Dim DT As DataTable
            Dim i As Integer
            Dim EncontroOcultos As Boolean
            Dim VecCampos() As String
            Dim SaltarLazo As Boolean

            DT = DimeCampos(Tabla)
            If DT Is Nothing Then
                Return Nothing
            Else
                EncontroOcultos = False
                ReDim VecCampos(DT.Rows.Count - 1)
                For Each DR As DataRow In DT.Rows
                    SaltarLazo = False
                    If Not IncluirOcultos Then
                        ' Providers whose schema table has no IsHidden column throw here. The
                        ' exception is swallowed and the field is kept.
                        Try
                            If __A_Boolean(DR("IsHidden")) Then
                                SaltarLazo = True
                                EncontroOcultos = True
                            End If
                        Catch ex As Exception
                        End Try
                    End If

                    If Not SaltarLazo Then
                        VecCampos(i) = DR(0).ToString
                        i += 1
                    End If
                Next
                If EncontroOcultos Then
                    ReDim Preserve VecCampos(i - 1)
                End If
                Return VecCampos
            End If
        End Function
        ''' <summary>
        ''' Joins the column names with commas and skips those named in OmitirCamposSepComas. The
        ''' omit list is upper-cased and wrapped in commas so that only whole names match. Example:
        ''' "ID,Fecha" becomes ",ID,FECHA,"; a column IDX looks for ",IDX,", finds nothing and is
        ''' kept. Entries in the list must have no spaces around the commas. No table gives "".
        ''' </summary>
        Public Function DimeCamposTablaSepComas(Tabla_SQL As String, OmitirCamposSepComas As String) As String
            Dim DT As DataTable
            Dim Campo As String
            Dim sRes As String

            DT = DimeCampos(Tabla_SQL)
            If DT IsNot Nothing Then
                If OmitirCamposSepComas <> "" Then
                    OmitirCamposSepComas = OmitirCamposSepComas.ToUpper
                    OmitirCamposSepComas = "," & OmitirCamposSepComas & ","
                End If

                sRes = ""
                For Each Dr As DataRow In DT.Rows
                    Campo = Dr("ColumnName").ToString
                    If Campo <> "" And OmitirCamposSepComas <> "" Then
                        If InStr(OmitirCamposSepComas, "," & Campo.ToUpper & ",") > 0 Then
                            Campo = ""
                        End If
                    End If
                    If Campo <> "" Then
                        If sRes <> "" Then
                            sRes = sRes & ","
                        End If
                        sRes = sRes & Campo
                    End If
                Next
                Return sRes
            Else
                Return ""
            End If
        End Function
        ''' <summary>
        ''' Builds one DefCampos for each column of the row's table; the row's values are not read.
        ''' Each column is looked up in the data dictionary by table and column name. Without an
        ''' entry, the definition comes from the DataColumn alone. With one, the dictionary's
        ''' attributes are copied and the lookup queries sql and sqlSelectName are derived. A table
        ''' with no columns gives Nothing.
        ''' </summary>
        Default Public Overloads ReadOnly Property CamposDefinicion(DR As DataRow, usarTiposOracle As Boolean) As DefCampos()
            Get

                Dim DT As DataTable = DR.Table
                Dim vecDefinicion() As DefCampos
                Dim CamMax As Integer
                Dim i As Integer
                Dim campo As String
                Dim Descrip As String
                Dim sEsClave As Boolean
                Dim esIdentidad As Boolean
                Dim Precision As Integer
                Dim Longitud As Integer
                Dim esUnico As Boolean
                Dim escala As Integer
                Dim Tipo As String
                Dim AdmiteNulos As Boolean
                Dim Observacion As String
                Dim vecObs() As String
                Dim sSql As String
                Dim Diccionario As __Diccionario.DiccTabla.DiccCampo

                CamMax = DT.Columns.Count

                If CamMax = 0 Then Return Nothing

                ReDim vecDefinicion(CamMax - 1)

                For i = 0 To CamMax - 1
                    campo = DT.Columns(i).ColumnName
                    vecDefinicion(i).campo = campo
                    ' Both branches below overwrite this, so the column-only branch ends up with
                    ' nulls not allowed.
                    vecDefinicion(i).admiteNulos = True
                    Diccionario = Nothing
                    If Not _db.Diccionario Is Nothing Then Diccionario = _db.Diccionario.DimeCampo(DR.Table.TableName, campo)
                    If Diccionario Is Nothing Then
                        ' DataColumn.Caption returns ColumnName when no caption was set, so the
                        ' description is usually the column name.
                        Descrip = DT.Columns(i).Caption
                        If Descrip <> "" Then
                            vecDefinicion(i).descripcion = Descrip
                        End If
                        sEsClave = False
                        esIdentidad = False
                        esUnico = False
                        AdmiteNulos = False
                        Longitud = 0
                        Precision = 0
                        escala = 0
                        Tipo = DT.Columns(i).DataType.ToString
                        vecDefinicion(i).dataType = Tipo
                        ' Without a dictionary entry, the SQL type is derived from the .NET type
                        ' name with zero length, precision and scale. tipoBasico is passed as the
                        ' last argument.
                        vecDefinicion(i).tipoSQL = TipoSqlDadoDataType(Tipo, Longitud, Precision, escala, usarTiposOracle, vecDefinicion(i).tipoBasico)
                        vecDefinicion(i).esClave = sEsClave
                        vecDefinicion(i).esIdentidad = esIdentidad
                        vecDefinicion(i).esUnico = esUnico
                        vecDefinicion(i).admiteNulos = AdmiteNulos
                        vecDefinicion(i).longitud = Longitud
                        vecDefinicion(i).precision = Precision
                        vecDefinicion(i).escala = escala
                        vecDefinicion(i).tab = ""
                        vecDefinicion(i).grupo = ""
                        vecDefinicion(i).sql = ""
                        vecDefinicion(i).sqlSelectName = ""
                        vecDefinicion(i).soloLectura = False
                    Else
                        With Diccionario
                            vecDefinicion(i).titulo = .Titulo
                            vecDefinicion(i).descripcion = .Descripcion
                            vecDefinicion(i).dataType = .Tipo
                            vecDefinicion(i).longitud = .Longitud
                            vecDefinicion(i).precision = .Precision
                            vecDefinicion(i).escala = .Escala
                            vecDefinicion(i).admiteNulos = .AdmiteNulos
                            vecDefinicion(i).esClave = .EsClave
                            vecDefinicion(i).esIdentidad = .EsIdentidad
                            vecDefinicion(i).esUnico = .EsUnico
                            vecDefinicion(i).valoresPosibles = .ValoresPosibles
                            vecDefinicion(i).tipoEditor = .TipoEditor
                            vecDefinicion(i).soloLectura = .SoloLectura
                            vecDefinicion(i).maestroCampoId = .MaestroCampoId
                            vecDefinicion(i).maestroCampoCodigo = .MaestroCampoCodigo
                            vecDefinicion(i).maestroCampoDescripcion = .MaestroCampoDescripcion
                            vecDefinicion(i).maestroTabla = .MaestroTabla
                            vecDefinicion(i).maestroFiltro = .MaestroFiltro
                            vecDefinicion(i).tipoSQL = TipoSqlDadoDataType(.Tipo, .Longitud, .Precision, .Escala, usarTiposOracle, vecDefinicion(i).tipoBasico)
                            vecDefinicion(i).valorDefecto = .ValorDefecto
                            vecDefinicion(i).tab = .Tab
                            vecDefinicion(i).grupo = .Grupo

                            vecDefinicion(i).sql = ""
                            Observacion = .Observacion
                            ' Observacion holds entries separated by ";". An entry that starts
                            ' with "SQL=" (in any case) sets the query, and a later entry replaces
                            ' an earlier one. The entry must be longer than 5 characters, except
                            ' "SQL=.", so "SQL=x" is ignored. Example: "SQL=SELECT 1;X" gives "SELECT 1".
                            If Observacion <> "" Then
                                vecObs = Observacion.Split(";")
                                For Each Sec As String In vecObs
                                    If Sec <> "" Then
                                        ' The length test guards Substring(0, 4): any entry that
                                        ' gets this far has at least 5 characters.
                                        If Sec.Length > 5 OrElse Sec.ToUpper = "SQL=." Then
                                            If Sec.Substring(0, 4).ToUpper = "SQL=" Then
                                                Sec = Sec.Substring(4)
                                                vecDefinicion(i).sql = Sec
                                            End If
                                        End If
                                    End If
                                Next
                            End If

                            ' An explicit SQL=. means no list query at all: sql is cleared, and
                            ' the ElseIf that would build one from the master table is skipped.
                            If vecDefinicion(i).sql = "." Then
                                vecDefinicion(i).sql = ""
                            ElseIf vecDefinicion(i).sql = "" And .MaestroTabla <> "" And (.MaestroCampoId <> "" Or .MaestroCampoCodigo <> "") Then
                                sSql = "SELECT "
                                If .MaestroCampoCodigo <> "" Then
                                    sSql &= .MaestroCampoCodigo
                                Else
                                    sSql &= .MaestroCampoId
                                End If

                                ' Pondremos la Descripción
                                If .MaestroCampoDescripcion <> "" Then
                                    sSql &= "," & .MaestroCampoDescripcion
                                End If

                                If .MaestroCampoCodigo <> "" AndAlso .MaestroCampoId <> "" Then
                                    sSql &= "," & .MaestroCampoId
                                End If

                                sSql &= " FROM " & .MaestroTabla

                                ' -- Filtro
                                If .MaestroFiltro <> "" Then
                                    sSql &= " WHERE " & .MaestroFiltro
                                End If

                                vecDefinicion(i).sql = sSql
                            End If


                            ' Builds a query that fetches the description for the current value,
                            ' using the token {{campo}} with this column's name. The id is
                            ' preferred over the code. Example: campo CLIENTE with a text code
                            ' CODIGO gives "SELECT NOMBRE FROM CLIENTES WHERE
                            ' CODIGO='{{CLIENTE}}'".
                            If .MaestroTabla <> "" And (.MaestroCampoCodigo <> "" Or .MaestroCampoId <> "") And .MaestroCampoDescripcion <> "" Then
                                sSql = "SELECT " & .MaestroCampoDescripcion & " FROM " & .MaestroTabla
                                If .MaestroCampoId <> "" Then
                                    ' Si hay Id siempre lo utilizaremos
                                    sSql &= " WHERE " & .MaestroCampoId & "={{" & campo & "}}"
                                Else
                                    ' No hay Id. Usaremos el Código
                                    Dim tb As TiposBasicos
                                    _db.Info.DimeDataType(.MaestroTabla, .MaestroCampoCodigo, tb)

                                    ' The quoting follows the code column's basic type. A type
                                    ' outside these cases adds no WHERE clause.
                                    Select Case tb
                                        Case TiposBasicos.Texto, TiposBasicos.Hora, TiposBasicos.Fecha
                                            sSql &= " WHERE " & .MaestroCampoCodigo & "='{{" & campo & "}}'"
                                        Case TiposBasicos.Unicode
                                            sSql &= " WHERE " & .MaestroCampoCodigo & "=N'{{" & campo & "}}'"
                                        Case TiposBasicos.Numero, TiposBasicos.Boleano
                                            sSql &= " WHERE " & .MaestroCampoCodigo & "={{" & campo & "}}"
                                    End Select
                                End If
                                vecDefinicion(i).sqlSelectName = sSql
                            End If

                        End With
                    End If

                    ' Every definition ends up with a description, at worst the column name.
                    If vecDefinicion(i).descripcion = "" Then
                        vecDefinicion(i).descripcion = vecDefinicion(i).campo
                    End If

                Next

                Return vecDefinicion

            End Get
        End Property
        ''' <summary>
        ''' Splits one select-list item into a field name, which is returned, and an alias, which is
        ''' written to sAlias. Text without a space has no alias. Example: "[Mi Campo] AS MC"
        ''' returns "Mi Campo" with the alias "MC".
        ''' </summary>
        Private Function DimeCampo(Texto As String, ByRef sAlias As String) As String
            Dim Estado As String
            Dim Ant As String

            Texto = Texto.Trim
            If InStr(Texto, " ") = 0 Then
                sAlias = ""
                Return Texto
            End If

            ' The first character chooses between bracket, double-quote and plain parsing.
            Estado = Texto.Substring(0, 1)

            Select Case Estado
                Case "["
                    Ant = Texto.STR_TextoEntreTexto("[", "]")
                    ' Replace removes every occurrence of the delimited name, and what remains
                    ' after trimming is taken as the alias.
                    Texto = Texto.Replace("[" & Ant & "]", "")
                    Texto = Texto.Trim
                    ' The length check guards Substring(0, 3) when only a short alias or nothing
                    ' remains.
                    If Texto.Length >= 3 Then
                        If Texto.Substring(0, 3).ToUpper = "AS " Then
                            Texto = Texto.Substring(3)
                        End If
                    End If
                    sAlias = Texto
                    Return Ant
                Case Chr(34)
                    Ant = Texto.STR_TextoEntreTexto(Chr(34), Chr(34))
                    Texto = Texto.Replace(Chr(34) & Ant & Chr(34), "")
                    Texto = Texto.Trim
                    If Texto.Length >= 3 Then
                        If Texto.Substring(0, 3).ToUpper = "AS " Then
                            Texto = Texto.Substring(3)
                        End If
                    End If
                    sAlias = Texto
                    Return Ant
                Case Else
                    sAlias = Texto 'Función ByRef
                    ' Ant comes from `VCad`, which is given sAlias (the comment above marks it as
                    ' ByRef). The AS check below runs on whatever sAlias holds after that call.
                    Ant = VCad(sAlias, " ")
                    If sAlias.Length >= 3 Then
                        ' Under Option Compare Text this `=` ignores case, like the explicit
                        ' ToUpper in the other branches.
                        If sAlias.Substring(0, 3) = "AS " Then
                            sAlias = sAlias.Substring(3)
                        End If
                    End If
                    Return Ant
            End Select
        End Function

    End Class

End Class
