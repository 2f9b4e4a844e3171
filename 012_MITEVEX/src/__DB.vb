Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OracleClient
Imports System.Windows.Forms
Imports TelreVia
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports TallaVik.Extensiones
Imports System.Data.SQLite
Imports EVROLIN.Datos
Imports EVROLIN.Sistema.Archivo.Configuracion

''' <summary>
''' Extends the base database class with a tag-driven text template engine, data-movement routines
''' and WinForms helpers for OleDb, SQL Server, ODBC, Oracle, MySQL, SQLite and a web-service
''' connection kind. ReemplazaInstruccionesSql runs a fixed pipeline of private passes, each looping
''' under an iteration cap, that swap embedded tags for query results, row values, numbers,
''' conditionals, shell runs and messages. __SincronizarTablas, TraspasarDatos, CopiarRegistro and
''' the import functions build INSERT, UPDATE and DELETE text from DataRows, optionally bracketed by
''' Transaccion begin, commit and rollback calls. The nested __Info is created lazily to answer
''' schema questions, and __Conexiones caches the configured connection definitions.
''' </summary>
<Serializable()>
Public Class __DB : Inherits EVROLIN.__DB
    ''' <summary>
    ''' Usado en Importar Datos
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DetenerTraspaso As Boolean
    ''' <summary>
    ''' Backing field for Info. It stays Nothing until the property is first read, and the same
    ''' instance is reused after that.
    ''' </summary>
    Private _info As __Info
    ''' <summary>
    ''' Builds a separate base-class instance from this object's connection kind, string, name,
    ''' dictionary and credentials. It passes 0 for the timeout and an empty company instead of this
    ''' instance's own values.
    ''' </summary>
    Public Overloads Function slDB() As EVROLIN.__DB
        Return New EVROLIN.__DB(TipoConexion, CnxCadena, CnxNombre, Diccionario, CnxUsuario, CnxPassword, 0, "")
    End Function
    ''' <summary>
    ''' The dictionary is handed to the base constructor and also stored here, so code in this class
    ''' reads it as the derived dictionary type.
    ''' </summary>
    Public Property Diccionario As MITEVEX.__Diccionario
    ''' <summary>
    ''' Shadows the base Info so callers get the derived __Info, which has the extra control-filling
    ''' helpers. It is built on first access around this instance and then reused.
    ''' </summary>
    Public Shadows ReadOnly Property Info() As __Info
        Get
            If _info Is Nothing Then
                _info = New __Info(Me)
            End If
            Return _info
        End Get
    End Property
#Region "<<     CREAR ESTRUCTURA      >>"
    ''' <summary>
    ''' The defaults give a 45-second timeout, an empty name, empty credentials and no company.
    ''' Every argument goes straight to the base constructor, and the dictionary is then kept in the
    ''' local property as well.
    ''' </summary>
    Public Sub New(ByVal tipoConexion_ As EVROLIN.__DB.TiposConexion, ByVal CadenaCnx As String, Optional ByVal NombreCnx As String = "", Optional ByVal diccionario_ As MITEVEX.__Diccionario = Nothing, Optional ByVal UsuarioCnx As String = "", Optional ByVal PasswordCnx As String = "", Optional ByVal SegundosTimeOut As Integer = 45, Optional empresa As String = "")
        MyBase.New(tipoConexion_, CadenaCnx, NombreCnx, diccionario_, UsuarioCnx, PasswordCnx, SegundosTimeOut, empresa)
        Diccionario = diccionario_
    End Sub

    ''' <summary>
    ''' Delegates the check to the schema object, which fills log through its ByRef argument. The
    ''' log lines are then appended to listaLog, which may be Nothing. The schema's result is
    ''' returned unchanged.
    ''' </summary>
    Public Function ComprobarEstructura(ByVal esquema As EVROLIN.__Estructura, Optional ByVal listaLog As ListBox = Nothing) As Boolean
        Dim log() As String = Nothing
        ComprobarEstructura = esquema.ComprobarEstructura(Me, log)
        Form.Control.List.AgregarLineas(listaLog, log)
    End Function
#End Region
#Region "<<     INSTRUCCIONES SQL EMBEBIDAS     >>"
    ''' <summary>
    ''' Pulls an optional format spec out of an embedded expression and removes it from iSQl, which
    ''' is passed by reference. Three syntaxes are tried in order: &lt;FMT&gt;x&lt;/FMT&gt;, then
    ''' ::"x", then :"x". The double-colon form must be tested first because any ::" text also
    ''' contains :". Example: SELECT Fecha FROM T::"dd/MM" yields dd/MM and leaves SELECT Fecha FROM
    ''' T. With no spec the result is an empty string, and the text is only trimmed.
    ''' </summary>
    Private Function _DimeFormato(ByRef iSQl As String) As String
        If InStr(iSQl, "<FMT>") > 0 Then
            _DimeFormato = STR_TextoEntreTexto(iSQl, "<FMT>", "</FMT>")
            ' Only the <FMT> branch and the no-format branch trim what remains. After the colon
            ' forms, surrounding spaces are left for the caller, which trims again.
            iSQl = iSQl.Replace("<FMT>" & _DimeFormato & "</FMT>", "").Trim
        ElseIf InStr(iSQl, "::" & Chr(34)) > 0 Then
            _DimeFormato = STR_TextoEntreTexto(iSQl, "::" & Chr(34), Chr(34))
            iSQl = iSQl.Replace("::" & Chr(34) & _DimeFormato & Chr(34), "")
        ElseIf InStr(iSQl, ":" & Chr(34)) > 0 Then
            _DimeFormato = STR_TextoEntreTexto(iSQl, ":" & Chr(34), Chr(34))
            iSQl = iSQl.Replace(":" & Chr(34) & _DimeFormato & Chr(34), "")
        Else
            _DimeFormato = ""
            iSQl = iSQl.Trim
        End If
    End Function
    ''' <summary>
    ''' Selects what _ValorSql returns for an expression: the first value read (from the database or
    ''' from a supplied row), the affected-row count, that count reduced to 0 or 1, or an empty
    ''' string after just running the statement.
    ''' </summary>
    Public Enum TiposValorSql
        ValorCampo1
        NumeroRegistros
        BoolNumeroRegistros_0_1
        Nada_SoloEjecutar
    End Enum
    ''' <summary>
    ''' Evaluates one embedded expression and turns the result into text that is spliced back into
    ''' the template. When dr is supplied, ValorCampo1 reads the column named by the expression from
    ''' that row instead of querying. Any failure is rethrown wrapped in a message that holds the
    ''' raw string, the result kind, the cleaned SQL and the format, and the original exception is
    ''' kept as the inner cause.
    ''' </summary>
    Private Function _ValorSql(ByVal iSql As String, ByVal tipoValor As TiposValorSql, Optional ByVal dr As DataRow = Nothing) As String
        Dim InstruSql As String = ""
        Dim formato As String = ""
        Try
            formato = _DimeFormato(iSql)
            formato = formato.Trim
            If Not String.IsNullOrWhiteSpace(formato) Then
                ' A format may arrive quoted, for example <FMT>"0.00"</FMT>. The outer quotes are
                ' dropped, so Format receives 0.00.
                If formato.Substring(0, 1) = Chr(34) AndAlso formato.Substring(formato.Length - 1) = Chr(34) Then
                    formato = formato.Substring(1, formato.Length - 2)
                End If
            End If
            InstruSql = iSql.Trim
            ' An expression that held only a format spec, or only blanks, returns an empty string
            ' without touching the database.
            If String.IsNullOrWhiteSpace(InstruSql) Then
                Return ""
            End If
            ' A single leading colon is removed, so text such as :SELECT x FROM t runs as SELECT x
            ' FROM t.
            If InstruSql.Substring(0, 1) = ":" Then
                InstruSql = InstruSql.Substring(1)
            End If
            Dim objs() As Object
            Select Case tipoValor
                Case TiposValorSql.ValorCampo1
                    If dr Is Nothing Then
                        objs = DimeValorCampos(InstruSql)
                    Else
                        objs = {dr(InstruSql)}
                    End If
                    ' A Nothing result becomes an empty string rather than an indexing error on
                    ' objs(0).
                    If objs Is Nothing Then
                        Return ""
                    End If
                    ' Without a format, the raw value's ToString is returned. For DBNull that is
                    ' the empty string.
                    If formato = "" Then
                        Return objs(0).ToString
                    End If
                    ' With a format, DBNull short-circuits to an empty string before any
                    ' conversion is tried.
                    If IsDBNull(objs(0)) Then
                        Return ""
                    End If
                    ' TSQL, NSQL, FSQL and FHSQL produce SQL literals (quoted text, number, date,
                    ' date with time), so the value can go straight into another statement. JUL
                    ' gives a Julian-day string. Any other spec is passed to VB Format. For the
                    ' date kinds, a value that IsDate rejects becomes the literal NULL. Example:
                    ' 3.5 with NSQL is converted by A_Double_O and rendered by SQL.A_Numero.
                    Select Case formato
                        Case "TSQL"
                            Return SQL.PonComillas(objs(0).ToString)
                        Case "NSQL"
                            Return SQL.A_Numero(A_Double_O(objs(0)))
                        Case "FSQL"
                            If IsDate(objs(0)) = True Then
                                Return SQL.A_Fecha(CType(objs(0), Date), False)
                            End If
                            Return "NULL"
                        Case "FHSQL"
                            If IsDate(objs(0)) = True Then
                                Return SQL.A_Fecha(CType(objs(0), Date), True)
                            End If
                            Return "NULL"
                        Case "JUL"
                            If IsDate(objs(0)) = True Then
                                Return EVROLIN.Datos.Fecha.DiaJuliano_s(CType(objs(0), Date))
                            End If
                            Return "NULL"
                        Case Else
                            Return Format(objs(0), formato)
                    End Select
                ' Runs the statement and discards the count, so the tag simply disappears from the
                ' text.
                Case TiposValorSql.Nada_SoloEjecutar
                    EjecutarSql(InstruSql)
                    Return ""
                Case TiposValorSql.NumeroRegistros
                    Return EjecutarSql(InstruSql).ToString
                ' Any nonzero count maps to 1. For example, 5 affected rows gives "1", and 0 gives
                ' "0".
                Case TiposValorSql.BoolNumeroRegistros_0_1
                    Dim i As Integer = EjecutarSql(InstruSql)
                    If i = 0 Then
                        Return "0"
                    End If
                    Return "1"
                Case Else
                    Throw New Exception("Tipo de valor no previsto: " & tipoValor.ToString)
            End Select
        Catch ex As Exception
            Dim msg As String
            msg = "Cadena: " & iSql & vbCrLf & "TipoResultado: " & tipoValor.ToString & vbCrLf & "SQL: " & InstruSql & vbCrLf & "Formato: " & formato
            Throw New Exception(msg, ex)
        End Try
    End Function
    ''' <summary>
    ''' Expands &lt;TABLA_LINEAS&gt; blocks into one copy of their body per row of a query. The
    ''' query comes from a nested &lt;DT_LINEAS&gt; tag. The remaining body is repeated with {{Tab}}
    ''' and {{Intro}} turned into a tab and a CRLF, row-number tags filled in, and
    ''' &lt;C&gt;column&lt;/C&gt; tags filled from that row. A block with an empty body, no query or
    ''' no rows is replaced by an empty string. At most 100 blocks are handled.
    ''' </summary>
    Private Function _ReemplazaTablaLineas(texto As String) As String
        Dim n As Integer = 0
        Dim txt As String
        Dim tEntreTablaLineas As String
        Dim tEntreDataTable As String
        Dim sql As String
        Dim dt As DataTable
        Dim ds As DataSet
        Dim dr As DataRow
        Dim indiceB0 As Integer
        Dim sql_1 As String
        Do While InStr(texto, "<TABLA_LINEAS>") > 0
            n = n + 1
            ' Caps the loop in case Replace cannot remove a block, which would otherwise keep the
            ' <TABLA_LINEAS> condition true indefinitely.
            If n > 100 Then Exit Do
            tEntreTablaLineas = STR_TextoEntreTexto(texto, "<TABLA_LINEAS>", "</TABLA_LINEAS>")
            txt = ""
            If String.IsNullOrWhiteSpace(tEntreTablaLineas) Then
            Else
                sql = tEntreTablaLineas
                tEntreDataTable = STR_TextoEntreTexto(sql, "<DT_LINEAS>", "</DT_LINEAS>")
                sql = sql.Replace("<DT_LINEAS>" & tEntreDataTable & "</DT_LINEAS>", "")
                sql = sql.Replace("{{Tab}}", vbTab)
                sql = sql.Replace("{{Intro}}", vbCrLf)
                If String.IsNullOrWhiteSpace(tEntreDataTable) = True Then
                    dt = Nothing
                Else
                    ds = Nothing
                    dt = DataTable(tEntreDataTable, ds)
                End If
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Else
                    indiceB0 = 0
                    For Each dr In dt.Rows
                        sql_1 = sql
                        ' Example: for the third row indiceB0 is 2, so IndiceB0 becomes 2 and
                        ' IndiceB1, Indice and Linea all become 3.
                        sql_1 = sql_1.Replace("<L>IndiceB0</L>", indiceB0.ToString)
                        sql_1 = sql_1.Replace("<L>IndiceB1</L>", (indiceB0 + 1).ToString)
                        sql_1 = sql_1.Replace("<L>Indice</L>", (indiceB0 + 1).ToString)
                        sql_1 = sql_1.Replace("<L>Linea</L>", (indiceB0 + 1).ToString)
                        ' Column tags are resolved against the current row through _ValorSql's
                        ' DataRow path. So <C>Nombre</C> yields that row's Nombre value, and
                        ' format suffixes work here too.
                        sql_1 = _ReemplazaInstruccionesSql(sql_1, "<C>", "</C>", dr)
                        txt = txt & sql_1
                        indiceB0 = indiceB0 + 1
                    Next
                End If
            End If
            ' String.Replace changes every occurrence. Replacing the whole original block, tags
            ' included, therefore also consumes any identical blocks in one step.
            texto = texto.Replace("<TABLA_LINEAS>" & tEntreTablaLineas & "</TABLA_LINEAS>", txt)
        Loop
        Return texto
    End Function
    ''' <summary>
    ''' Turns &lt;OPERA&gt;number&lt;/OPERA&gt; blocks into formatted numbers. The optional format
    ''' is taken with _DimeFormato. Both '.' and ',' are then rewritten to the system decimal
    ''' separator before A_Double parses the text. Example with ',' as separator:
    ''' &lt;OPERA&gt;1.5::"0.00"&lt;/OPERA&gt; becomes 1,5, parses to 1.5 and is printed as 1,50.
    ''' </summary>
    Private Function _ReemplazaOperaciones(texto As String) As String
        'ej: 20/2/2012::"TSQL"
        Dim n As Integer = 0
        Do While InStr(texto, "<OPERA>") > 0
            n = n + 1
            If n > 1000 Then
                Exit Do
            End If
            Dim tEntre As String = STR_TextoEntreTexto(texto, "<OPERA>", "</OPERA>")
            Dim sql As String = tEntre
            Dim formato As String = _DimeFormato(sql)
            If InStr(sql, ".") > 0 Then
                If SYS_SeparadorDecimalNumero <> "." Then
                    sql = sql.Replace(".", SYS_SeparadorDecimalNumero)
                End If
            End If
            If InStr(sql, ",") > 0 Then
                If SYS_SeparadorDecimalNumero <> "," Then
                    sql = sql.Replace(",", SYS_SeparadorDecimalNumero)
                End If
            End If
            Dim numero As Double = sql.A_Double()
            Dim txt As String
            ' Format with an empty spec gives the default rendering of the number.
            If formato = "" Then
                txt = Format(numero, "")
            Else
                txt = Format(numero, formato)
            End If
            texto = texto.Replace("<OPERA>" & tEntre & "</OPERA>", txt)
        Loop
        Return texto
    End Function
    ''' <summary>
    ''' Handles numbered row blocks. &lt;SQL_DRk&gt;query&lt;/SQL_DRk&gt; is removed from the text
    ''' and its query is run once through DimeDataRow. Every &lt;DRk&gt;column&lt;/DRk&gt; tag with
    ''' the same k is then filled from that row. The suffix k (for example 1 in &lt;SQL_DR1&gt;)
    ''' lets several independent rows live in one template. The loop stops after 100 blocks, or at a
    ''' &lt;SQL_DR tag that has no suffix.
    ''' </summary>
    Private Function _ReemplazaDatarows(texto As String) As String
        '===========> PREPARO LAS DATAROWS EMBEBIDAS
        'r.Valor(<SQL_DR>SELECT * FROM TABLA WHERE UNA=5</SQL_DR , "<DR>UNA</DR>") & CHR(13)
        Dim n As Integer = 0
        Do While InStr(texto, "<SQL_DR") > 0
            n = n + 1
            If n > 100 Then
                Exit Do
            End If
            Dim numdr As String = STR_TextoEntreTexto(texto, "<SQL_DR", ">")
            If numdr <> "" Then
                Dim tEntreSql_DR As String = STR_TextoEntreTexto(texto, "<SQL_DR" & numdr & ">", "</SQL_DR" & numdr & ">")
                texto = texto.Replace("<SQL_DR" & numdr & ">" & tEntreSql_DR & "</SQL_DR" & numdr & ">", "")
                Dim DR As DataRow
                ' An empty query only drops the block. The matching <DRk> tags stay in the text
                ' untouched.
                If String.IsNullOrWhiteSpace(tEntreSql_DR) = True Then
                    DR = Nothing
                Else
                    DR = DimeDataRow(tEntreSql_DR)
                    texto = _ReemplazaInstruccionesSql(texto, "<DR" & numdr & ">", "</DR" & numdr & ">", DR)
                End If
            Else
                Exit Do
            End If
        Loop
        Return texto
    End Function
    ''' <summary>
    ''' Generic pass that replaces every prefix…suffix span with the result of _ValorSql. The prefix
    ''' selects the result kind: the ACCION, NREG and BOOL tags map to their enum values. Any other
    ''' prefix, such as &lt;SQL&gt;, {SQL:, &lt;C&gt; or &lt;DRk&gt;, reads a field value. dr is
    ''' forwarded so column tags resolve against a row instead of the database. The pass stops after
    ''' 1000 replacements.
    ''' </summary>
    Private Function _ReemplazaInstruccionesSql(texto As String, prefijo As String, sufijo As String, Optional ByVal dr As DataRow = Nothing) As String
        Dim tipo As TiposValorSql
        Dim n As Integer
        Do While InStr(texto, prefijo) > 0
            n = n + 1
            If n > 1000 Then
                Exit Do
            End If
            Dim tEntreSql As String = STR_TextoEntreTexto(texto, prefijo, sufijo)
            Select Case prefijo
                Case "<ACCION_SQL>"
                    tipo = TiposValorSql.Nada_SoloEjecutar
                Case "<NREG_SQL>"
                    tipo = TiposValorSql.NumeroRegistros
                Case "<BOOL_SQL>"
                    tipo = TiposValorSql.BoolNumeroRegistros_0_1
                Case Else
                    tipo = TiposValorSql.ValorCampo1
            End Select
            Dim txt As String = _ValorSql(tEntreSql, tipo, dr)
            texto = texto.Replace(prefijo & tEntreSql & sufijo, txt)
        Loop
        Return texto
    End Function
    ''' <summary>
    ''' Lets SQL tags nest. The span from STR_TextoEntreTexto is checked for another SQL-style tag
    ''' (text with _SQL&gt; or /SQL&gt;). If one is found, that inner text goes through the full
    ''' ReemplazaInstruccionesSql with iteracion + 1, and the resolved text is placed back between
    ''' the original tags. The outer tag itself is evaluated later by the main pipeline.
    ''' </summary>
    Private Function _ComprobarInstruccionesSqlEmbebidas(texto As String, prefijo As String, sufijo As String, ByRef iteracion As Integer) As String
        If InStr(texto, prefijo) > 0 Then
            Dim tEntre As String = STR_TextoEntreTexto(texto, prefijo, sufijo)
            If InStr(tEntre, "_SQL>") > 0 OrElse InStr(tEntre, "/SQL>") > 0 Then
                Dim nuevo As String = ReemplazaInstruccionesSql(tEntre, iteracion + 1)
                texto = texto.Replace(prefijo & tEntre & sufijo, prefijo & nuevo & sufijo)
            End If
        End If
        Return texto
    End Function
#End Region
    ''' <summary>
    ''' Public entry point of the template engine, and the order of its passes matters. REPLACE runs
    ''' first, so its output can feed later tags. Row blocks and line tables run before plain SQL,
    ''' so their column tags are filled from rows rather than queries. Nested tags are resolved
    ''' inside-out before the outer SQL, ACCION, NREG and BOOL passes. Numbers, conditionals, shell
    ''' commands and messages come last, so they see fully substituted text.
    ''' </summary>
    Public Function ReemplazaInstruccionesSql(texto As String, Optional iteracion As Integer = 0) As String
        '===============> ReemplazaInstruccionesSql - Inicio <========
        '20230526 añado control de iteraciones
        If iteracion > 1000 Then
            ' Past 1000 nested levels the text is shown to the user and returned as it stands,
            ' which ends the recursion.
            MsgBox("Más de 1000 iteraciones " & vbCrLf & texto)
            Return texto
        End If
        '20230305 Si pone {Sql: cambio por {SQL:
        texto = texto.Replace("{Sql:", "{SQL:")
        '20221014 Elimino comentarios
        texto = XML_ElminarComentarios(texto, "<!--", "-->")
        ' All spellings are folded to {REEMPLAZA:, so one ReemplazaFuncionesReplace call with that
        ' prefix and a } suffix handles every one of them. The second call then handles the
        ' <REPLACE> tag form.
        texto = texto.Replace("{Replace:", "{REEMPLAZA:")
        texto = texto.Replace("{Reemplaza:", "{REEMPLAZA:")
        texto = texto.Replace("{REPLACE:", "{REEMPLAZA:")
        texto = ReemplazaFuncionesReplace(texto, "{REEMPLAZA:", "}", ":")
        texto = ReemplazaFuncionesReplace(texto)
        texto = _ReemplazaDatarows(texto)
        texto = _ReemplazaTablaLineas(texto)
        texto = _ComprobarInstruccionesSqlEmbebidas(texto, "<SQL>", "</SQL>", iteracion)
        texto = _ComprobarInstruccionesSqlEmbebidas(texto, "<ACCION_SQL>", "</ACCION_SQL>", iteracion)
        texto = _ComprobarInstruccionesSqlEmbebidas(texto, "<NREG_SQL>", "</NREG_SQL>", iteracion)
        texto = _ComprobarInstruccionesSqlEmbebidas(texto, "<BOOL_SQL>", "</BOOL_SQL>", iteracion)
        texto = _ReemplazaInstruccionesSql(texto, "<SQL>", "</SQL>")
        ' {{SQL: must run before {SQL:, because each {{SQL: occurrence also contains {SQL:. The
        ' single-brace pass would otherwise end the span at the first } and leave stray braces
        ' around the value.
        texto = _ReemplazaInstruccionesSql(texto, "{{SQL:", "}}")
        texto = _ReemplazaInstruccionesSql(texto, "{SQL:", "}")
        texto = _ReemplazaInstruccionesSql(texto, "<ACCION_SQL>", "</ACCION_SQL>")
        texto = _ReemplazaInstruccionesSql(texto, "<NREG_SQL>", "</NREG_SQL>")
        texto = _ReemplazaInstruccionesSql(texto, "<BOOL_SQL>", "</BOOL_SQL>")
        texto = _ReemplazaOperaciones(texto)
        ' Conditionals come in two syntaxes, <SI>…</SI> and {SI:…}. Both use ; between their
        ' parts.
        texto = ReemplazarCondicionales(texto)
        texto = ReemplazarCondicionales(texto, "{SI:", "}")
        '20220816 añado SHELL
        texto = ReemplazarFuncionesShell(texto)
        '20231205 añado MSG
        texto = ReemplazarFuncionesMsg(texto)
        '=============> ReemplazaInstruccionesSql - FIN <============
        Return texto
    End Function
#Region "<<     INSTRUCCIONES REPLACE EMBEBIDAS     >>"
    ''' <summary>
    ''' Each block is first removed from the text. Its @&lt;…&gt; codes are expanded by
    ''' STR_ReemplazaCodigosAscii, and any SQL tags inside are resolved through
    ''' ReemplazaInstruccionesSql. VCad then takes the part before the separator, and every
    ''' occurrence of that part elsewhere in the text is replaced by tSql as it stands after that
    ''' call. The loop stops after 1000 blocks.
    ''' </summary>
    Public Function ReemplazaFuncionesReplace(texto As String, Optional prefijo As String = "<REPLACE>", Optional sufijo As String = "</REPLACE>", Optional separador As String = ":") As String
        Dim n As Integer = 0
        Do While InStr(texto, prefijo) > 0
            n = n + 1
            If n > 1000 Then Exit Do
            Dim tEntre = STR_TextoEntreTexto(texto, prefijo, sufijo)
            texto = texto.Replace(prefijo & tEntre & sufijo, "")
            tEntre = STR_ReemplazaCodigosAscii(tEntre, "@<", ">")
            Dim tSql As String
            If InStr(tEntre, "{SQL:") > 0 Or InStr(tEntre, "SQL>") > 0 Then
                tSql = ReemplazaInstruccionesSql(tEntre)
            Else
                tSql = tEntre
            End If
            ' When the content holds ::, the separator switches to :: so that values with single
            ' colons can be written. The variable itself changes, so later blocks in the same call
            ' keep using ::.
            If separador = ":" Then
                If InStr(tSql, "::") > 0 Then
                    separador = "::"
                End If
            End If
            ' Content without the separator produces no substitution. The block has already been
            ' removed above, so it just vanishes.
            If InStr(tSql, separador) > 0 Then
                Dim AnteSeparador As String
                AnteSeparador = VCad(tSql, separador)
                texto = texto.Replace(AnteSeparador, tSql)
            End If
        Loop
        Return texto
    End Function
#End Region
#Region "<<     INSTRUCCIONES SHELL EMBEBIDAS     >>"
    ''' <summary>
    ''' Runs each &lt;SHELL&gt; block as an external program through Sistema.EjecutarArchivoNet and
    ''' removes the block. Optional &lt;PARAM&gt;, &lt;FOLDER&gt;, &lt;STYLE&gt;, &lt;USER&gt; and
    ''' &lt;PASSWORD&gt; tags are extracted and stripped from the block first. What remains is the
    ''' file to run. STYLE accepts HIDDEN, MAX/MAXIMIZED and MIN/MINIMIZED in any case, and anything
    ''' else gives a normal window.
    ''' </summary>
    Public Function ReemplazarFuncionesShell(texto As String) As String
        Dim n As Integer = 0
        Do
            n = n + 1
            ' After 10000 rounds, runs of blank lines are collapsed so the message box shows
            ' compact text, and the text is returned as processed so far.
            If n > 10000 Then
                Do While InStr(texto, vbCrLf & vbCrLf) > 0
                    texto = texto.Replace(vbCrLf & vbCrLf, vbCrLf)
                Loop
                MsgBox("Nº de iteraciones máximo superado <SHELL>" & vbCrLf & texto)
                Return texto
            End If
            If InStr(texto, "<SHELL>") > 0 Then
                Dim desdeShell As String = STR_TextoEntreTexto(texto, "<SHELL>", "</SHELL>")
                Dim file As String = desdeShell.Trim
                Dim param As String = ""
                If InStr(file, "<PARAM>") > 0 Then
                    param = STR_TextoEntreTexto(file, "<PARAM>", "</PARAM>")
                    file = file.Replace("<PARAM>" & param & "</PARAM>", "")
                End If
                Dim wDic As String = ""
                If InStr(file, "<FOLDER>") > 0 Then
                    wDic = STR_TextoEntreTexto(file, "<FOLDER>", "</FOLDER>")
                    file = file.Replace("<FOLDER>" & wDic & "</FOLDER>", "")
                End If
                Dim style As ProcessWindowStyle = ProcessWindowStyle.Normal
                If InStr(file, "<STYLE>") > 0 Then
                    Dim tstyle As String = STR_TextoEntreTexto(file, "<STYLE>", "</STYLE>")
                    file = file.Replace("<STYLE>" & tstyle & "</STYLE>", "")
                    Select Case tstyle.ToUpper
                        Case "HIDDEN"
                            style = ProcessWindowStyle.Hidden
                        Case "MAX", "MAXIMIZED"
                            style = ProcessWindowStyle.Maximized
                        Case "MIN", "MINIMIZED"
                            style = ProcessWindowStyle.Minimized
                        Case Else
                            style = ProcessWindowStyle.Normal
                    End Select
                End If
                Dim susUser As String = ""
                If InStr(file, "<USER>") > 0 Then
                    susUser = STR_TextoEntreTexto(file, "<USER>", "</USER>")
                    file = file.Replace("<USER>" & susUser & "</USER>", "")
                End If
                Dim susPass As String = ""
                If InStr(file, "<PASSWORD>") > 0 Then
                    susPass = STR_TextoEntreTexto(file, "<PASSWORD>", "</PASSWORD>")
                    file = file.Replace("<PASSWORD>" & susPass & "</PASSWORD>", "")
                End If
                ' A block that held only option tags launches nothing, but it is still removed
                ' from the text below.
                If file <> "" Then
                    Sistema.EjecutarArchivoNet(file, param, wDic, style, susUser, susPass)
                End If
                texto = texto.Replace("<SHELL>" & desdeShell & "</SHELL>", "")
            Else
                Exit Do
            End If
        Loop
        Return texto
    End Function
#End Region
#Region "<<     INSTRUCCIONES MSG EMBEBIDAS     >>"
    ''' <summary>
    ''' Shows the trimmed body of each &lt;MSG&gt; block in a message box, skipping blank bodies,
    ''' and deletes the block. A round proceeds only when an opening tag appears before a closing
    ''' one. So a lone tag, or a closing tag placed first, ends the loop instead of looping without
    ''' progress.
    ''' </summary>
    Public Function ReemplazarFuncionesMsg(texto As String) As String
        Dim n As Integer = 0
        Do
            n = n + 1
            If n > 10000 Then
                Do While InStr(texto, vbCrLf & vbCrLf) > 0
                    texto = texto.Replace(vbCrLf & vbCrLf, vbCrLf)
                Loop
                MsgBox("Nº de iteraciones máximo superado <MSG>" & vbCrLf & texto)
                ' On hitting the cap, this pass leaves the loop and still returns the text
                ' processed so far.
                Exit Do
            End If
            Dim i1 As Integer = InStr(texto, "<MSG>")
            Dim i2 As Integer = InStr(texto, "</MSG>")
            If i1 > 0 AndAlso i2 > i1 Then
                Dim desdeMsg As String = STR_TextoEntreTexto(texto, "<MSG>", "</MSG>")
                texto = texto.Replace("<MSG>" & desdeMsg & "</MSG>", "")
                Dim msgTxt As String = desdeMsg.Trim
                If String.IsNullOrWhiteSpace(msgTxt) = False Then
                    MsgBox(msgTxt)
                End If
            Else
                Exit Do
            End If
        Loop
        Return texto
    End Function
#End Region
#Region "<<     CONDICIONALES     >>"
    ''' <summary>
    ''' Evaluates &lt;SI&gt;condition;true text;false text&lt;/SI&gt; blocks. VCad splits the body
    ''' into the condition and the true text, and whatever remains in resto is used as the false
    ''' text. ValidarExpresion picks the branch that replaces the whole block. Example:
    ''' &lt;SI&gt;A;B;C&lt;/SI&gt; becomes B when ValidarExpresion accepts A, and C otherwise.
    ''' </summary>
    Public Function ReemplazarCondicionales(formatoEti As String, Optional prefijo As String = "<SI>", Optional sufijo As String = "</SI>", Optional separador As String = ";") As String
        Dim n As Integer
        Do
            n = n + 1
            ' Stops after 1000 blocks, or once the prefix no longer appears.
            If n > 1000 Then Exit Do
            Dim i As Integer = InStr(formatoEti, prefijo)
            If i = 0 Then Exit Do
            Dim tEntre As String = STR_TextoEntreTexto(formatoEti, prefijo, sufijo)
            Dim resto As String = tEntre
            Dim expr As String = VCad(resto, separador)
            Dim verdad As String = VCad(resto, separador)
            If EVROLIN.Datos.ValidarExpresion(expr, Nothing) = True Then
                formatoEti = formatoEti.Replace(prefijo & tEntre & sufijo, verdad)
            Else
                formatoEti = formatoEti.Replace(prefijo & tEntre & sufijo, resto)
            End If
        Loop
        Return formatoEti
    End Function
#End Region

    ''' <summary>
    ''' Maps the selected index to a connection kind. The positions must match the order in which
    ''' __ComboRellenarTipoConexion adds items, where index 0 is the blank entry. Index 0, -1 (no
    ''' selection) or anything above 7 returns SinDefinir.
    ''' </summary>
    Public Shared Function __ComboSeleccionTipoConexion(ByVal Combo As ComboBox) As TiposConexion
        Try
            Select Case Combo.SelectedIndex
                Case 1
                    Return TiposConexion.OleDB
                Case 2
                    Return TiposConexion.SQL
                Case 3
                    Return TiposConexion.ODBC
                Case 4
                    Return TiposConexion.Oracle
                Case 5
                    Return TiposConexion.MySql
                Case 6
                    Return TiposConexion.StrWS
                Case 7
                    Return TiposConexion.SQLite
                Case Else
                    Return TiposConexion.SinDefinir
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
            Return TiposConexion.SinDefinir
        End Try
    End Function
    ''' <summary>
    ''' Sets the kind and string, resets the SQL helper to its defaults, and stores any non-empty
    ''' user and password. Placeholder values ({Preguntar}, {Password}, {User}) open a credentials
    ''' dialog, and cancelling it returns False without connecting. The credentials are stored a
    ''' second time after the dialog, so the typed values replace the placeholders before the base
    ''' Conectar runs.
    ''' </summary>
    Public Overloads Function Conectar(ByVal tipoConexion_ As EVROLIN.__DB.TiposConexion, ByVal cadenaDeConexion As String, Optional ByVal usuarioCnx As String = "", Optional ByVal passwordCnx As String = "") As Boolean
        TipoConexion = tipoConexion_
        CnxCadena = cadenaDeConexion
        Me.SQL.AsignarPropiedadesDefecto()
        If usuarioCnx <> "" Then
            CnxUsuario = usuarioCnx
        End If
        If passwordCnx <> "" Then
            CnxPassword = passwordCnx
        End If
        If passwordCnx = "{Preguntar}" Or passwordCnx = "{Password}" Or usuarioCnx = "{Preguntar}" Or usuarioCnx = "{User}" Then
            If WPantalla_PreguntarUsuarioPassword(usuarioCnx, passwordCnx) = False Then Return False
        End If
        If usuarioCnx <> "" Then
            CnxUsuario = usuarioCnx
        End If
        If passwordCnx <> "" Then
            CnxPassword = passwordCnx
        End If
        CnxCadena = cadenaDeConexion
        Return MyBase.Conectar()
    End Function
    ''' <summary>
    ''' Uses the same index mapping as the ComboBox overload. When the index is 0 or outside 1-7, it
    ''' falls back to matching the text case-insensitively. Unrecognised text returns SQL rather
    ''' than SinDefinir. Example: text "sqlite" with nothing selected returns SQLite.
    ''' </summary>
    Public Shared Function __ComboSeleccionTipoConexion(ByVal Combo As ComboBoxEdit) As TiposConexion
        Try
            Select Case Combo.SelectedIndex
                Case 1
                    Return TiposConexion.OleDB
                Case 2
                    Return TiposConexion.SQL
                Case 3
                    Return TiposConexion.ODBC
                Case 4
                    Return TiposConexion.Oracle
                Case 5
                    Return TiposConexion.MySql
                Case 6
                    Return TiposConexion.StrWS
                Case 7
                    Return TiposConexion.SQLite
                Case Else
                    Select Case Combo.Text.ToUpper
                        Case "OLEDB"
                            Return TiposConexion.OleDB
                        Case "SQL", "SQL SERVER"
                            Return TiposConexion.SQL
                        Case "ODBC"
                            Return TiposConexion.ODBC
                        Case "ORACLE"
                            Return TiposConexion.Oracle
                        Case "MYSQL"
                            Return TiposConexion.MySql
                        Case "STRWS"
                            Return TiposConexion.StrWS
                        Case "SQLITE"
                            Return TiposConexion.SQLite
                    End Select
                    Return TiposConexion.SQL
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
            Return TiposConexion.SinDefinir
        End Try
    End Function
    ''' <summary>
    ''' Fills the combo in the order the selection functions rely on: blank, Ole DB, SQL Server,
    ''' ODBC, Oracle, MySql, StrWS and SQLite at indices 0-7. With ignorarSiYaEstaRelleno (the
    ''' default), a combo that already has items is left alone and True is returned. A Nothing combo
    ''' returns False.
    ''' </summary>
    Public Shared Function __ComboRellenarTipoConexion(ByVal combo As ComboBox, Optional ByVal ignorarSiYaEstaRelleno As Boolean = True) As Boolean
        Try
            If combo Is Nothing Then Return False
            If combo.Items.Count > 0 Then
                If ignorarSiYaEstaRelleno Then Return True
            End If
            combo.Items.Clear()
            combo.Items.Add("")
            combo.Items.Add("Ole DB")
            combo.Items.Add("SQL Server")
            combo.Items.Add("ODBC")
            combo.Items.Add("Oracle")
            combo.Items.Add("MySql")
            combo.Items.Add("StrWS")
            combo.Items.Add("SQLite")
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same list for the editor combo, written through Properties.Items. Both lists must stay in
    ''' step with the index mapping above.
    ''' </summary>
    Public Shared Function __ComboRellenarTipoConexion(ByVal combo As ComboBoxEdit, Optional ByVal ignorarSiYaEstaRelleno As Boolean = True) As Boolean
        Try
            If combo Is Nothing Then Return False
            If combo.Properties.Items.Count > 0 Then
                If ignorarSiYaEstaRelleno Then Return True
            End If
            combo.Properties.Items.Clear()
            combo.Properties.Items.Add("")
            combo.Properties.Items.Add("Ole DB")
            combo.Properties.Items.Add("SQL Server")
            combo.Properties.Items.Add("ODBC")
            combo.Properties.Items.Add("Oracle")
            combo.Properties.Items.Add("MySql")
            combo.Properties.Items.Add("StrWS")
            combo.Properties.Items.Add("SQLite")
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets one field to the same new value in every row that ValoresId identifies. CampoId is a
    ''' comma list of key columns. For each row, the key values become SQL literals by column type,
    ''' and the name/value pairs are joined with tabs for CambiarValorDeCampo. An empty answer from
    ''' CVC_ConfirmarNuevoValor aborts before any update. A key that fails the date or number check
    ''' ends the call with 0, even if earlier rows were already changed.
    ''' </summary>
    Public Overloads Function CambiarValorCampo(ByVal ValoresId As DataTable, ByVal Tabla As String, ByVal Campo As String, Optional ByVal DenominacionCampo As String = "", Optional ByVal ConfirmarCambio As Boolean = False, Optional ByVal ValorDado As String = "", Optional ByVal ValorDefecto As String = "", Optional ByVal CampoId As String = "Id", Optional ByVal LInfo As Label = Nothing) As Integer
        If Not ValoresId Is Nothing Then
            'ASIGNANDO VALOR AL CAMPO
            Dim tCampoId() As String
            Dim nCampoId As Integer
            Dim NCV As Integer
            Dim dr As DataRow
            ' Example: CampoId "Serie,Numero" gives two keys. A row with Serie A and Numero 7
            ' becomes Serie TAB quoted A TAB Numero TAB 7, with the exact literals coming from
            ' PonComillas and A_Numero.
            tCampoId = CampoId.Split(",")
            nCampoId = tCampoId.GetUpperBound(0) + 1
            Dim nuevoValor As String = CVC_ConfirmarNuevoValor(ValorDado, ValorDefecto, ConfirmarCambio, Tabla, Campo, DenominacionCampo)
            If nuevoValor = "" Then Return 0
            'CAMBIANDO VALOR
            For Each dr In ValoresId.Rows
                If nCampoId > 0 Then
                    Dim valorCampoId As String = ""
                    For Each clave As String In tCampoId
                        Dim valor As String = dr(clave).ToString
                        If Info.EsTexto(Tabla, clave, 0) = True Then
                            valor = SQL.PonComillas(valor)
                        ElseIf Me.Info.EsFecha(Tabla, clave) Then
                            If IsDate(valor) = True Then
                                valor = SQL.A_Fecha(CType(valor, Date), False)
                            Else
                                MsgBox("Id Incorrecto. No es fecha:" & valor)
                                Return 0
                            End If
                        ElseIf Me.Info.EsNumerico(Tabla, clave) Then
                            If IsNumeric(valor) Then
                                valor = SQL.A_Numero(CDbl(valor))
                            Else
                                MsgBox("Id Incorrecto. No es un número:" & valor)
                                Return 0
                            End If
                        Else
                            valor = SQL.PonComillas(valor)
                        End If
                        If valorCampoId = "" Then
                        Else
                            valorCampoId = valorCampoId & Chr(9)
                        End If
                        valorCampoId = valorCampoId & clave & Chr(9) & valor
                    Next
                    ' NCV adds up the counts returned by CambiarValorDeCampo. The error message
                    ' therefore appears only while no row at all has been changed yet.
                    NCV = NCV + CambiarValorDeCampo(Tabla, valorCampoId, Campo & Chr(9) & nuevoValor)
                    If NCV = 0 Then
                        MsgBox("Error cambiando campo: Tabla:" & Tabla & vbCrLf & "NCV (ID):" & valorCampoId & vbCrLf & "CAMBIO:" & Campo & Chr(9) & nuevoValor)
                    End If
                    ' Progress is shown as changed rows over total rows.
                    If Not LInfo Is Nothing Then
                        LInfo.Text = Format(NCV, "") & "/" & Format(ValoresId.Rows.Count, "")
                        LInfo.Refresh()
                    End If
                End If
            Next
            Util.DarMensaje("OK " & NCV & " actualizados.")
            If Not LInfo Is Nothing Then LInfo.Text = ""
            Return NCV
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Same flow as CambiarValorCampo, but the keys come from the selected ListView items. The
    ''' first key is read from the item text and key k from SubItems(k), so the key columns must be
    ''' the leading columns of the list, in CampoId order. Exceptions are reported through
    ''' MostrarError and give 0.
    ''' </summary>
    Public Function LV_CambiarValorCampoSeleccion(ByVal LV As ListView, ByVal Tabla As String, ByVal Campo As String, Optional ByVal DenominacionCampo As String = "", Optional ByVal ConfirmarCambio As Boolean = False, Optional ByVal ValorDado As String = "", Optional ByVal ValorDefecto As String = "", Optional ByVal CampoId As String = "Id", Optional ByVal LInfo As Label = Nothing) As Integer
        Try
            Dim tCampoId() As String = CampoId.Split(",")
            Dim nCampoId As Integer = tCampoId.GetUpperBound(0) + 1
            Dim NCV As Integer
            'ASIGNANDO VALOR AL CAMPO
            Dim nuevoValor As String = CVC_ConfirmarNuevoValor(ValorDado, ValorDefecto, ConfirmarCambio, Tabla, Campo, DenominacionCampo)
            If nuevoValor = "" Then Return 0
            'CAMBIANDO VALOR
            For Each item As ListViewItem In LV.SelectedItems
                Dim valorItem As String
                If nCampoId > 0 Then
                    Dim valorCampoId As String = ""
                    For nClave As Integer = 0 To nCampoId - 1
                        If nClave = 0 Then
                            valorItem = item.Text
                        Else
                            valorItem = item.SubItems(nClave).Text
                        End If
                        If Info.EsTexto(Tabla, tCampoId(nClave), 0) = True Then
                            valorItem = SQL.PonComillas(valorItem)
                        ElseIf Info.EsFecha(Tabla, tCampoId(nClave)) = True Then
                            If IsDate(valorItem) = True Then
                                valorItem = SQL.A_Fecha(CType(valorItem, Date), False)
                            Else
                                MsgBox("Id Incorrecto. No es fecha:" & valorItem)
                                Return 0
                            End If
                        ElseIf Info.EsNumerico(Tabla, tCampoId(nClave)) Then
                            If IsNumeric(valorItem) = True Then
                                valorItem = SQL.A_Numero(CDbl(valorItem))
                            Else
                                MsgBox("Id Incorrecto. No es número:" & valorItem)
                                Return 0
                            End If
                        Else
                            valorItem = SQL.PonComillas(valorItem)
                        End If
                        If valorCampoId = "" Then
                        Else
                            valorCampoId = valorCampoId & Chr(9)
                        End If
                        valorCampoId = valorCampoId & tCampoId(nClave) & Chr(9) & valorItem
                    Next
                    NCV = NCV + CambiarValorDeCampo(Tabla, valorCampoId, Campo & Chr(9) & nuevoValor)
                    If NCV = 0 Then
                        MsgBox("Error cambiando campo: Tabla:" & Tabla & vbCrLf & "NCV (ID):" & valorCampoId & vbCrLf & "CAMBIO:" & Campo & Chr(9) & nuevoValor)
                    End If
                    If Not LInfo Is Nothing Then
                        LInfo.Text = Format(NCV, "") & "/" & Format(LV.SelectedItems.Count, "")
                        LInfo.Refresh()
                    End If
                End If
            Next
            Util.DarMensaje("OK " & NCV & " actualizados.")
            If Not LInfo Is Nothing Then LInfo.Text = ""
            Return NCV
        Catch ex As Exception
            MostrarError(ex)
            Return 0
        End Try
    End Function
    'Devuelve el nuevo valor del campo o una cadena vacía
    Private Function CVC_ConfirmarNuevoValor(ByVal ValorDado As String, ByVal ValorDefecto As String, ByVal ConfirmarCambio As Boolean, ByVal Tabla As String, ByVal Campo As String, ByVal DenominacionCampo As String) As String
        Try
            Dim tcampo As EVROLIN.Datos.TiposBasicos
            Info.DimeDataType(Tabla, Campo, tcampo)
            If DenominacionCampo = "" Then DenominacionCampo = Campo
            Dim NuevoValor As String
            If ValorDado <> "" Then
                NuevoValor = ValorDado
            Else
                NuevoValor = ValorDefecto
                If StrInputBox("Nuevo valor de " & DenominacionCampo & ":" & vbCrLf & "(NULL para asignar un valor nulo)", NuevoValor, tcampo = EVROLIN.Datos.TiposBasicos.Numero, tcampo = EVROLIN.Datos.TiposBasicos.Fecha) = False Then
                    Util.DarMensaje("Cancelado")
                    Return ""
                End If
            End If
            If NuevoValor = "NULL" Then
                ConfirmarCambio = True
                '20250218 omito comillas
            Else
                If tcampo = EVROLIN.Datos.TiposBasicos.Fecha Then
                    If Not IsDate(NuevoValor) Then
                        MsgBox(NuevoValor & " es una fecha incorrecta." & vbCrLf & "Debe indicar un valor de fecha correcto")
                        Return ""
                    End If
                    Dim conHoras As Boolean
                    ' A value typed with a time part, such as 14:30, contains a colon, so conHoras
                    ' is True and the literal keeps the time. A value without a colon gives a
                    ' date-only literal.
                    If InStr(NuevoValor, ":") > 0 Then
                        conHoras = True
                    Else
                        conHoras = False
                    End If
                    NuevoValor = SQL.A_Fecha(CType(NuevoValor, Date), conHoras)
                ElseIf tcampo = EVROLIN.Datos.TiposBasicos.Numero Or tcampo = EVROLIN.Datos.TiposBasicos.Boleano Then
                    If Not IsNumeric(NuevoValor) Then
                        MsgBox(NuevoValor & " no es un número correcto." & vbCrLf & "Debe indicar un valor numérico")
                        Return ""
                    End If
                    ' A value that parses to 0 also forces the confirmation prompt.
                    If NuevoValor.A_Double = 0 Then
                        ConfirmarCambio = True
                    End If
                    NuevoValor = SQL.A_Numero(CDbl(NuevoValor))
                ElseIf tcampo = EVROLIN.Datos.TiposBasicos.Unicode Then
                    NuevoValor = SQL.PonComillas(NuevoValor)
                    ' If PonComillas yields the literal NULL, the N prefix is skipped so the
                    ' result is not NNULL.
                    If NuevoValor = "NULL" Then
                    Else
                        NuevoValor = "N" & NuevoValor
                    End If
                Else
                    NuevoValor = SQL.PonComillas(NuevoValor)
                End If
            End If
            If ConfirmarCambio = True Then
                If MsgBox("Se va a asignar un valor igual a " & NuevoValor, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Util.DarMensaje("Cancelado")
                    Return ""
                End If
            End If
            Return NuevoValor
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Sincroniza varias tablas siguiendo un campo clave. Si el registro existe, lo modifica, si no lo crea.
    ''' También puede borrar los registros que no coinciden.
    ''' </summary>
    ''' <param name="dbOrigen"></param>
    ''' <param name="dbDestino"></param>
    ''' <param name="tablaOrigen"></param>
    ''' <param name="tablaDestino"></param>
    ''' <param name="CamposClave"></param>
    ''' <param name="CamposASincronizar"></param>
    ''' <param name="Condicion"></param>
    ''' <param name="OperacionDatosExistentes"></param>
    ''' <param name="LInfo"></param>
    ''' <param name="LV"></param>
    ''' <returns></returns>
    Public Shared Function __SincronizarTablas(ByRef dbOrigen As __DB, ByRef dbDestino As __DB, ByVal tablaOrigen As String, ByVal tablaDestino As String, ByVal CamposClave As String, Optional ByVal CamposASincronizar As String = "*", Optional ByVal Condicion As String = "", Optional ByVal OperacionDatosExistentes As OperacionesSincronizarDatosExistentes = OperacionesSincronizarDatosExistentes.Ignorar, Optional ByRef LInfo As Windows.Forms.Label = Nothing, Optional ByRef LV As ListView = Nothing) As Integer
        ' Rows cannot be compared without key columns. With a ListView, the error is added as a
        ' timestamped item and 0 is returned. Otherwise an exception is thrown.
        If CamposClave.Trim = "" Then
            Dim error_ As String = "DEBE DEFINIR CAMPOS CLAVE"
            If Not LV Is Nothing Then
                Dim itemError As ListViewItem = LV.Items.Add(Format(Now, "dd/MM/yyyy HH:mm"))
                itemError.SubItems.Add(error_)
                Return 0
            End If
            Throw New Exception(error_)
        End If
        Dim tCampoClave() As String = CamposClave.Split(",")
        If CamposASincronizar = "" Then CamposASincronizar = "*"
        Dim sql As String
        sql = "SELECT " & CamposASincronizar & " FROM " & tablaOrigen
        If Condicion <> "" Then sql = sql & " WHERE " & Condicion
        ' Both sides are read with the same columns, the same filter and an ORDER BY on the keys.
        ' That is what lets the loop below walk them as a sorted merge in one pass, advancing
        ' whichever side holds the smaller key.
        sql = sql & " ORDER BY " & CamposClave
        Dim dtOrigen As DataTable = dbOrigen.DataTable(sql)
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<
        sql = "SELECT " & CamposASincronizar & " FROM " & tablaDestino
        If Condicion <> "" Then sql = sql & " WHERE " & Condicion
        sql = sql & " ORDER BY " & CamposClave
        Dim dt As DataTable = dbDestino.DataTable(sql)

        Dim registrosProcesados As Integer
        'Condicion de salida
        Dim nRegistros As Integer = dt.Rows.Count
        Dim nReg As Integer = 0
        Dim dr As DataRow = Nothing
        If nRegistros > 0 Then dr = dt.Rows(nReg)
        For Each drOR As DataRow In dtOrigen.Rows
            If Not LInfo Is Nothing Then
                LInfo.Text = registrosProcesados
                LInfo.Refresh()
            End If
            ' Once the destination is empty or exhausted, each remaining source row is simply
            ' inserted into it.
            If nRegistros = 0 OrElse nReg >= nRegistros Then
                '<<<         NO EXISTE DESTINO O HAY MAS REGISTROS EN ORIGEN QUE EN DESTINO          >>>
                dbOrigen.CopiarRegistro(dbDestino, tablaOrigen, tablaDestino, drOR, False)
            Else
                '<<<     SI QUE EXISTE DESTINO, COMPARAR         >>>
                Do
                    ' Example with source keys 1,3 and destination keys 2,3. Source 1 against
                    ' destination 2 gives 1, so 1 is copied and nReg is stepped back to cancel the
                    ' increment below. Source 3 against destination 2 gives 2, so destination 2 is
                    ' deleted, copied back or ignored, and nReg moves to destination 3. Then 3
                    ' against 3 gives 0 and that destination row is updated.
                    Select Case __ComparaDR(drOR, dr, tCampoClave)
                        Case 0
                            '=>= IGUALES 
                            'comparar los dos datatables, actualizando el destino con los datos del origen
                            sql = ""
                            Dim HayDiferencias As Boolean = False
                            ' Each source column adds a SET item built by __CampoIgualValor for
                            ' the destination's connection kind, so the selected columns must
                            ' exist in both tables.
                            For Each dc As DataColumn In dtOrigen.Columns
                                Dim campo As String = dc.ColumnName
                                Dim tipoCampo As String = dc.DataType.ToString
                                Dim valor As Object = drOR(campo)
                                If valor Is dr(campo) Then
                                    Continue For
                                End If
                                If sql <> "" Then
                                    sql = sql & ","
                                End If
                                sql = sql & __SQL.__CampoIgualValor(campo, tipoCampo, valor, "=", dbDestino.TipoConexion)
                                HayDiferencias = True
                            Next
                            If HayDiferencias Then
                                ' The WHERE clause is built from the destination row's key values,
                                ' with IS passed to __DimeCondicion as the comparison operator.
                                sql = "UPDATE " & tablaDestino & " SET " & sql & " WHERE " & __SQL.__DimeCondicion(tCampoClave, dr, " IS ")
                                dbDestino.EjecutarSql(sql)
                            End If
                            Exit Do
                        Case 1
                            '=>= ORIGEN MENOR QUE DESTINO (falta en destino)
                            dbOrigen.CopiarRegistro(dbDestino, tablaOrigen, tablaDestino, drOR, False)
                            ' La línea de destino sigue pendiente para el siguiente registro de origen
                            nReg = nReg - 1
                            Exit Do
                        Case 2
                            '=>= DESTINO MENOR QUE ORIGEN (sobra en destino)
                            Select Case OperacionDatosExistentes
                                Case OperacionesSincronizarDatosExistentes.Borrar
                                    Dim Condi As String = __SQL.__DimeCondicion(tCampoClave, dr, " IS ")
                                    sql = "DELETE FROM " & tablaDestino & " WHERE " & Condi
                                    dbDestino.EjecutarSql(sql)
                                Case OperacionesSincronizarDatosExistentes.Copiar
                                    ' Copiar writes the surplus destination row back into the
                                    ' source table, so rows found only in the destination also end
                                    ' up in the source.
                                    dbDestino.CopiarRegistro(dbOrigen, tablaDestino, tablaOrigen, dr, False)
                            End Select
                            ' El mismo registro de origen se compara con la siguiente línea de destino
                            nReg = nReg + 1
                            ' If the destination runs out while surplus rows are being skipped,
                            ' the current source row has no match and is inserted before the loop
                            ' is left.
                            If nReg >= nRegistros Then
                                dbOrigen.CopiarRegistro(dbDestino, tablaOrigen, tablaDestino, drOR, False)
                                Exit Do
                            End If
                            dr = dt.Rows(nReg)
                    End Select
                Loop
                'Lleva a la siguiente linea de destino
                nReg = nReg + 1
                ' The guard keeps dr on the last row once the destination is exhausted. Later
                ' source rows then take the insert-only branch.
                If nReg < nRegistros Then dr = dt.Rows(nReg)
            End If
            ' Counts the source rows handled. That count is returned, not the number of database
            ' changes.
            registrosProcesados = registrosProcesados + 1
        Next
        '<<<<<<<<<<<<<<<<<<<<<<<<<
        '================================================================================================
        '================        BORRAR EN DESTINO AQUELLOS REGISTROS INEXISTENTES EN ORIGEN     =========
        '================================================================================================
        'Si en el TAB destino hay registros por eliminar, los borro
        For contadorclave As Integer = nReg To nRegistros - 1
            ' Destination rows after the last matched position have keys larger than every source
            ' key. They get the same Borrar, Copiar or Ignorar treatment as surplus rows inside
            ' the merge.
            dr = dt.Rows(contadorclave)
            Select Case OperacionDatosExistentes
                Case OperacionesSincronizarDatosExistentes.Borrar
                    Dim Condi As String = __SQL.__DimeCondicion(tCampoClave, dr, " IS ")
                    sql = "DELETE FROM " & tablaDestino & " WHERE " & Condi
                    dbDestino.EjecutarSql(sql)
                Case OperacionesSincronizarDatosExistentes.Copiar
                    dbDestino.CopiarRegistro(dbOrigen, tablaDestino, tablaOrigen, dr, False)
            End Select
        Next
        Return registrosProcesados
    End Function
    ''' <summary>
    ''' After the base class has handled its own placeholders, each {{VAR:type:question}} is asked
    ''' for with StrInputBox and replaced by a literal for tipoCnx. Dates use the connection's
    ''' default date format, numbers go through __A_Numero, and text is wrapped in the connection's
    ''' default quote. Unknown types insert the typed text as is. Processing stops once more than
    ''' 500 placeholders have been handled.
    ''' </summary>
    Public Shared Shadows Function __PreguntarVariablesInstruccionSql(ByVal instruccionSql As String, ByVal tipoCnx As EVROLIN.__DB.TiposConexion) As String
        Dim resultado As String = EVROLIN.__DB.__PreguntarVariablesInstruccionSql(instruccionSql, tipoCnx)
        Dim n As Integer = 0
        Do While InStr(resultado, "{{VAR:") > 0
            n = n + 1
            Dim tEntre As String = STR_TextoEntreTexto(resultado, "{{VAR:", "}}")
            Dim valor As String = tEntre
            ' A blank {{VAR:}} is replaced by its own blank content, which removes the tag.
            If tEntre.Trim <> "" Then
                Dim tipo As String = VCad(valor, ":")
                Dim pregunta As String = VCad(valor, ":")
                Dim esNumero As Boolean = False
                Dim esFecha As Boolean = False
                Select Case tipo.ToUpper
                    Case "DATE", "FECHA", "F", "DATETIME", "H", "FH"
                        esFecha = True
                    Case "I", "INT", "D", "DECIMAL", "DOUBLE", "S", "SINGLE"
                        esNumero = True
                End Select
                ' The question repeats until StrInputBox returns True, so cancelling asks again
                ' instead of aborting.
                Do
                    If StrInputBox(pregunta, valor, esNumero, esFecha) Then
                        ' A value that fails IsDate or IsNumeric for its type is inserted exactly
                        ' as typed, without conversion.
                        Select Case tipo.ToUpper
                            Case "DATE", "FECHA", "F"
                                If IsDate(valor) Then valor = __SQL.__A_Fecha(CDate(valor), False, __SQL.__formatoFechasDefectoSql(tipoCnx))
                            Case "FH", "H", "DATETIME"
                                If IsDate(valor) Then valor = __SQL.__A_Fecha(CDate(valor), True, __SQL.__formatoFechasDefectoSql(tipoCnx))
                            Case "I", "INT"
                                If IsNumeric(valor) Then valor = __SQL.__A_Numero(CInt(valor))
                            Case "D", "DECIMAL", "DOUBLE", "S", "SINGLE", "DEC"
                                If IsNumeric(valor) Then valor = __SQL.__A_Numero(CDbl(valor))
                            Case "T", "TEXT", "TEXTO"
                                valor = SQL_EntreComillas(valor, __SQL.__ComillaDefecto(tipoCnx))
                        End Select
                        Exit Do
                    End If
                Loop
            End If
            resultado = resultado.Replace("{{VAR:" & tEntre & "}}", valor)
            If n > 500 Then Exit Do
        Loop
        Return resultado
    End Function
    ''' <summary>
    ''' Sends the instance call to the shared version with this connection's kind.
    ''' </summary>
    Public Overloads Overrides Function PreguntarVariablesInstruccionSql(ByVal instruccionSql As String) As String
        Return __PreguntarVariablesInstruccionSql(instruccionSql, TipoConexion)
    End Function
    ''' <summary>
    ''' The combo is cleared before the query runs, so it is already empty if DataTable throws.
    ''' LongCampo_0 and the optional blank first line are passed on to Combo.Rellena.
    ''' </summary>
    Public Shadows Function Combo_Rellenar(ByVal InstruccionSql As String, ByRef Combo As ToolStripComboBox, Optional ByVal LongCampo_0 As Integer = 15, Optional ByVal ColocarLineaEnBlanco As Boolean = True) As Boolean
        Combo.Items.Clear()
        Dim DT As DataTable = DataTable(InstruccionSql)
        Return MITEVEX.Form.Control.Combo.Rellena(DT, Combo, LongCampo_0, ColocarLineaEnBlanco)
    End Function
    Public Shadows Function Combo_Rellenar(ByVal InstruccionSql As String, ByRef Combo As ComboBox, Optional ByVal LongCampo_0 As Integer = 15, Optional ByVal ColocarLineaEnBlanco As Boolean = True) As Boolean
        Combo.Items.Clear()
        Dim DT As DataTable = DataTable(InstruccionSql)
        Return MITEVEX.Form.Control.Combo.Rellena(DT, Combo, LongCampo_0, ColocarLineaEnBlanco)
    End Function
    ''' <summary>
    ''' Same as EjecutarSql, except that a failure is shown together with the statement and 0 is
    ''' returned instead of an exception.
    ''' </summary>
    Public Function EjecutarSql_MsgFallo(ByVal InstruccionSql As String) As Integer
        Try
            Return EjecutarSql(InstruccionSql)
        Catch ex As Exception
            MostrarError(ex, "Fallo ejecutando SQL: " & InstruccionSql)
            Return 0
        End Try
    End Function
    Public Function Lista_Rellenar(ByVal instruccionSql As String, ByRef Lista As ListBox, Optional ByVal LongCampo0_Tab_LongCampo1 As String = "", Optional ByVal Alineacion01Campo0_Tab_Alineacion01Campo1 As String = "") As Boolean
        Dim DT As Data.DataTable = DataTable(instruccionSql)
        Return MITEVEX.Form.Control.List.Rellenar(Lista, DT, LongCampo0_Tab_LongCampo1, Alineacion01Campo0_Tab_Alineacion01Campo1)
    End Function
    ''' <summary>
    ''' Holds the statement of the last LV_Rellenar that completed, after variable prompting. The
    ''' StrWS branch returns earlier and leaves it unchanged.
    ''' </summary>
    Public Shadows Property LV_UltimaSql As String
    ''' <summary>
    ''' RELLENAR LA LISTA CON LOS DATOS DE UNA INSTRUCCION SQL
    ''' </summary>
    ''' <param name="LV">Lista a rellenar</param>
    ''' <param name="instruccionSql">Instrucción SQL que proporciona los datos o DataRow si se envia por tag</param>
    ''' <param name="DT_Schema">Opcional. Si se crea un datatable sin datos, se puede pasar en este objeto el primer schematable configurado</param>
    ''' <param name="propColumnas">Opcional. Si se proporciona la alineación y longitud de las columnas</param>
    ''' <param name="omitirEncabezamientos">Opcional(false). True para que no ponga los encabezamientos, pero los usa si existen.</param>
    ''' <param name="numeroFilas">Opcional(0). Limita el número de registros</param>
    ''' <returns>Numero de filas encontradas</returns>
    ''' <remarks></remarks>
    Public Overloads Function LV_Rellenar(ByRef LV As Windows.Forms.ListView, ByVal instruccionSql As String, Optional ByVal DT_Schema As DataTable = Nothing, Optional ByVal propColumnas() As Form.Control.LV.PropiedadesColumnas = Nothing, Optional ByVal omitirEncabezamientos As Boolean = False, Optional ByVal numeroFilas As Integer = 0, Optional ByVal mantenerRegistroActual As Boolean = False, Optional ByVal ultimaColumnaEnTag As Boolean = False) As Long
        Dim nfilas As Long
        Try
            Dim registroActual As Integer
            ' The selected index is remembered before the list is cleared, and restored after
            ' filling. Only indices above 0 are reselected.
            If mantenerRegistroActual = True Then
                If LV.SelectedItems.Count > 0 Then
                    registroActual = LV.SelectedItems.Item(0).Index
                End If
            End If
            LV.Items.Clear()
            LV.Cursor = Cursors.WaitCursor
            LV.Refresh()
            ' BeginUpdate pairs with EndUpdate in the Finally block. So the list repaints once,
            ' and the cursor is restored even on error.
            LV.BeginUpdate()
            ' Omitting headers only works when columns already exist. With no columns, headers are
            ' built anyway.
            If omitirEncabezamientos And LV.Columns.Count = 0 Then omitirEncabezamientos = False
            ' Variable placeholders are prompted for unless NoPreguntarVariables is set. The
            ' resolved text is what runs and what is stored in LV_UltimaSql.
            If NoPreguntarVariables = False Then
                instruccionSql = PreguntarVariablesInstruccionSql(instruccionSql)
            End If
            ' Each provider opens its own connection and streams rows through a data reader into
            ' the private overload. StrWS has no reader: it loads a DataTable and hands it to
            ' RellenaLV together with mantenerRegistroActual, returning straight away.
            Select Case TipoConexion
                Case TiposConexion.OleDB
                    Using CnxOleDb As New OleDbConnection(CnxCadenaCompleta)
                        CnxOleDb.Open()
                        Dim DrOleDb As IDataReader = __DimeDataReader(instruccionSql, CnxOleDb, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrOleDb, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrOleDb.Close()
                        CnxOleDb.Close()
                    End Using
                Case TiposConexion.SQL
                    Using CnxSql As New SqlConnection(CnxCadenaCompleta)
                        CnxSql.Open()
                        Dim DrSql As IDataReader = __DimeDataReader(instruccionSql, CnxSql, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrSql, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrSql.Close()
                        CnxSql.Close()
                    End Using
                Case TiposConexion.ODBC
                    Using CnxOdbc As New OdbcConnection(CnxCadenaCompleta)
                        CnxOdbc.Open()
                        Dim DrOdbc As IDataReader = __DimeDataReader(instruccionSql, CnxOdbc, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrOdbc, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrOdbc.Close()
                        CnxOdbc.Close()
                    End Using
                Case TiposConexion.Oracle
                    Using CnxOracle As New OracleConnection(CnxCadenaCompleta)
                        CnxOracle.Open()
                        Dim DrOracle As IDataReader = __DimeDataReader(instruccionSql, CnxOracle, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrOracle, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrOracle.Close()
                        CnxOracle.Close()
                    End Using
                Case TiposConexion.MySql
                    Using CnxMySql As New MySqlConnection(CnxCadenaCompleta)
                        CnxMySql.Open()
                        Dim DrMySql As IDataReader = __DimeDataReader(instruccionSql, CnxMySql, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrMySql, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrMySql.Close()
                        CnxMySql.Close()
                    End Using
                Case TiposConexion.SQLite
                    Using CnxSQLite As New SQLiteConnection(CnxCadenaCompleta)
                        CnxSQLite.Open()
                        Dim DrSQLite As IDataReader = __DimeDataReader(instruccionSql, CnxSQLite, CommandBehavior.Default, CnxTimeOut_s)
                        nfilas = LV_Rellenar(LV, DrSQLite, DT_Schema, propColumnas, omitirEncabezamientos, numeroFilas, ultimaColumnaEnTag)
                        DrSQLite.Close()
                        CnxSQLite.Close()
                    End Using
                Case TiposConexion.StrWS
                    Dim dtStrWS As DataTable = DataTable(instruccionSql)
                    Return Form.Control.LV.RellenaLV(LV, dtStrWS, propColumnas, omitirEncabezamientos, numeroFilas, mantenerRegistroActual, ultimaColumnaEnTag)
            End Select
            If mantenerRegistroActual = True Then
                ' Example: if item 12 was selected and only 8 rows come back, index 7 is selected
                ' and scrolled into view.
                If registroActual > 0 Then
                    If LV.Items.Count > 0 Then
                        If LV.Items.Count > registroActual Then
                        Else
                            registroActual = LV.Items.Count - 1
                        End If
                        LV.Items(registroActual).Selected = True
                        LV.EnsureVisible(registroActual)
                    End If
                End If
            End If
            LV_UltimaSql = instruccionSql
            Return nfilas
        Catch ex As Exception
            MostrarError(ex, "Error rellenando lista")
            Return 0
        Finally
            LV.EndUpdate()
            LV.Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Decides whether to write headers, then fills rows. With OmitirEncabezamientos the existing
    ''' columns are kept. Otherwise headers come from DT_Schema, which is read from the reader when
    ''' not supplied. Rows are filled only when headers were kept or PonEncabezamientos placed at
    ''' least one; otherwise 0 is returned. DT_Schema is ByRef, so a schema read here flows back to
    ''' the caller.
    ''' </summary>
    Private Overloads Function LV_Rellenar(ByRef LV As Windows.Forms.ListView, ByRef DR As System.Data.IDataReader, ByRef DT_Schema As DataTable, ByVal PropColumnas() As Form.Control.LV.PropiedadesColumnas, ByVal OmitirEncabezamientos As Boolean, ByVal NumeroFilas As Integer, ByVal UltimaColumnaEnTag As Boolean) As Long
        Dim PonerEncabezamientos As Boolean
        If OmitirEncabezamientos = True Then
            PonerEncabezamientos = True
        Else
            If IsNothing(DT_Schema) Then
                DT_Schema = DimeSchemaTable(DR)
            End If
            If Form.Control.LV.PonEncabezamientos(LV, DT_Schema, PropColumnas, UltimaColumnaEnTag) > 0 Then
                PonerEncabezamientos = True
            End If
        End If
        If PonerEncabezamientos = True Then
            Return Form.Control.LV.RellenaFilas(LV, DR, PropColumnas, NumeroFilas, UltimaColumnaEnTag)
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Renders the query result as text, with tabs and CRLF by default, and puts it on the
    ''' clipboard. The True argument lets the clipboard convert the text to other formats.
    ''' </summary>
    Public Shadows Function CopiarAlPortapapeles(ByVal InstruccionSQL As String, Optional ByVal SeparadorCampos As String = Chr(9), Optional ByVal SeparadorLinea As String = vbCrLf) As Boolean
        Dim Txt As String = CopiarACadenaTexto(InstruccionSQL, SeparadorCampos, SeparadorLinea)
        Dim d As New DataObject()
        d.SetData(DataFormats.Text, True, Txt)
        Clipboard.SetDataObject(d)
        Return True
    End Function
    ''' <summary>
    ''' Loads the XML, with an optional XSD, into a DataSet and inserts the pending rows through
    ''' DataSetImportarDatos. AcceptChanges runs only if that import succeeded. The return value
    ''' reports only whether a DataSet was produced; import failures go to FLog.
    ''' </summary>
    Public Function XML_ImportarArchivo(ByVal ArchivoXml As String, Optional ByVal ArchivoXsd As String = "", Optional ByRef FLog As FListaMensajes = Nothing) As Boolean
        Dim ds As DataSet
        ds = XML_GeneraDataSet(ArchivoXml, ArchivoXsd)
        If IsNothing(ds) = False Then
            ' GetChanges passes only rows with pending changes. Rows just read from XML are in the
            ' Added state, so all of them are included.
            Dim ds1 As DataSet = ds.GetChanges
            If DataSetImportarDatos(ds1, FLog) = True Then
                ds.AcceptChanges()
            End If
            ds1.Dispose()
            ds.Dispose()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Inserts each row of DT into the table named by DT.TableName, building a tab-separated
    ''' name/value list for NuevoRegistro. Each non-empty value is adapted to the destination column
    ''' type from the schema, then formatted by SQL.FormateaValor, and empty values become NULL.
    ''' Failed inserts are logged and make the result False. Exceptions are logged and rethrown.
    ''' </summary>
    Public Function DataTableImportarDatos(ByRef DT As DataTable, Optional ByRef FLog As FListaMensajes = Nothing, Optional ByRef LInfo As Windows.Forms.Label = Nothing) As Boolean
        Try
            Dim sepDec As String = SYS_SeparadorDecimal
            ' The numeric adjustment below needs a decimal separator, so the import refuses to
            ' start without one.
            If sepDec = "" Then
                Throw New Exception("Separador decimal de Windows mal definido")
            End If
            Dim tablaDestino As String = DT.TableName
            If Not LInfo Is Nothing Then
                LInfo.Text = tablaDestino
                LInfo.Refresh()
            End If
            Dim hayError As Boolean = False
            ' The destination schema is read once and handed to DimeDataType for every field,
            ' rather than queried per value.
            Dim sDtTable As DataTable = DimeSchemaTable("SELECT * FROM " & tablaDestino)
            For Each dr As DataRow In DT.Rows
                Dim ta As String = ""
                For Each dc As DataColumn In DT.Columns
                    If ta <> "" Then ta = ta & vbTab
                    Dim campo As String = dc.ColumnName
                    Dim valor As String = dr(campo).ToString
                    If valor = "" Then
                        valor = "NULL"
                    Else
                        'Controlar los medios de campos numéricos y separador decimal de windows
                        Dim tcampo As EVROLIN.Datos.TiposBasicos
                        Dim longitud As Integer
                        Dim tipoSql As String = ""
                        Dim precision As Integer = 0
                        Dim escala As Integer = 0
                        Dim esClave As Boolean = False
                        Dim esIdentidad As Boolean = False
                        Dim esUnico As Boolean = False
                        Dim admiteNulos As Boolean = False
                        Info.DimeDataType(tablaDestino, campo, tcampo, longitud, sDtTable, tipoSql, precision, escala, esClave, esIdentidad, esUnico, admiteNulos)
                        If tcampo = EVROLIN.Datos.TiposBasicos.Numero Then
                            If sepDec <> "." Then
                                ' Example with ',' as separator: 12.5 becomes 12,5. A value that
                                ' already contains ',' is left as it is, so 1.234,5 is not
                                ' altered.
                                If InStr(valor, ".") > 0 And InStr(valor, sepDec) = 0 Then
                                    valor = valor.Replace(".", sepDec)
                                End If
                            End If
                        ElseIf tcampo = EVROLIN.Datos.TiposBasicos.Boleano Then
                            ' Example: Si, TRUE or v become 1, and No or F become 0. Any other
                            ' text, numbers included, passes unchanged.
                            Dim VF As String = valor.ToUpper
                            Select Case VF
                                Case "VERDAD", "TRUE", "T", "V", "S", "SI"
                                    valor = "1"
                                Case "FALSO", "FALSE", "F", "N", "NO"
                                    valor = "0"
                            End Select
                        ElseIf tcampo = EVROLIN.Datos.TiposBasicos.Boleano Then
                        End If
                        If tcampo = EVROLIN.Datos.TiposBasicos.Texto Or tcampo = EVROLIN.Datos.TiposBasicos.Unicode Then
                            If valor <> "" Then
                                ' Example: with a length of 10, a 14-character text keeps its
                                ' first 10 characters. A length of 0 means the text is not cut.
                                If valor.Length > longitud And longitud > 0 Then valor = valor.Substring(0, longitud)
                            End If
                        End If
                        valor = SQL.FormateaValor(valor, tcampo)
                        ' A tab inside a value would break the tab-separated list, so tabs are
                        ' replaced by a marker before the value is appended.
                        If InStr(valor, Chr(9)) > 0 Then valor = valor.Replace(Chr(9), "##{TAB}##")
                    End If
                    ta = ta & campo & Chr(9) & valor
                Next
                Dim tablaOrigen As String = DT.TableName
                If NuevoRegistro(tablaOrigen, ta) = True Then
                Else
                    hayError = True
                    If Not FLog Is Nothing Then
                        FLog.NuevaLinea("Error insertando registro " & DT.TableName & "::" & ta)
                    End If
                End If
            Next
            Return Not hayError
        Catch ex As Exception
            If Not FLog Is Nothing Then
                FLog.NuevaLinea("Error importando DataTable: " & ex.ToString)
            End If
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Imports each table in turn. A failing table does not stop the later ones, but it makes the
    ''' result False. A Nothing DataSet counts as success. A DataSet with row errors throws before
    ''' anything is written.
    ''' </summary>
    Public Shadows Function DataSetImportarDatos(ByVal xDataSet As Data.DataSet, Optional ByRef FLog As FListaMensajes = Nothing, Optional ByRef LInfo As Windows.Forms.Label = Nothing) As Boolean
        If xDataSet Is Nothing Then Return True
        If xDataSet.HasErrors = True Then
            Throw New Exception("Hay errores en los cambios realizados")
        End If
        Dim errores As Boolean
        For Each DT As DataTable In xDataSet.Tables
            If DataTableImportarDatos(DT, FLog, LInfo) = True Then
            Else
                errores = True
            End If
        Next
        If errores Then Return False
        Return True
    End Function
    'Importa los datos de un XML generado con XML_ExportarDatos
    Public Function XML_ImportarDatos(ByVal DatosXml As String, Optional ByVal SchemaXml As String = "") As Boolean
        Dim ds As New Data.DataSet
        Dim ajustes As New System.Xml.XmlReaderSettings
        ajustes.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        ajustes.XmlResolver = Nothing
        If SchemaXml <> "" Then
            Using lectorEsquema As System.Xml.XmlReader = System.Xml.XmlReader.Create(New IO.StringReader(SchemaXml), ajustes)
                ds.ReadXmlSchema(lectorEsquema)
            End Using
        End If
        Using lectorDatos As System.Xml.XmlReader = System.Xml.XmlReader.Create(New IO.StringReader(DatosXml), ajustes)
            ds.ReadXml(lectorDatos)
        End Using
        Dim ds1 As DataSet = ds.GetChanges
        If DataSetImportarDatos(ds1) = True Then
            ds.AcceptChanges()
        End If
        ds1.Dispose()
        ds.Dispose()
        'DEVUELVE SIEMPRE TRUE y da error cuando hay un problema, por eso da error y lanza la excepción
        Return True
    End Function
    ''' <summary>
    ''' Ends any open cell edit first so the pending value reaches the DataSet. It then saves
    ''' through the data adapter that DataGr_RellenaLista stored in the grid's Tag.
    ''' </summary>
    Public Function DataGr_GrabaCambios(ByRef StrGr As StrGridView, ByRef DS As DataSet, ByVal PedirConfirmacion As Boolean) As Boolean
        StrGr.TerminarEdicion()
        Return DataSetAplicarCambios(DS, StrGr.Tag, PedirConfirmacion)
    End Function
    ''' <summary>
    ''' Fills a new DataSet from SSQL and binds it to the grid as "Table", the name that
    ''' DataAdapter.Fill gives the first result set. The adapter is kept in the grid's Tag so that
    ''' DataGr_GrabaCambios can write changes back. StrWS has no adapter, so its table is renamed
    ''' "Table" to match the binding and the Tag is not set.
    ''' </summary>
    Public Overloads Function DataGr_RellenaLista(ByRef DataGr As StrGridView, ByRef DS As DataSet, ByVal SSQL As String) As Boolean
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Dim DA As New OleDbDataAdapter(SSQL, CnxCadenaCompleta)
                DA.SelectCommand.CommandTimeout = CnxTimeOut_s
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.SQL
                Dim DA As New SqlDataAdapter(SSQL, CnxCadenaCompleta)
                DA.SelectCommand.CommandTimeout = CnxTimeOut_s
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.ODBC
                Dim DA As New OdbcDataAdapter(SSQL, CnxCadenaCompleta)
                DA.SelectCommand.CommandTimeout = CnxTimeOut_s
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.Oracle
                Dim DA As New OracleDataAdapter(SSQL, CnxCadenaCompleta)
                DA.SelectCommand.CommandTimeout = CnxTimeOut_s
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.MySql
                Dim DA As New MySqlDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.StrWS
                Dim DT As DataTable = WS.STRDB_DimeDT(SSQL, TiposConexion.SQL, CnxCadenaCompleta)
                DT.TableName = "Table"
                DS = New DataSet
                DS.Tables.Add(DT)
            Case TiposConexion.SQLite
                Dim DA As New SQLiteDataAdapter(SSQL, CnxCadenaCompleta)
                DA.SelectCommand.CommandTimeout = CnxTimeOut_s
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
        End Select
        DataGr.DataSource = DS
        DataGr.DataMember = "Table"
        Return True
    End Function
    ''' <summary>
    ''' Same flow as the overload above for a standard DataGridView, but no adapter is given the
    ''' CnxTimeOut_s command timeout.
    ''' </summary>
    Public Overloads Function DataGr_RellenaLista(ByRef DataGr As DataGridView, ByRef DS As DataSet, ByVal SSQL As String) As Boolean
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Dim DA As New OleDbDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.SQL
                Dim DA As New SqlDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.ODBC
                Dim DA As New OdbcDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.Oracle
                Dim DA As New OracleDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.MySql
                Dim DA As New MySqlDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
            Case TiposConexion.StrWS
                Dim DT As DataTable = WS.STRDB_DimeDT(SSQL, TiposConexion.SQL, CnxCadenaCompleta)
                DT.TableName = "Table"
                DS = New DataSet
                DS.Tables.Add(DT)
            Case TiposConexion.SQLite
                Dim DA As New SQLiteDataAdapter(SSQL, CnxCadenaCompleta)
                DS = New DataSet
                DA.Fill(DS)
                DataGr.Tag = DA
        End Select
        DataGr.DataSource = DS
        DataGr.DataMember = "Table"
        Return True
    End Function
    ''' <summary>
    ''' Commits the current grid edit before saving, so the value still being typed is included.
    ''' </summary>
    Public Function DataGr_GrabaCambios(ByRef DataGr As DataGridView, ByRef DS As DataSet, ByVal PedirConfirmacion As Boolean) As Boolean
        Form.Control.__DataGr.__TerminarEdicion(DataGr)
        Return DataSetAplicarCambios(DS, DataGr.Tag, PedirConfirmacion)
    End Function
#Region "<<     PANTALLAS     >>"
    ''' <summary>
    ''' Pantalla que permite insertar registros en la base de datos pegandolos
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function WPantalla_InsertarRegistrosPegando() As Boolean
        ' Returns True once the dialog closes, whatever the user did there. Only an exception
        ' gives False.
        Try
            Dim F As New FInsertarRegistros(Me)
            F.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the dialog's selection on OK, and an empty string on cancel or error.
    ''' </summary>
    Public Function WPantalla_SeleccionarTabla(Optional ByVal MultiSeleccion As Boolean = False) As String
        Try
            Dim F As New FTablasYCampos(Me, FTablasYCampos.tiposSeleccion.tablas, MultiSeleccion)
            If F.ShowDialog() = DialogResult.OK Then
                Return F.Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds a new connection from the dialog's choices, with no dictionary, an empty password
    ''' argument and the default timeout. It returns the object only if Conectar succeeds, and
    ''' Nothing otherwise. Exceptions are rethrown to the caller.
    ''' </summary>
    Public Shared Function __WPantalla_PreguntarNuevaConexion(Optional ByVal OcultarEmpresa As Boolean = False, Optional ByVal OcultarUsuario As Boolean = False) As __DB
        Try
            Dim F As New FDbConectar
            F.z_OcultarEmpresa = OcultarEmpresa
            F.z_OcultarUsuario = OcultarUsuario
            If F.ShowDialog = DialogResult.OK Then
                Dim aux As New MITEVEX.__DB(F.TipoCnx, F.CadenaConexion, F.Nombre, Nothing, F.z_Usuario, , , F.z_Empresa)
                If Not aux Is Nothing Then
                    If aux.Conectar = True Then
                        Return aux
                    End If
                End If
            End If
            Return Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the chosen fields as a comma list, turning the dialog's semicolons into commas.
    ''' Cancel or error gives an empty string.
    ''' </summary>
    Public Function WPantalla_SeleccionarCampos2(ByVal tablas As String, Optional ByVal multiSeleccion As Boolean = False) As String
        Try
            Dim F As New FrmDbSeleccionarCampos(Me, tablas, multiSeleccion)
            If F.ShowDialog() = DialogResult.OK Then
                Dim resp As String = F.Seleccion
                resp = resp.Replace(";", ",")
                Return resp
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same as the variant above, but uses the tables-and-fields dialog in field mode for a single
    ''' table.
    ''' </summary>
    Public Function WPantalla_SeleccionarCampos(ByVal tabla As String, Optional ByVal MultiSeleccion As Boolean = False) As String
        Try
            Dim F As New FTablasYCampos(Me, FTablasYCampos.tiposSeleccion.campos, MultiSeleccion, tabla)
            If F.ShowDialog() = DialogResult.OK Then
                Dim resp As String = F.SeleccionPuntoYComa
                resp = resp.Replace(";", ",")
                Return resp
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <param name="Titulo"></param>
    ''' <param name="CamposFiltro"></param>
    ''' <param name="FiltroInicial"></param>
    ''' <param name="MultiSeleccion"></param>
    ''' <param name="NumeroCampos">Si es multiselección y existe más de un campo, indicar para poder controlar la selección</param>
    ''' <param name="SeparadorCampos"></param>
    ''' <param name="SeparadorFilas"></param>
    ''' <param name="posicion_X"></param>
    ''' <param name="posicion_Y"></param>
    ''' <param name="numeroMaximoFilas"></param>
    ''' <returns></returns>
    ''' <remarks>Pantalla que permite seleccionar una serie de registros de una tabla. La condición "like" para los campos de filtro usa % "campo_filtro like '%constante%'"</remarks>
    Public Shared Function __WPantalla_Seleccion(ByVal DT As DataTable, ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, Optional ByVal NumeroCampos As Integer = 1, Optional ByVal SeparadorCampos As String = "~", Optional ByVal SeparadorFilas As String = ";", Optional ByVal Posicion_X As Integer = 0, Optional ByVal Posicion_Y As Integer = 0, Optional ByVal NumeroMaximoFilas As Integer = 2000, Optional ByVal OcultarBotonPropiedades As Boolean = False) As String
        Try
            ' All options go straight to the selection form. The result is its z_Seleccion on OK
            ' and an empty string otherwise, and errors are shown and also give an empty string.
            Dim F As New FLvSeleccionar(DT, Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
            If F.ShowDialog = DialogResult.OK Then
                Return F.z_Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "Seleccionando datos")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' In this variant the form runs InstruccionSql on this connection itself, and the statement is
    ''' added to the error message.
    ''' </summary>
    Public Function WPantalla_Seleccion(ByVal InstruccionSql As String, ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, Optional ByVal NumeroCampos As Integer = 1, Optional ByVal SeparadorCampos As String = "~", Optional ByVal SeparadorFilas As String = ";", Optional ByVal Posicion_X As Integer = 0, Optional ByVal Posicion_Y As Integer = 0, Optional ByVal NumeroMaximoFilas As Integer = 2000, Optional ByVal OcultarBotonPropiedades As Boolean = False) As String
        Try
            Dim F As New FLvSeleccionar(Me, InstruccionSql, Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
            If F.ShowDialog = DialogResult.OK Then
                Return F.z_Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "Seleccionando datos" & vbCrLf & InstruccionSql)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' This variant passes the parts of a SELECT (fields, tables, condition, grouping and order)
    ''' for the form to assemble.
    ''' </summary>
    Public Function WPantalla_Seleccion(ByVal Campos As String, ByVal Tablas As String, ByVal Condicion As String, ByVal Agrupacion As String, ByVal Orden As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal Titulo As String, ByVal MultiSeleccion As Boolean, Optional ByVal NumeroCampos As Integer = 1, Optional ByVal SeparadorCampos As String = "~", Optional ByVal SeparadorFilas As String = ";", Optional ByVal Posicion_X As Integer = 0, Optional ByVal Posicion_Y As Integer = 0, Optional ByVal NumeroMaximoFilas As Integer = 2000, Optional ByVal OcultarBotonPropiedades As Boolean = False) As String
        Try
            Dim F As New FLvSeleccionar(Me, Campos, Tablas, Condicion, Agrupacion, Orden, CamposFiltro, FiltroInicial, Titulo, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
            If F.ShowDialog = DialogResult.OK Then
                Return F.z_Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "Seleccionando datos" & vbCrLf & Campos & " <-> " & Tablas)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' ToTable copies the view's visible rows, in view order, into a table, and the DataTable
    ''' overload is reused. A Nothing view is passed on as Nothing.
    ''' </summary>
    Public Shared Function __WPantalla_Seleccion(ByVal DV As DataView, ByVal Titulo As String, ByVal CamposFiltro As String, ByVal FiltroInicial As String, ByVal MultiSeleccion As Boolean, Optional ByVal NumeroCampos As Integer = 1, Optional ByVal SeparadorCampos As String = "~", Optional ByVal SeparadorFilas As String = ";", Optional ByVal Posicion_X As Integer = 0, Optional ByVal Posicion_Y As Integer = 0, Optional ByVal NumeroMaximoFilas As Integer = 2000, Optional ByVal OcultarBotonPropiedades As Boolean = False) As String
        Try
            Dim DT As DataTable
            If DV Is Nothing Then
                DT = Nothing
            Else
                DT = DV.ToTable
            End If
            Return __WPantalla_Seleccion(DT, Titulo, CamposFiltro, FiltroInicial, MultiSeleccion, NumeroCampos, SeparadorCampos, SeparadorFilas, Posicion_X, Posicion_Y, NumeroMaximoFilas, OcultarBotonPropiedades)
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Inserts DrOrigen into TablaDestino on BaseDestino, and can then delete it from TablaOrigen
    ''' on this connection. Each column becomes a literal for the destination's connection kind. The
    ''' Begin, Commit and Rollback calls wrap the steps only when AplicarTransaccion is set, and
    ''' they go to BaseDestino even around the delete, which runs here.
    ''' </summary>
    Public Function CopiarRegistro(ByRef BaseDestino As __DB, ByVal TablaOrigen As String, ByVal TablaDestino As String, ByRef DrOrigen As DataRow, Optional ByRef BorrarOrigen As Boolean = False, Optional ByVal AplicarTransaccion As Boolean = False, Optional ByVal CamposClave As String = "", Optional ByVal ReemplazaCampoTABiniTABfin_con_comillas As String = "") As Boolean
        ' Deleting the source needs keys to build its WHERE clause, so the call fails before
        ' anything is written.
        If BorrarOrigen = True And CamposClave = "" Then Throw New Exception("Debe definir los campos clave para poder borrar en origen")
        Dim sqlI As String
        ' The empty INSERT skeleton is extended one column at a time by SQL.ColocarCampoINSERT.
        sqlI = "INSERT INTO " & TablaDestino & " () VALUES ()"
        'Rellenar con los campos de la primera linea
        For Each dc As DataColumn In DrOrigen.Table.Columns
            Dim CampoOrigen As String = dc.ColumnName
            Dim valorCampo As Object = DrOrigen(CampoOrigen)
            Dim tipoCampo As String = dc.DataType.ToString
            '20200825 ponia "", Creo que estaba mal
            Dim valorCampoSql As String = __SQL.__A_SQL(tipoCampo, valorCampo, BaseDestino.TipoConexion)
            '20230126 correcciones para reemplazar con las comillas actuales
            'En formato TABultimoValorTABvalor (si uiltimoValor va con comillas habrá que escribirle comillas a TABvalorTAB)
            Dim resto As String = ReemplazaCampoTABiniTABfin_con_comillas
            Do While resto <> ""
                Dim campo As String = VCad(resto, "")
                Dim ultimoValor As String = VCad(resto, "")
                Dim nuevoValor As String = VCad(resto, "")
                If campo.ToUpper = CampoOrigen.ToUpper Then
                    ' ReemplazaCampoTABiniTABfin_con_comillas holds triples of field, old literal
                    ' and new literal, matched without regard to case. Example: Estado, quoted A,
                    ' quoted B turns an Estado literal of quoted A into quoted B. The comparison
                    ' is against the literal as already quoted, so the quotes must be part of the
                    ' old value.
                    If ultimoValor.ToUpper = valorCampoSql.ToUpper Then
                        valorCampoSql = nuevoValor
                        Exit Do
                    End If
                End If
            Loop
            sqlI = SQL.ColocarCampoINSERT(sqlI, CampoOrigen, valorCampoSql)
        Next
        If AplicarTransaccion Then BaseDestino.Transaccion("B")
        'INTENTO ESCRIBIR EN DESTINO
        Dim nRegistros As Integer = 0
        Try
            nRegistros = BaseDestino.EjecutarSql(sqlI)
        Catch ex As Exception
            If AplicarTransaccion Then BaseDestino.Transaccion("R")
            Throw ex
        End Try
        ' An insert count of zero rolls back, when a transaction is in use, and returns False. The
        ' source is left untouched in that case.
        If nRegistros = 0 Then
            If AplicarTransaccion Then BaseDestino.Transaccion("R")
            Return False
        End If
        'LO INSERTO, AHORA A BORRAR EN ORIGEN (SI PROCEDE, DEPENDIENDO DEL PARAMETRO BORRAR ORIGEN
        If BorrarOrigen Then
            Dim campos_clave() As String = CamposClave.Split(",")
            Dim condicion As String = __SQL.__DimeCondicion(campos_clave, DrOrigen, " IS ")
            sqlI = "DELETE FROM " & TablaOrigen & " WHERE " & condicion
            Try
                ' Any nonzero delete count counts as success. A count of 0 rolls back and throws,
                ' and that exception passes through the Catch below on its way to the caller.
                Dim n As Integer = EjecutarSql(sqlI)
                If n <> 0 Then
                    If AplicarTransaccion Then BaseDestino.Transaccion("C")
                    Return True
                Else
                    If AplicarTransaccion Then BaseDestino.Transaccion("R")
                    Throw New Exception("ERROR AL GRABAR: " & sqlI & "(" & n & " reg.afectados)")
                End If
            Catch ex As Exception
                If AplicarTransaccion Then BaseDestino.Transaccion("R")
                Throw ex
            End Try
        Else
            If AplicarTransaccion Then BaseDestino.Transaccion("C")
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns a page of a query's rows. Fill receives registroIni as the zero-based start record
    ''' and registroFin as the maximum number of records, so registroFin is a count rather than an
    ''' end index. Example: 100 and 50 return rows 100 to 149. StrWS ignores paging and returns the
    ''' whole result, and an unknown kind returns Nothing.
    ''' </summary>
    Public Shadows Function DimeDataTable(ByVal instruccionSql As String, ByVal srcTable As String, ByVal registroIni As Integer, ByVal registroFin As Integer) As DataTable
        Dim DS As New DataSet
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using CnxOleDB As New OleDbConnection(CnxCadenaCompleta)
                    CnxOleDB.Open()
                    Dim DA As New OleDbDataAdapter(instruccionSql, CnxOleDB)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxOleDB.Close()
                End Using
            Case TiposConexion.SQL
                Using CnxSQL As New SqlConnection(CnxCadenaCompleta)
                    CnxSQL.Open()
                    Dim DA As New SqlDataAdapter(instruccionSql, CnxSQL)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxSQL.Close()
                End Using
            Case TiposConexion.ODBC
                Using CnxODBC As New OdbcConnection(CnxCadenaCompleta)
                    CnxODBC.Open()
                    Dim DA As New OdbcDataAdapter(instruccionSql, CnxODBC)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxODBC.Close()
                End Using
            Case TiposConexion.Oracle
                Using CnxOracle As New OracleConnection(CnxCadenaCompleta)
                    CnxOracle.Open()
                    Dim DA As New OracleDataAdapter(instruccionSql, CnxOracle)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxOracle.Close()
                End Using
            Case TiposConexion.MySql
                Using CnxMySql As New MySqlConnection(CnxCadenaCompleta)
                    CnxMySql.Open()
                    Dim DA As New MySqlDataAdapter(instruccionSql, CnxMySql)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxMySql.Close()
                End Using
            Case TiposConexion.StrWS
                Return WS.STRDB_DimeDT(instruccionSql, TiposConexion.SQL, CnxCadenaCompleta)
            Case TiposConexion.SQLite
                Using CnxSQLite As New SQLiteConnection(CnxCadenaCompleta)
                    CnxSQLite.Open()
                    Dim DA As New SQLiteDataAdapter(instruccionSql, CnxSQLite)
                    DA.Fill(DS, registroIni, registroFin, srcTable)
                    CnxSQLite.Close()
                End Using
            Case Else
                Return Nothing
        End Select
        Return DS.Tables(0)
    End Function
    ''' <summary>
    ''' Opens the SQL Server connection dialog prefilled with the given string. If none was given
    ''' and this is already an SQL Server connection, this object's string is used, along with the
    ''' stored credentials. On OK the new string comes back by reference, and with ReconectarSql it
    ''' is adopted and connected.
    ''' </summary>
    Public Function WPantalla_ServidorSql(Optional ByRef RespCadenaConexion As String = "", Optional ByVal ReconectarSql As Boolean = False) As Boolean
        Try
            Dim F As New FDbServidorSql
            Dim CadenaConexion_ As String = RespCadenaConexion
            If Me.TipoConexion = TiposConexion.SQL AndAlso CadenaConexion_ = "" Then CadenaConexion_ = CnxCadena
            F._CadenaConexion = CadenaConexion_
            F._Usuario = CnxUsuario
            F._Password = CnxPassword
            If F.ShowDialog = DialogResult.OK Then
                RespCadenaConexion = F._CadenaConexion
                If ReconectarSql Then
                    TipoConexion = TiposConexion.SQL
                    CnxCadena = RespCadenaConexion
                    Return Conectar()
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Shows the query in a data grid. When a row is chosen, it returns Seleccion and puts its name
    ''' in RespDescripcion; otherwise it returns an empty string.
    ''' </summary>
    Public Function WPantalla_SeleccionarDatos(ByVal InstruccionSql As String, Optional ByVal Titulo As String = "", Optional ByRef RespDescripcion As String = "") As String
        Try
            Dim F As New FGrDatos
            F.MostrarLista(Me, InstruccionSql, Titulo, False, False, True, True, True, Nothing)
            If Not F.FilaSeleccionada Is Nothing Then
                RespDescripcion = F.SeleccionNombre
                Return F.Seleccion
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "Seleccionando datos" & vbCrLf & InstruccionSql)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the first column of the chosen row. When the row has at least two columns, the
    ''' second one is returned as the description.
    ''' </summary>
    Public Function WPantalla_SeleccionarUnDato(ByVal InstruccionSql As String, Optional ByVal Titulo As String = "", Optional ByRef RespDescripcion As String = "") As String
        Try
            Dim F As New FGrDatos
            F.MostrarLista(Me, InstruccionSql, Titulo, False, False, True, True, False, Nothing)
            If Not F.FilaSeleccionada Is Nothing Then
                If F.FilaSeleccionada.GetUpperBound(0) >= 1 Then
                    RespDescripcion = F.FilaSeleccionada(1)
                End If
                Return F.FilaSeleccionada(0)
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "Seleccionando un dato" & vbCrLf & InstruccionSql)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a stored connection, then switches this object to its kind and string and
    ''' connects. Company and user are only returned through the ByRef arguments and are not stored
    ''' on this object.
    ''' </summary>
    Public Function WPantalla_SeleccionarConexion(Optional ByVal VerInfo As Boolean = False,
                                         Optional ByRef RespCnxNombre As String = "",
                                         Optional ByRef RespEmpresa As String = "",
                                         Optional ByRef RespUsuario As String = "",
                                         Optional ByRef RespCnxCadena As String = "",
                                         Optional ByRef RespCnxTipo As TiposConexion = Nothing) As Boolean
        Try
            If __WPantalla_SeleccionarConexion(VerInfo, RespCnxNombre, RespEmpresa, RespUsuario, RespCnxCadena, RespCnxTipo) Then
                TipoConexion = RespCnxTipo
                CnxCadena = RespCnxCadena
                Return Conectar()
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies the picked definition into the ByRef outputs, replacing {CARPETA_PROGRAMA} in the
    ''' string with the application folder. The form with a backslash inside the braces adds a
    ''' trailing backslash. Example: {CARPETA_PROGRAMA\}db.sqlite becomes the program folder, a
    ''' backslash, then db.sqlite.
    ''' </summary>
    Public Shared Function __WPantalla_SeleccionarConexion(Optional ByVal VerInfo As Boolean = False,
                                                       Optional ByRef RespCnxNombre As String = "",
                                                       Optional ByRef RespEmpresa As String = "",
                                                       Optional ByRef RespUsuario As String = "",
                                                       Optional ByRef RespCnxCadena As String = "",
                                                       Optional ByRef RespCnxTipo As TiposConexion = Nothing) As Boolean
        Try
            Dim F As New FDbSeleccionarConexion
            F.BInfo.Visible = VerInfo
            If F.ShowDialog = DialogResult.Cancel Then Return False
            RespCnxNombre = F.ConexionSeleccionada.Nombre
            RespCnxCadena = F.ConexionSeleccionada.CadenaConexion
            RespCnxTipo = F.ConexionSeleccionada.TipoConexion
            RespEmpresa = F.ConexionSeleccionada.Empresa
            RespUsuario = F.ConexionSeleccionada.Usuario
            RespCnxCadena = RespCnxCadena.Replace("{CARPETA_PROGRAMA\}", My.Application.Info.DirectoryPath & "\")
            RespCnxCadena = RespCnxCadena.Replace("{CARPETA_PROGRAMA}", My.Application.Info.DirectoryPath)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Shared dialog for editing an SQL Server connection string. Unlike the instance version, it
    ''' never connects, and it takes the user from its argument.
    ''' </summary>
    Public Shared Function __WPantalla_ServidorSql(Optional ByRef respCadenaConexion As String = "", Optional ByVal UsuarioSql As String = "") As Boolean
        Try
            Dim F As New FDbServidorSql
            Dim CadenaConexion_ As String = respCadenaConexion
            F._CadenaConexion = CadenaConexion_
            F._Usuario = UsuarioSql
            If F.ShowDialog = DialogResult.OK Then
                respCadenaConexion = F._CadenaConexion
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the rows of a SELECT over TablasOrigen into TablaDestino, by default on this same
    ''' connection, and can delete each copied row from the source. Values are formatted for the
    ''' destination with Info.FormateaValor and optionally trimmed. Transactions can wrap each row
    ''' or the whole run. Failures are gathered in a log and a message; any message is thrown at the
    ''' end, and otherwise the number of inserted rows is returned.
    ''' </summary>
    Public Function TraspasarDatos(ByRef CamposOrigen As String, ByRef TablasOrigen As String, ByRef FiltroOrigen As String, ByRef TablaDestino As String, ByRef BorrarOrigen As Boolean, ByRef CamposIdOrigen As String, Optional ByRef StrDbDestino As __DB = Nothing, Optional ByRef UsarTransaccionPorRegistro As Boolean = False, Optional ByVal UsarTransaccionGlobal As Boolean = False, Optional ByVal ReemplazaCampoTABiniTABfin As String = "", Optional ByVal LInfo As Windows.Forms.Label = Nothing, Optional ByVal ColocarDoEvents As Boolean = False, Optional ByVal RecortarTextos As Boolean = True, Optional CrearLogFallos As Boolean = False) As Integer
        Dim ok As Boolean
        Dim ti As Integer
        Dim tf As Integer
        Dim fl As Boolean
        Dim ms As String = ""
        Try
            ' Cleared at the start. Code running during DoEvents can set it to request a stop.
            DetenerTraspaso = False
            If BorrarOrigen Then
                If CamposIdOrigen = "" Then Throw New Exception("Para borrar el origen se debe indicar cuales son los campos clave.")
            End If
            Dim sqlSelectOrigen As String
            Dim sqlInsertDestino As String
            Dim sqlCondicionNoClave As String
            Dim i As Integer
            Dim Campo As String
            Dim Valor As String
            Dim campos_id As String
            Dim campo_temp As String
            Dim vTab As Type
            Dim dr As DataRow
            Dim reem As Integer
            Dim valolu As String
            Dim Log As New FListaMensajes
            If StrDbDestino Is Nothing Then StrDbDestino = Me
            sqlSelectOrigen = "SELECT " & CamposOrigen & " FROM " & TablasOrigen
            If FiltroOrigen <> "" Then sqlSelectOrigen = sqlSelectOrigen & " WHERE " & FiltroOrigen
            ' The destination schema is read once and reused to format every value.
            Dim DTdestino As DataTable = StrDbDestino.DimeSchemaTable("SELECT * FROM " & TablaDestino)
            Dim DW As New DataTable
            Try
                DW = DataTable(sqlSelectOrigen)
            Catch ex As Exception
                fl = True
                Log.NuevaLinea(ex.ToString)
                Throw ex
            End Try
            ' A Nothing source table ends the run with 0. The log is shown only if a failure was
            ' flagged and CrearLogFallos is set.
            If DW Is Nothing Then
                If fl Then
                    If CrearLogFallos = True Then Log.ShowDialog()
                End If
                Log.Dispose()
                Return 0
            End If
            ' The global transaction is opened on both connections. ok records that it is open, so
            ' it must later be committed or rolled back.
            If UsarTransaccionGlobal Then
                Transaccion("B")
                StrDbDestino.Transaccion("B")
                ok = True
            End If
            For Each dr In DW.Rows
                i = i + 1
                ' DetenerTraspaso is checked only when ColocarDoEvents is set. Answering Yes to
                ' the prompt logs the stop and leaves the loop.
                If ColocarDoEvents Then
                    Application.DoEvents()
                    If DetenerTraspaso Then
                        If MsgBox("DETENGO EL PROCESO?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            fl = True
                            Log.NuevaLinea("Proceso detenido")
                            Exit For
                        End If
                    End If
                End If
                If Not LInfo Is Nothing Then
                    LInfo.Text = Format(i, "")
                    LInfo.Refresh()
                End If
                '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
                sqlInsertDestino = "INSERT INTO " & TablaDestino & " () VALUES ()"
                sqlCondicionNoClave = ""
                For j As Integer = 0 To DW.Columns.Count - 1
                    'Ejemplo Val:"DE_TABvalor_TAB15" al leer "DE_" encuentra el valor de inicio, al leer el valor "_TAB15" encuentra el valor fin
                    Valor = ""
                    valolu = ""
                    Dim dc As DataColumn = DW.Columns(j)
                    Campo = dc.ColumnName
                    vTab = dc.DataType
                    dc = Nothing
                    If Not IsDBNull(dr.Item(j)) Then
                        valolu = dr.Item(j).ToString
                        Valor = StrDbDestino.Info.FormateaValor(TablaDestino, Campo, valolu, RecortarTextos, True, DTdestino)
                    End If
                    ' Columns listed in CamposIdOrigen (comma-separated, case-insensitive) add
                    ' Campo=Valor pairs joined with AND. The result becomes the DELETE condition
                    ' for the source row. Example: keys Serie,Numero give Serie=… AND Numero=…,
                    ' each value as FormateaValor produced it.
                    campos_id = CamposIdOrigen
                    Do While campos_id <> ""
                        Dim posicionComa As Integer = InStr(campos_id, ",")
                        If posicionComa > 0 Then
                            campo_temp = campos_id.Substring(0, posicionComa - 1)
                            campos_id = campos_id.Substring(posicionComa)
                        Else
                            campo_temp = campos_id
                            campos_id = ""
                        End If
                        If UCase(Campo) = UCase(campo_temp) Then
                            If sqlCondicionNoClave <> "" Then sqlCondicionNoClave = sqlCondicionNoClave & " AND "
                            sqlCondicionNoClave = sqlCondicionNoClave & Campo & "=" & Valor
                            Exit Do
                        End If
                    Loop
                    ' Here the old value is compared with the raw source text (valolu), not the
                    ' formatted literal. The new value replaces the formatted one, so it must
                    ' already be a valid SQL literal.
                    Dim resto As String = ReemplazaCampoTABiniTABfin
                    Do While resto <> ""
                        Dim campoReemplazo As String = VCad(resto, "")
                        Dim valorAntiguo As String = VCad(resto, "")
                        Dim valorNuevo As String = VCad(resto, "")
                        If campoReemplazo.ToUpper = Campo.ToUpper Then
                            If valorAntiguo.ToUpper = valolu.ToUpper Then
                                Valor = valorNuevo
                                Exit Do
                            End If
                        End If
                    Loop
                    sqlInsertDestino = StrDbDestino.SQL.ColocarCampoINSERT(sqlInsertDestino, Campo, Valor)
                Next
                reem = 0
                ' Per-row transactions open on the destination for the insert, and also on the
                ' source when deleting. Both are committed together only after a delete that
                ' removes exactly one row.
                If UsarTransaccionPorRegistro Then StrDbDestino.Transaccion("B")
                Try
                    reem = StrDbDestino.EjecutarSql(sqlInsertDestino)
                Catch ex As Exception
                    fl = True
                    Log.NuevaLinea(ex.ToString)
                    ms = ex.ToString
                End Try
                ' Exactly one inserted row counts as success. A count of 0 or anything else is
                ' logged and counted in tf. ti counts successful inserts even when the delete that
                ' follows fails.
                If reem = 1 Then
                    If BorrarOrigen Then
                        sqlInsertDestino = "DELETE FROM " & TablasOrigen & " WHERE " & sqlCondicionNoClave
                        If UsarTransaccionPorRegistro Then Transaccion("B")
                        Try
                            reem = EjecutarSql(sqlInsertDestino)
                        Catch ex As Exception
                            ms = ms & vbCrLf & ex.ToString
                            fl = True
                            Log.NuevaLinea(ex.ToString)
                        End Try
                        If reem = 1 Then
                            If UsarTransaccionPorRegistro Then
                                Transaccion("C")
                                StrDbDestino.Transaccion("C")
                            End If
                        Else
                            ' A delete that removes 0 rows or several rows rolls back both per-row
                            ' transactions, which undoes the insert as well.
                            tf = tf + 1
                            If UsarTransaccionPorRegistro Then
                                Transaccion("R")
                                StrDbDestino.Transaccion("R")
                            End If
                            Dim txx As String
                            If reem = 0 Then
                                txx = "No se ha borrado el registro" & vbCrLf & sqlInsertDestino
                            Else
                                txx = "Se borraron " & reem & " registros" & vbCrLf & sqlInsertDestino
                            End If
                            fl = True
                            Log.NuevaLinea(txx)
                            ms = ms & vbCrLf & txx
                        End If
                    Else
                        ' Without deletion only the destination transaction was opened, so only
                        ' that one is committed.
                        If UsarTransaccionPorRegistro Then
                            StrDbDestino.Transaccion("C")
                        End If
                    End If
                    ti = ti + 1
                Else
                    If reem = 0 Then
                        tf = tf + 1
                        Dim txx As String = "Fallo al insertar" & vbCrLf & sqlInsertDestino
                        If UsarTransaccionPorRegistro Then StrDbDestino.Transaccion("R")
                        fl = True
                        Log.NuevaLinea(txx)
                        ms = ms & vbCrLf & txx
                    Else
                        If UsarTransaccionPorRegistro Then
                            StrDbDestino.Transaccion("R")
                        End If
                        Dim txx As String = "Número de registros afectados=" & reem & vbCrLf & sqlInsertDestino
                        fl = True
                        Log.NuevaLinea(txx)
                        ms = ms & vbCrLf & txx
                    End If
                End If
            Next
            DW.Clear()
            ' With no failed rows but a stop request, the user decides. Yes keeps DetenerTraspaso
            ' set, so the block below rolls back. No clears it, so the run commits.
            If tf = 0 And DetenerTraspaso = True Then
                If UsarTransaccionGlobal And ok Then
                    If MsgBox("¿DESEA HACER ROLLBACK?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Else
                        DetenerTraspaso = False
                    End If
                End If
            End If
            ' Any failure, or a kept stop, rolls back the global transaction and resets ti to 0,
            ' since none of the inserts survive. Without a global transaction, rows already
            ' committed stay in place.
            If tf > 0 Or DetenerTraspaso = True Then
                If UsarTransaccionGlobal And ok Then
                    Transaccion("R")
                    StrDbDestino.Transaccion("R")
                    ok = False
                    ti = 0
                End If
                ms = "Fallo el traspaso de " & tf & " registros" & vbCrLf & ms
                fl = True
                Log.NuevaLinea(ms)
            Else
                If UsarTransaccionGlobal And ok Then
                    Transaccion("C")
                    StrDbDestino.Transaccion("C")
                    ok = False
                End If
            End If
            If fl Then
                If CrearLogFallos Then Log.ShowDialog()
            End If
            Log.Dispose()
            ' Any collected message makes the call throw rather than return the count.
            If ms <> "" Then
                Throw New Exception(ms)
            End If
            Return ti
        Catch ex As Exception
            ' Outer handler: rolls back an open global transaction before rethrowing.
            If UsarTransaccionGlobal And ok Then
                Transaccion("R")
                StrDbDestino.Transaccion("R")
                ok = False
                ti = 0
            End If
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Instance shortcut to the shared connection picker.
    ''' </summary>
    Public Shadows Function WPantalla_SeleccionarCnx() As __DB
        Return __WPantalla_SeleccionarCnx()
    End Function
    ''' <summary>
    ''' Builds a __DB from the picked definition. If the connection string contains {Password} or
    ''' {User}, credentials are asked for first, and a cancel returns Nothing. Otherwise the
    ''' password argument is empty.
    ''' </summary>
    Public Shared Function __WPantalla_SeleccionarCnx() As __DB
        Try
            Dim f As New FDbSeleccionarCnx
            If f.ShowDialog = DialogResult.Cancel Then
                Return Nothing
            End If
            Dim usu As String = f.z_Usuario
            Dim pas As String
            Dim cad As String = f.z_CadenaConexion
            pas = ""
            If InStr(cad, "{Password}") > 0 Or InStr(cad, "{User}") > 0 Then
                If __WPantalla_PreguntarUsuarioPassword(usu, pas) = False Then
                    Return Nothing
                End If
            End If
            Return New __DB(f.z_TipoCnx, f.z_CadenaConexion, f.z_Nombre, , usu, pas, , f.z_Empresa)
        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function
    Public Shadows Function WPantalla_PreguntarUsuarioPassword(ByRef Usuario As String, ByRef Password As String) As Boolean
        Return __WPantalla_PreguntarUsuarioPassword(Usuario, Password)
    End Function
    ''' <summary>
    ''' Placeholder values are blanked so the dialog opens empty instead of showing {Preguntar},
    ''' {User} or {Password}. On OK the typed values come back through the ByRef arguments. On
    ''' cancel they stay blanked and False is returned.
    ''' </summary>
    Public Shared Function __WPantalla_PreguntarUsuarioPassword(ByRef Usuario As String, ByRef Password As String) As Boolean
        Try
            If Usuario = "{Preguntar}" Or Usuario = "{User}" Then Usuario = ""
            If Password = "{Preguntar}" Or Password = "{Password}" Then Password = ""
            Dim F As New FUsuarioPassword
            F.z_Accion = FUsuarioPassword.Acciones.PreguntarUsuarioPassword
            F.z_Usuario = Usuario
            F.z_Password = Password
            If F.ShowDialog() = DialogResult.OK Then
                Usuario = F.z_Usuario
                Password = F.z_Password
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Instance shortcut to the shared password-reset dialog.
    ''' </summary>
    Public Shadows Function WPantalla_RestaurarPassword(ByVal Usuario As String, ByRef Password As String) As Boolean
        Return __WPantalla_RestaurarPassword(Usuario, Password)
    End Function
    ''' <summary>
    ''' Shows the same user/password dialog in PIN-reset mode. The PIN is read from the dialog's
    ''' password field.
    ''' </summary>
    Public Shared Function __WPantalla_RestaurarPin(ByVal Usuario As String, ByRef Pin As String) As Boolean
        Try
            Dim F As New FUsuarioPassword
            F.z_Accion = FUsuarioPassword.Acciones.RestaurarPin
            F.z_Usuario = Usuario
            If F.ShowDialog() = DialogResult.OK Then
                Pin = F.z_Password
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Password-reset mode of the same dialog. On OK the new password is returned by reference.
    ''' </summary>
    Public Shared Function __WPantalla_RestaurarPassword(ByVal Usuario As String, ByRef Password As String) As Boolean
        Try
            Dim F As New FUsuarioPassword
            F.z_Accion = FUsuarioPassword.Acciones.RestaurarPassword
            F.z_Usuario = Usuario
            If F.ShowDialog() = DialogResult.OK Then
                Password = F.z_Password
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Decides what __SincronizarTablas does with destination rows whose keys are not in the
    ''' source: delete them, copy them back to the source, or leave them as they are.
    ''' </summary>
    <Serializable()>
    Public Enum OperacionesSincronizarDatosExistentes
        Borrar
        Copiar
        Ignorar
    End Enum
    ''' <summary>
    ''' Keeps the connection definitions from configuration in a shared array. It is loaded on the
    ''' first read of ap and reused for the rest of the process.
    ''' </summary>
    Public Class __Conexiones
        Private Shared _cnx As DefConexion()
        Public Shared ReadOnly Property ap() As DefConexion()
            Get
                If _cnx Is Nothing Then
                    _cnx = __LeerConfiguracionCnx()
                End If
                Return _cnx
            End Get
        End Property
        ''' <summary>
        ''' One stored connection: display name, company, user, connection string and connection
        ''' kind.
        ''' </summary>
        Public Structure DefConexion
            Dim Nombre As String
            Dim Empresa As String
            Dim Usuario As String
            Dim CadenaConexion As String
            Dim TipoConexion As __DB.TiposConexion
        End Structure
        ''' <summary>
        ''' Entry 0 comes from the unsuffixed parameters; entries 1 onward come from the same names
        ''' with a numeric suffix. Reading stops at the first empty NombreConexionN or after 100
        ''' entries, so the numbering must have no gaps. Example: with NombreConexion1 and
        ''' NombreConexion2 set and NombreConexion3 empty, there are three entries. Entry 0 exists
        ''' even when its parameters are empty.
        ''' </summary>
        Public Shared Function __LeerConfiguracionCnx() As DefConexion()
            Dim empresa As String = LeerParametro("Empresa")
            Dim usuario As String = LeerParametro("Usuario")
            Dim nombre As String = LeerParametro("NombreConexion")
            ' The stored kind is an integer, converted through __DimeTipoConexion.
            Dim tipo As __DB.TiposConexion = __DB.__DimeTipoConexion(TallaVik.Extensiones.A_Integer(LeerParametro("TipoConexion")))
            Dim cadena As String = LeerParametro("CadenaConexion")
            Dim Cnx(0) As DefConexion
            With Cnx(0)
                .Nombre = nombre
                .Empresa = empresa
                .Usuario = usuario
                .CadenaConexion = cadena
                .TipoConexion = tipo
            End With
            For nCnx As Integer = 1 To 100
                Dim sufijo As String = nCnx.ToString
                Dim n As String = LeerParametro("NombreConexion" & sufijo)
                If n <> "" Then
                    ' ReDim Preserve grows the array by one slot per entry found, keeping the
                    ' earlier entries.
                    ReDim Preserve Cnx(nCnx)
                    Cnx(nCnx).Nombre = n
                    Cnx(nCnx).Empresa = LeerParametro("Empresa" & nCnx)
                    Cnx(nCnx).Usuario = LeerParametro("Usuario" & nCnx)
                    Cnx(nCnx).CadenaConexion = LeerParametro("CadenaConexion" & nCnx)
                    Cnx(nCnx).TipoConexion = __DB.__DimeTipoConexion(TallaVik.Extensiones.A_Integer(LeerParametro("TipoConexion" & nCnx)))
                Else
                    Exit For
                End If
            Next
            Return Cnx
        End Function
        ''' <summary>
        ''' Names of the cached connections, in configuration order. It is Nothing when the cache is
        ''' Nothing or empty.
        ''' </summary>
        Public Shared ReadOnly Property __ListaConexiones() As String()
            Get
                If ap Is Nothing Then Return Nothing
                Dim m As Integer = ap.GetUpperBound(0)
                If m < 0 Then Return Nothing
                Dim tNom(m) As String
                For n As Integer = 0 To m
                    With ap(n)
                        tNom(n) = ap(n).Nombre
                    End With
                Next
                Return tNom
            End Get
        End Property
        ''' <summary>
        ''' Appends the connection names to a toolbar editor whose edit item is a combo repository
        ''' item, and returns False for any other editor. Existing items are kept when there are
        ''' names to add, and cleared when there are none.
        ''' </summary>
        Public Shared Function __RellenarComboConexiones(ByVal coConexiones As DevExpress.XtraBars.BarEditItem) As Boolean
            If TypeOf (coConexiones.Edit) Is RepositoryItemComboBox Then
                Dim rep As RepositoryItemComboBox
                rep = coConexiones.Edit
                Dim cnx As String() = __ListaConexiones
                If cnx Is Nothing OrElse cnx.Length = 0 Then
                    rep.Items.Clear()
                Else
                    For Each n As String In cnx
                        rep.Items.Add(n)
                    Next
                End If
                Return True
            End If
            Return False
        End Function
    End Class
    ''' <summary>
    ''' Schema helper bound to the database passed in. It adds methods that fill WinForms controls
    ''' on top of the base schema queries.
    ''' </summary>
    Public Class __Info : Inherits EVROLIN.__DB.__Info
        Private _db As __DB
        Public Sub New(ByVal db_ As EVROLIN.__DB)
            MyBase.New(db_)
        End Sub
        ''' <summary>
        ''' DataSource is reset before Items.Clear, because a ComboBox does not allow its Items to
        ''' be modified while a data source is set. The array from TablasArray is then bound as the
        ''' new source.
        ''' </summary>
        Public Function RellenaTablas(ByVal combo As ComboBox, Optional ByVal incluirVistas As Boolean = False, Optional ByVal incluirCatalogo As Boolean = False, Optional ByVal incluirEsquema As Boolean = True) As Boolean
            Try
                combo.DataSource = Nothing
                combo.Items.Clear()
                Dim tbl() As String
                Dim n As Integer = 0
                tbl = TablasArray(n, incluirVistas, incluirCatalogo, incluirEsquema)
                combo.DataSource = tbl
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' A ToolStripComboBox has no DataSource, so the names are added one at a time.
        ''' </summary>
        Public Function RellenaTablas(ByVal combo As ToolStripComboBox, Optional ByVal incluirVistas As Boolean = False, Optional ByVal incluirCatalogo As Boolean = False, Optional ByVal incluirEsquema As Boolean = True) As Boolean
            Try
                combo.Items.Clear()
                Dim tbl() As String
                Dim n As Integer = 0
                tbl = TablasArray(n, incluirVistas, incluirCatalogo, incluirEsquema)
                For Each t As String In tbl
                    combo.Items.Add(t)
                Next
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' ListBox variant. It passes False for both the catalog and the schema flags of
        ''' TablasArray.
        ''' </summary>
        Public Function RellenaTablas(ByRef lista As ListBox, Optional ByVal mostrarVistas As Boolean = False) As Boolean
            Try
                lista.DataSource = Nothing
                lista.Items.Clear()
                Dim tbl() As String
                Dim n As Integer = 0
                tbl = TablasArray(n, mostrarVistas, False, False)
                lista.DataSource = tbl
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Binds the view names from VistasArray to the combo, with the catalog and schema flags
        ''' passed through.
        ''' </summary>
        Public Function RellenaVistas(ByVal combo As ComboBox, Optional ByVal incluirCatalogo As Boolean = False, Optional ByVal incluirEsquema As Boolean = True) As Boolean
            Try
                combo.Items.Clear()
                Dim tbl() As String
                Dim n As Integer = 0
                tbl = VistasArray(n, incluirCatalogo, incluirEsquema)
                combo.DataSource = tbl
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' ListBox variant. Both the catalog and the schema flags are False.
        ''' </summary>
        Public Function RellenaVistas(ByRef lista As ListBox) As Boolean
            Try
                lista.DataSource = Nothing
                lista.Items.Clear()
                Dim tbl() As String
                Dim n As Integer = 0
                tbl = VistasArray(n, False, False)
                lista.DataSource = tbl
                Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        Public Function SqlServer_RellenaComboInstancias(ByRef Combo As ComboBox) As Boolean
            Return __SqlServer_RellenaComboInstancias(Combo)
        End Function
        ''' <summary>
        ''' Adds one entry per installed local SQL Server instance. The default instance MSSQLSERVER
        ''' is listed as (local), and named instances as (local)\name, which is how connection
        ''' strings address them. The text is then set to (local). Existing items are not cleared,
        ''' and False is returned when no instance list is available.
        ''' </summary>
        Public Shared Function __SqlServer_RellenaComboInstancias(ByRef Combo As ComboBox) As Boolean
            Dim instancia As String()
            instancia = EVROLIN.__DB.__Info.__SqlServer_InstanciasInstaladas()
            If Not instancia Is Nothing Then
                For Each n As String In instancia
                    If n = "MSSQLSERVER" Then
                        Combo.Items.Add("(local)")
                    Else
                        Combo.Items.Add("(local)\" & n)
                    End If
                Next
                Combo.Text = "(local)"
                Return True
            Else
                Return False
            End If
        End Function
    End Class
End Class
