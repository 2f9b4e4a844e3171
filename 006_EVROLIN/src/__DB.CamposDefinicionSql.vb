' Builds per-field metadata for a table and produces SQL text fragments that differ by connection
' type. CamposDefinicion looks up each requested field in the high-level data dictionary first.
' Any names left over are then described from the physical table schema. Fields linked to a master
' table also get the lookup queries they need. __SQL keeps the dialect settings for one connection
' type, and __AsignarPropiedadesDefecto resets them every time tipoConexion is assigned. Its
' shared functions format dates, date ranges and field=value conditions, and the instance methods
' forward to them with the instance's own type or date format. Option Compare Text makes every
' string =/<> comparison here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports TallaVik.Extensiones
Imports EVROLIN.Datos

Partial Public Class __DB
    Partial Public Class __Info
        ''' <summary>
        ''' Default indexed property that returns one DefCampos per requested field. Fields found in
        ''' the dictionary come first, in the dictionary's own order. Fields not found there follow
        ''' in the order they were requested and are described from Tabla's schema, using dt_schema
        ''' when it is given.
        ''' </summary>
        Default Public Overloads ReadOnly Property CamposDefinicion(ByVal ListaCampos$, Tabla$, Optional dt_schema As DataTable = Nothing) As __Info.DefCampos()
            Get
                Dim cmps$()
                ' An empty list or "*" asks for every column of Tabla. Otherwise the names are
                ' comma-separated, and each entry may carry extra text that DimeCampo separates
                ' from the bare name.
                If ListaCampos = "" Or ListaCampos = "*" Then
                    cmps = _db.Info.CamposArray(Tabla, False)
                Else
                    cmps = ListaCampos.Split(",")
                End If
                ' Split never returns Nothing, so this only triggers when CamposArray yields
                ' Nothing; the caller then gets Nothing instead of an empty array.
                If cmps Is Nothing Then Return Nothing
                ' Starts as a zero-length array and grows by one slot for each field described.
                Dim rtn(-1) As __Info.DefCampos
                'Datos campos de diccionario de alto nivel:
                Dim tbl = _db.Diccionario?.DimeTabla(Tabla)
                If tbl IsNot Nothing AndAlso tbl.Campos IsNot Nothing Then
                    'Recorro diccionario y si pide el campo, me lo apunto:
                    For Each campoDicc In tbl.Campos
                        ' The upper bound is fixed when the loop starts. cmps is only shortened
                        ' just before Exit For, so the loop never indexes past the shortened
                        ' array.
                        For n0 = 0 To UBound(cmps)
                            Dim f1$ = ""
                            ' DimeCampo returns the bare field name and puts the extra text in f1.
                            ' f1 is ignored for dictionary fields, because their description comes
                            ' from the dictionary.
                            Dim campoPedido$ = DimeCampo(cmps(n0), f1)
                            If campoDicc.Campo.ToUpper = campoPedido.ToUpper Then
                                'Añado el campo pedido, en el orden que me ha pedido:
                                Dim cmp0 As New __Info.DefCampos
                                With campoDicc
                                    cmp0.campo = campoPedido
                                    cmp0.titulo = .Titulo
                                    cmp0.descripcion = .Descripcion
                                    cmp0.dataType = .Tipo
                                    cmp0.longitud = .Longitud
                                    cmp0.precision = .Precision
                                    cmp0.escala = .Escala
                                    cmp0.admiteNulos = .AdmiteNulos
                                    cmp0.esClave = .EsClave
                                    cmp0.esIdentidad = .EsIdentidad
                                    cmp0.esUnico = .EsUnico
                                    cmp0.valoresPosibles = .ValoresPosibles
                                    cmp0.tipoEditor = .TipoEditor
                                    cmp0.soloLectura = .SoloLectura
                                    cmp0.maestroCampoId = .MaestroCampoId
                                    cmp0.maestroCampoCodigo = .MaestroCampoCodigo
                                    cmp0.maestroCampoDescripcion = .MaestroCampoDescripcion
                                    cmp0.maestroTabla = .MaestroTabla
                                    cmp0.maestroFiltro = .MaestroFiltro
                                    ' Maps the dictionary type and sizes to SQL type text,
                                    ' choosing Oracle names when UsarTiposOracle is set. The same
                                    ' call also fills cmp0.tipoBasico.
                                    cmp0.tipoSQL = Datos.TipoSqlDadoDataType(.Tipo, .Longitud, .Precision, .Escala, _db.UsarTiposOracle, cmp0.tipoBasico)
                                    cmp0.valorDefecto = .ValorDefecto
                                    cmp0.tab = .Tab
                                    cmp0.grupo = .Grupo


                                    ' sql ends up as an explicit query taken from Observacion, a
                                    ' query built from the master-table settings, or empty.
                                    cmp0.sql = ""
                                    Dim observ$ = .Observacion
                                    If observ <> "" Then
                                        'Si hay "sql=..." hay que extraer la consulta sql, pues se usará esa:
                                        Dim obs$() = observ.Split(";")
                                        For Each o In obs
                                            If o <> "" Then
                                                ' The length test ensures there are at least four
                                                ' characters before Substring runs. A five-character
                                                ' segment counts only if it is SQL=., and shorter
                                                ' segments are skipped.
                                                If o.Length > 5 OrElse o.ToUpper = "SQL=." Then
                                                    If o.Substring(0, 4).ToUpper = "SQL=" Then
                                                        o = o.Substring(4)
                                                        cmp0.sql = o
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                    ' "." is a marker value. It leaves sql empty and, because of
                                    ' the ElseIf, also stops the automatic master query from being
                                    ' built.
                                    If cmp0.sql = "." Then
                                        cmp0.sql = ""
                                    ElseIf cmp0.sql = "" And .MaestroTabla <> "" And (.MaestroCampoId <> "" OrElse .MaestroCampoCodigo <> "") Then
                                        ' Example: code COD, description NOMBRE, id ID, table
                                        ' CLIENTES gives "SELECT COD,NOMBRE,ID FROM CLIENTES". The
                                        ' code column comes first when present, otherwise the id
                                        ' column.
                                        Dim sqlPack = "SELECT "

                                        If .MaestroCampoCodigo <> "" Then
                                            sqlPack = sqlPack & .MaestroCampoCodigo
                                        Else
                                            sqlPack = sqlPack & .MaestroCampoId
                                        End If
                                        If .MaestroCampoDescripcion <> "" Then
                                            sqlPack = sqlPack & "," & .MaestroCampoDescripcion
                                        End If
                                        ' The id is added last only when a code column also
                                        ' exists; otherwise the id is already the first column.
                                        If .MaestroCampoCodigo <> "" AndAlso .MaestroCampoId <> "" Then
                                            sqlPack = sqlPack & "," & .MaestroCampoId
                                        End If

                                        sqlPack = sqlPack & " FROM " & .MaestroTabla

                                        ' The filter text is appended as given, after WHERE.
                                        If .MaestroFiltro <> "" Then
                                            sqlPack = sqlPack & " WHERE " & .MaestroFiltro
                                        End If

                                        cmp0.sql = sqlPack
                                    End If

                                    'Devuelve sql para sacar la descripción del campo apuntado por valor:
                                    If .MaestroTabla <> "" And (.MaestroCampoId <> "" OrElse .MaestroCampoCodigo <> "") And .MaestroCampoDescripcion <> "" Then
                                        Dim sql = "SELECT " & .MaestroCampoDescripcion & " FROM " & .MaestroTabla
                                        ' When an id column is set, the placeholder goes in
                                        ' without quotes.
                                        If .MaestroCampoId <> "" Then
                                            sql = sql & " WHERE " & .MaestroCampoId & "={{" & campoPedido & "}}"
                                        Else
                                            Dim tp As TiposBasicos
                                            ' Without an id column, quoting follows the basic type
                                            ' of the master code column as read from the schema.
                                            ' Texto gets quotes, Unicode gets N'...', and other
                                            ' types stay bare. For example, a text COD on CLIENTES
                                            ' for field CLI gives "SELECT NOMBRE FROM CLIENTES
                                            ' WHERE COD='{{CLI}}'".
                                            _db.Info.DimeDataType(.MaestroTabla, .MaestroCampoCodigo, tp, , dt_schema)
                                            If tp = TiposBasicos.Texto Then
                                                sql = sql & " WHERE " & .MaestroCampoCodigo & "='{{" & campoPedido & "}}'"
                                            ElseIf tp = TiposBasicos.Unicode Then
                                                sql = sql & " WHERE " & .MaestroCampoCodigo & "=N'{{" & campoPedido & "}}'"
                                            Else
                                                sql = sql & " WHERE " & .MaestroCampoCodigo & "={{" & campoPedido & "}}"
                                            End If


                                        End If
                                        cmp0.sqlSelectName = sql
                                    End If
                                End With

                                ' A dictionary entry with no description falls back to the field
                                ' name.
                                If cmp0.descripcion = "" Then cmp0.descripcion = cmp0.campo
                                ' The array grows by one slot and the new field goes in last.
                                ReDim Preserve rtn(rtn.Length)
                                rtn(rtn.Length - 1) = cmp0
                                'Quitar campo ya utilizado:
                                cmps = cmps.Array_RemoveAt(n0)
                                Exit For
                            End If
                        Next
                    Next
                End If
                'Añado los campos que no están en diccionario de alto nivel, pero sí en la tabla:
                For Each cmp In cmps
                    Dim cmp0 As New __Info.DefCampos
                    Dim temp$ = ""
                    ' temp receives the extra text DimeCampo separates from the name, and it
                    ' becomes the description when it is not empty.
                    Dim _campo = DimeCampo(cmp, temp)
                    cmp0.campo = _campo
                    cmp0.admiteNulos = True 'En caso de que NO exista en la tabla, damos como bueno que formará parte de bases de datos compartidas (SELECT viejo)
                    cmp0.descripcion = If(temp = "", _campo, temp)
                    Dim esClave As Boolean = False
                    Dim esIdentidad As Boolean = False
                    Dim esNulo As Boolean = False
                    Dim esUnico As Boolean = False
                    Dim lon As Integer = 0
                    Dim pre As Integer = 0
                    Dim esc As Integer = 0
                    ' DimeDataType returns the data type name and fills tipoBasico and tipoSQL. It
                    ' also fills the local size and flag variables from Tabla's schema, and those
                    ' values are copied into cmp0 below.
                    cmp0.dataType = _db.Info.DimeDataType(Tabla, _campo, cmp0.tipoBasico, lon, dt_schema, cmp0.tipoSQL, pre, esc, esClave, esIdentidad, esUnico, esNulo)
                    cmp0.esClave = esClave
                    cmp0.esIdentidad = esIdentidad
                    cmp0.esUnico = esUnico
                    cmp0.admiteNulos = esNulo
                    cmp0.longitud = lon
                    cmp0.precision = pre
                    cmp0.escala = esc

                    ' Fields described only from the schema have no tab, group or lookup queries,
                    ' and they are not read-only.
                    cmp0.tab = ""
                    cmp0.grupo = ""
                    cmp0.sql = ""
                    cmp0.sqlSelectName = ""
                    cmp0.soloLectura = False
                    If cmp0.descripcion = "" Then cmp0.descripcion = cmp0.campo
                    ReDim Preserve rtn(rtn.Length)
                    rtn(rtn.Length - 1) = cmp0
                Next
                Return rtn
            End Get
        End Property
        ''' <summary>
        ''' Serializable description of one field: its names, its type and sizes in .NET, basic and
        ''' SQL terms, its key and null flags, and its editor settings. When the field points to a
        ''' master table, it also holds the master settings and the two lookup queries built by
        ''' CamposDefinicion.
        ''' </summary>
        <Serializable> Structure DefCampos
            Dim campo$
            Dim titulo$
            Dim descripcion$
            Dim dataType$
            Dim tipoBasico As TiposBasicos
            Dim tipoSQL$
            Dim longitud%
            Dim precision%
            Dim escala%
            Dim admiteNulos As Boolean
            Dim esClave As Boolean
            Dim esIdentidad As Boolean
            Dim esUnico As Boolean
            Dim valoresPosibles$
            Dim valorDefecto$
            Dim tipoEditor$
            Dim soloLectura As Boolean
            Dim maestroCampoId$
            Dim maestroCampoCodigo$
            Dim maestroTabla$
            Dim maestroCampoDescripcion$
            Dim maestroFiltro$
            ''' <summary>
            ''' Query that lists the master table's rows (code or id, description, id), or an
            ''' explicit query taken from Observacion.
            ''' </summary>
            Dim sql$
            ''' <summary>
            ''' Query returning the master description for one value, with a {{field}} placeholder
            ''' where that value must be substituted.
            ''' </summary>
            Dim sqlSelectName$
            Dim tab$
            Dim grupo$
        End Structure
    End Class
    Partial Public Class __SQL
        ''' <summary>
        ''' All of these dialect settings are overwritten each time tipoConexion is set, so any
        ''' custom value must be assigned after the connection type.
        ''' </summary>
        Public Property formatoFecha As __SQL.SqlFormatoFecha
        Public Property comilla$
        ''' <summary>
        ''' comodin is the multi-character LIKE wildcard, and comodinCaracter matches a single
        ''' character.
        ''' </summary>
        Public Property comodin$
        Public Property comodinCaracter$
        ''' <summary>
        ''' Query that lists tables, with two NULL columns (N1, N2) ahead of the name columns. It is
        ''' empty for connection types that have no such query.
        ''' </summary>
        Public Property sqlListaTablas$

        Public Property caracterConcatenacion$
        ''' <summary>
        ''' Delimiters placed around table names: [ and ] for SQL Server, and double quotes for
        ''' Oracle.
        ''' </summary>
        Public Property PrefijoTabla$
        Public Property SufijoTabla$
        Public Property Propietario$

        ''' <summary>
        ''' Devuelve la variable caracterConcatenacion
        ''' </summary>
        Public ReadOnly Property concat$
            Get
                Return caracterConcatenacion
            End Get
        End Property
        ''' <summary>
        ''' Access-style ODBC/OleDB uses &amp;, SQL Server, MySql and StrWS use +, and every other
        ''' type, such as Oracle or SQLite, uses ||.
        ''' </summary>
        Public Shared Function __CaracterConcatenacion(TipoCnx As TiposConexion) As String
            Select Case TipoCnx
                Case TiposConexion.ODBC, TiposConexion.OleDB
                    Return "&"
                Case TiposConexion.MySql, TiposConexion.SQL, TiposConexion.StrWS
                    Return "+"
                Case Else
                    Return "||"
            End Select
        End Function
        ''' <summary>
        ''' Assigning a connection type always reloads every dialect default, replacing any earlier
        ''' custom values.
        ''' </summary>
        Public Property tipoConexion As TiposConexion
            Get
                Return _tipoConexion
            End Get
            Set(value As TiposConexion)
                _tipoConexion = value
                AsignarPropiedadesDefecto()
            End Set
        End Property
        Private _tipoConexion As TiposConexion
        ''' <summary>
        ''' The constructor goes through the property, so the defaults are applied as soon as the
        ''' object is created.
        ''' </summary>
        Public Sub New(tipoConexion_ As TiposConexion)
            tipoConexion = tipoConexion_
        End Sub

        Public Function AsignarPropiedadesDefecto() As Boolean
            ' The properties are passed ByRef, so VB copies the assigned values back through each
            ' setter after the call returns. Setting formatoFecha this way does not trigger
            ' another reset. The function always returns True.
            Return __AsignarPropiedadesDefecto(tipoConexion, formatoFecha, comilla, comodin, comodinCaracter, sqlListaTablas, caracterConcatenacion, PrefijoTabla, SufijoTabla, Propietario)
        End Function

        ''' <summary>
        ''' Every connection type gets a single quote.
        ''' </summary>
        Public Shared Function __ComillaDefecto(ByVal tipoCnx As TiposConexion) As String
            Select Case tipoCnx
                Case Else
                    Return "'"
            End Select
        End Function
        Public Function Getdate$()
            Return Getdate(tipoConexion)
        End Function
        ''' <summary>
        ''' Returns an expression for the current date/time on the server. SQLite's date('now')
        ''' gives only the date, and SinDefinir and unlisted types use the SQL Server form.
        ''' </summary>
        Public Shared Function Getdate$(tipoCnx As TiposConexion)
            Select Case tipoCnx
                Case TiposConexion.SQL
                    Return "GETDATE()"
                Case TiposConexion.ODBC
                    Return "NOW()"
                Case TiposConexion.SQLite
                    Return "date('now')"
                Case TiposConexion.MySql
                    Return "NOW()"
                Case TiposConexion.Oracle
                    Return "SYSDATE"
                Case TiposConexion.OleDB
                    Return "NOW()"
                Case TiposConexion.StrWS
                    Return "GETDATE()"
                Case TiposConexion.SinDefinir
                    Return "GETDATE()"
                Case Else
                    Return "GETDATE()"
            End Select
        End Function
        ''' <summary>
        ''' Generic defaults are set first, and then only the differences for each connection type
        ''' are overridden. The function always returns True.
        ''' </summary>
        Public Shared Function __AsignarPropiedadesDefecto(tipoCnx As TiposConexion, ByRef fmtFecha As __SQL.SqlFormatoFecha, ByRef comilla$, ByRef comodin$, ByRef comodinCaracter$, ByRef SqlListaTablas As String, ByRef caracterConcatenar$, ByRef prefijoTabla$, ByRef sufijoTabla$, ByRef propietario$) As Boolean
            SqlListaTablas = ""
            comodin = "%"
            comodinCaracter = "_"
            caracterConcatenar = __CaracterConcatenacion(tipoCnx)
            comilla = __ComillaDefecto(tipoCnx)
            prefijoTabla = ""
            sufijoTabla = ""
            propietario = ""
            fmtFecha = __formatoFechasDefectoSql(tipoCnx)

            Select Case tipoCnx
                Case TiposConexion.OleDB, TiposConexion.ODBC
                    ' Access-style wildcards: * for any run of characters and ? for one character.
                    comodin = "*"
                    comodinCaracter = "?"
                Case TiposConexion.SQL, TiposConexion.StrWS
                    ' Lists user tables from sysobjects, with the name as the third column.
                    SqlListaTablas = "SELECT NULL as N1,NULL as N2,sysobjects.name FROM sysobjects WHERE type='U ' ORDER BY name"
                    prefijoTabla = "["
                    sufijoTabla = "]"
                    propietario = ""
                Case TiposConexion.Oracle
                    SqlListaTablas = "SELECT NULL as N1,NULL as N2,TAB.* FROM TAB ORDER BY TNAME"
                    prefijoTabla = """"
                    sufijoTabla = """"
                Case TiposConexion.MySql
                    Dim adc$ = ""
                    ' MySql lists every table of every schema, ordered by schema and then by name.
                    SqlListaTablas = "SELECT NULL as N1,NULL as N2,TABLE_NAME,TABLE_SCHEMA FROM information_schema.TABLES T " & adc & " ORDER BY T.TABLE_SCHEMA,T.TABLE_NAME"
                ' SQLite keeps the generic defaults: no table-list query and no identifier
                ' delimiters.
                Case TiposConexion.SQLite
            End Select
            Return True
        End Function
        Public Function formatoFechasDefectoSQL() As __SQL.SqlFormatoFecha
            Return __formatoFechasDefectoSql(tipoConexion)
        End Function
        ''' <summary>
        ''' Uses the instance's formatoFecha, so a customized format applies. The shared overload
        ''' that takes a connection type always uses the default format instead.
        ''' </summary>
        Public Function A_Fecha(ByRef Fecha As Date, Optional PonerHora As Boolean = False) As String
            Return __A_Fecha(Fecha, PonerHora, formatoFecha)
        End Function
        ''' <summary>
        ''' Builds an ODBC escape literal: { d '...' } with yyyy-MM-dd, or { ts '...' } when the
        ''' time is included. Date.MinValue gives NULL.
        ''' </summary>
        Private Shared Function _OLD_A_FechaSql_SH(ByRef Fecha As Date, Optional PonerHora As Boolean = False) As String
            If IsDate(Fecha) AndAlso Fecha > Date.MinValue Then
                Dim SQL$ = ""
                Dim prefijo$ = ""
                Dim sufijo$ = "' }"
                If PonerHora Then
                    prefijo = "{ ts '"
                    SQL = Format(Fecha, "yyyy-MM-dd HH:mm:ss")
                Else
                    prefijo = "{ d '"
                    SQL = Format(Fecha, "yyyy-MM-dd")
                End If
                Return prefijo & SQL & sufijo
            Else
                Return "NULL"
            End If
        End Function
        ''' <summary>
        ''' Wraps the date in the delimiter (# by default) using FmtFecha. Years 1 and 2 give an
        ''' empty string.
        ''' </summary>
        Private Shared Function _OLD_A_FechaAccess_SH(ByRef Fecha As Date, Optional FmtFecha$ = "MM/dd/yyyy", Optional Delimitador$ = "#") As String
            If IsDate(Fecha) AndAlso Fecha.Year > 2 Then
                Return Delimitador & Format(Fecha, FmtFecha) & Delimitador
            Else
                Return ""
            End If
        End Function
        Public Shared Function __A_Fecha(Fecha As Date, ponerHora As Boolean, tipoCnx As TiposConexion) As String
            Return __A_Fecha(Fecha, ponerHora, __formatoFechasDefectoSql(tipoCnx))
        End Function
        Public Shared Function __A_Fecha(Fecha As Date, ponerHora As Boolean, formatoSql As __SQL.SqlFormatoFecha) As String
            ' Date.MinValue, the value of an unset Date, becomes an unquoted NULL.
            If IsDate(Fecha) AndAlso Fecha > Date.MinValue Then
                If ponerHora Then
                    ' A time of exactly midnight is treated as date-only, so the shorter format is
                    ' used even when the caller asked for hours.
                    If Format(Fecha, "HH:mm:ss") = "00:00:00" Then ponerHora = False
                End If
                If ponerHora Then
                    Dim SQL$ = Format(Fecha, formatoSql.formatoConHora)
                    ' A non-empty prefix means a wrapper is used, otherwise the delimiter goes on
                    ' both sides. A SQL Server date-only value gives 'yyyyMMdd', and an Oracle one
                    ' gives TO_DATE('dd/MM/yyyy','DD/MM/YYYY').
                    If formatoSql.prefijoConHora <> "" Then
                        Return formatoSql.prefijoConHora & SQL & formatoSql.sufijoConHora
                    Else

                        Return formatoSql.delimitador & SQL & formatoSql.delimitador
                    End If
                Else
                    Dim SQL$ = Format(Fecha, formatoSql.formato)
                    If formatoSql.prefijo <> "" Then
                        Return formatoSql.prefijo & SQL & formatoSql.sufijo
                    Else

                        Return formatoSql.delimitador & SQL & formatoSql.delimitador
                    End If
                End If
            Else
                Return "NULL"
            End If
        End Function

        Public Shared Function __formatoFechasDefectoSql(tipoCnx As TiposConexion) As __SQL.SqlFormatoFecha
            '* Para MDB → 1/01/2010 00:00:00 / #1/01/2010 00:00:00#
            '* Para MYSQL → 2010-01-01
            '* Para SQLSERVER → 20100101
            Dim rtn As __SQL.SqlFormatoFecha
            ' Structure string fields start as Nothing. Setting them to "" ensures the <> "" tests
            ' in __A_Fecha see an empty prefix and choose the delimiter.
            rtn.prefijo = ""
            rtn.sufijo = ""
            rtn.prefijoConHora = ""
            rtn.sufijoConHora = ""
            Select Case tipoCnx
                Case TiposConexion.OleDB, TiposConexion.ODBC
                    rtn.formato = "MM/dd/yyyy"
                    rtn.formatoConHora = "MM/dd/yyyy HH:mm:ss"
                    rtn.delimitador = "#"
                Case TiposConexion.SQL, TiposConexion.StrWS
                    rtn.formato = "yyyyMMdd"
                    rtn.formatoConHora = "yyyyMMdd HH:mm:ss"
                    rtn.delimitador = "'"
                Case TiposConexion.Oracle
                    rtn.formato = "dd/MM/yyyy"
                    rtn.formatoConHora = "dd/MM/yyyy HH:mm:ss"
                    ' Oracle uses TO_DATE wrappers instead of a delimiter, and each mask matches
                    ' the .NET format string above it.
                    rtn.delimitador = ""
                    rtn.prefijo = "TO_DATE('"
                    rtn.sufijo = "','DD/MM/YYYY')"
                    rtn.prefijoConHora = "TO_DATE('"
                    rtn.sufijoConHora = "','DD/MM/YYYY HH24:MI:SS')"
                Case TiposConexion.MySql
                    rtn.formato = "yyyy-MM-dd"
                    rtn.formatoConHora = "yyyy-MM-dd HH:mm:ss"
                    rtn.delimitador = "'"
                Case TiposConexion.SQLite
                    rtn.formato = "yyyy-MM-dd"
                    rtn.formatoConHora = "yyyy-MM-dd HH:mm:ss"
                    rtn.delimitador = "'"

                ' SinDefinir and any other unlisted type fall back to the SQL Server format.
                Case Else
                    rtn.formato = "yyyyMMdd"
                    rtn.formatoConHora = "yyyyMMdd HH:mm:ss"
                    rtn.delimitador = "'"

            End Select
            Return rtn

        End Function
        ''' <summary>Devuelve una cadena de texto que representa una condición SQL válida para indicar que el [campo] debe ser mayor o igual a [fechaInicial] y menor o igual a [fechaFinal]</summary>
        ''' <param name="campo">Nombre del campo a filtrar por fechas</param>
        ''' <param name="fechaInicial">Fecha mínima de la condición</param>
        ''' <param name="fechaFinal">Fecha máxima de la condición</param>
        ''' <param name="usarHoras">Indica si se usan las horas o minutos o segundos de las fechas para filtrar.</param>
        ''' <param name="prefijo_soloSiHayCondicion">Prefijo que se pondrá sólo si hay condición</param>
        ''' <param name="tipoCnx">Tipo conexión</param>
        Public Shared Function __CondicionFechas(campo$, Optional fechaInicial As String = "", Optional fechaFinal As String = "", Optional usarHoras As Boolean = False,
                                                 Optional prefijo_soloSiHayCondicion$ = " AND ", Optional tipoCnx As TiposConexion = TiposConexion.SQL) As String
            Dim rtn$ = ""
            Dim Prefijo$ = prefijo_soloSiHayCondicion
            ' Text that is not a date adds no lower bound, and neither does a date in year 1,
            ' which is kept as a minimum sentinel.
            If IsDate(fechaInicial) AndAlso CDate(fechaInicial).Year > 1 Then
                Dim Fecha1 As Date
                If usarHoras = True Then
                    ' With hours, the exact time is used only if the text has one; otherwise the
                    ' start is the beginning of that day.
                    If CDate(fechaInicial) > DateValue(fechaInicial) Then Fecha1 = CDate(fechaInicial) Else Fecha1 = DateValue(fechaInicial)
                Else
                    Fecha1 = DateValue(fechaInicial)
                End If
                rtn &= Prefijo & campo & " >= " & __A_Fecha(Fecha1, usarHoras, tipoCnx)
                ' After the first condition, the caller's prefix is replaced, so the end bound is
                ' always joined with " AND ".
                Prefijo = " AND "
            End If
            ' Year 9999 is kept as a maximum sentinel and adds no upper bound.
            If IsDate(fechaFinal) AndAlso CDate(fechaFinal).Year < 9999 Then
                If usarHoras = True And CDate(fechaFinal) > DateValue(fechaFinal) Then
                    rtn &= Prefijo & campo & " <= " & __A_Fecha(CDate(fechaFinal), usarHoras, tipoCnx)
                Else
                    ' Without a usable time, the end bound is exclusive and set to the following
                    ' midnight. For a final day D, a value at 23:59 on D still matches, because
                    ' the condition is campo < D+1.
                    Dim Fecha2 As Date = CDate(DateValue(fechaFinal)).AddDays(1)
                    rtn &= Prefijo & campo & " < " & __A_Fecha(Fecha2, usarHoras, tipoCnx)
                End If
            End If
            ' When neither bound applies, the result is empty and the prefix is not added.
            Return rtn
        End Function
        ''' <summary>
        ''' Devuelve Campo=Valor, comprobando el tipo basico
        ''' </summary>
        Public Function CampoIgualValor(ByVal Campo$, ByVal Tipo$, ByVal Valor As Object, Optional OperadorCampoNulo$ = " IS ") As String
            Return __CampoIgualValor(Campo, Tipo, Valor, OperadorCampoNulo, tipoConexion)
        End Function
        ''' <summary>
        ''' Devuelve Campo=Valor, comprobando el tipo basico
        ''' </summary>
        ''' <param name="campo">Nombre de campo sin espacios incluidos como prefijos o sufijos. El nombre del campo se ponę tal cual, asi que "[nombre]" daría lugar a un error.</param>
        ''' <param name="tipo">Tipo de dato del valor.</param>
        Public Shared Function __CampoIgualValor(ByVal campo$, ByVal tipo$, ByVal valor As Object, Optional operadorCampoNulo$ = " IS ",
                                          Optional tipoConexion As TiposConexion = TiposConexion.SQL) As String
            ' Nothing, DBNull and empty text all produce a null test. operadorCampoNulo lets a
            ' caller use, for example, " = " instead of " IS ".
            If valor Is Nothing OrElse IsDBNull(valor) OrElse valor.ToString = "" Then Return campo & operadorCampoNulo & "NULL"

            Dim tp As TiposBasicos

            Dim usartiposoracle As Boolean = False
            If tipoConexion = TiposConexion.Oracle Then usartiposoracle = True

            ' Only the basic type written into tp is used. The sizes passed as 0 only affect the
            ' SQL type text, which is discarded.
            TipoSqlDadoDataType(tipo, 0, 0, 0, usartiposoracle, tp)

            If tp = TiposBasicos.Numero Then
                Return campo & "=" & __A_Numero(__A_Double(valor))
            ElseIf tp = TiposBasicos.Boleano Then
                ' Math.Abs turns a negative integer form of true, such as -1, into 1.
                Return campo & "=" & __A_Numero(Math.Abs(__A_Integer(valor)))
            ElseIf tp = TiposBasicos.Fecha Then
                If IsDate(valor) Then
                    ' Dates are always formatted with their time, although __A_Fecha drops a
                    ' midnight time. Text that is not a date becomes a null test.
                    Return campo & "=" & __A_Fecha(CDate(valor), True, tipoConexion)
                Else
                    Return campo & operadorCampoNulo & "NULL"
                End If
            ElseIf tp = TiposBasicos.Unicode Then
                'Caracteres de 2 bytes
                Dim unicode$ = valor.ToString.SQL_EntreComillas("'")
                ' When the quoting helper returns the word NULL, it is treated as a null test, not
                ' as a string literal.
                If unicode = "NULL" Then
                    Return campo & operadorCampoNulo & "NULL"
                Else
                    ' The N prefix marks the literal as Unicode for SQL Server.
                    Return campo & "=N" & unicode
                End If
            ElseIf tp = TiposBasicos.Hora Then
                Dim hora$ = valor.ToString.SQL_EntreComillas("'")
                If hora = "NULL" Then
                    Return campo & operadorCampoNulo & "NULL"
                Else
                    Return campo & "=" & hora
                End If
            Else
                Dim txt$ = valor.ToString.SQL_EntreComillas("'")
                If txt = "NULL" Then
                    Return campo & operadorCampoNulo & "NULL"
                Else
                    Return campo & "=" & txt
                End If
            End If
        End Function
        ''' <summary>
        ''' Builds an AND-joined equality condition over the given columns of one row, for example
        ''' to locate that row again. An empty Campos array gives "".
        ''' </summary>
        Public Shared Function __DimeCondicion(ByVal Campos$(), ByVal DR As DataRow, Optional ByVal OperadorCampoNulo$ = " IS ") As String
            Dim Condicion$ = ""
            For Each Campo$ In Campos
                ' The column's .NET type name, such as "System.Int32", is passed on as tipo for
                ' the type mapping.
                Dim td$ = DR.Table.Columns(Campo).DataType.ToString
                Dim valor = DR(Campo)
                If Condicion <> "" Then Condicion &= " AND "
                ' SQL Server rules are always used here, whatever connection the caller has.
                Condicion &= __CampoIgualValor(Campo, td, valor, OperadorCampoNulo, TiposConexion.SQL)
            Next
            Return Condicion
        End Function
        ''' <summary>
        ''' Devuelve el valor pasado, en sintaxis válida para sql, delimitado por tipo.
        ''' </summary>
        ''' <param name="Tipo">Tipo de dato del valor.</param>
        ''' <param name="Valor">Valor a convertir en cadena para incluirlo en texto sql.</param>
        Public Function A_SQL(ByVal Tipo As String, ByVal Valor As Object) As String
            Return __A_SQL(Tipo, Valor, _tipoConexion)
        End Function
    End Class

End Class
