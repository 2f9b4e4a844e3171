' Keeps an in-memory description of database tables, views and stored procedures and makes a live
' database match it through the __DB wrapper. Callers register objects with IncrementarTablas,
' IncrementarVistas and IncrementarProcedimientos, add columns to each returned EstructuraTabla
' with IncrementarCampos, and then call ComprobarEstructura. That call runs ComprobarTabla on
' every table before building views, and builds views before procedures. Every array is 1-based
' with slot 0 unused, and the Numero* counters, not the array lengths, bound every loop. Option
' Compare Text makes every = and <> string comparison here case-insensitive, including Select Case
' on type names.
Option Compare Text

Imports EVROLIN.__DB
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OracleClient
Imports MySql.Data.MySqlClient
Imports System.Data.SQLite


Public Class __Estructura

  ' Los vectores de Tablas o Vistas no pueden incrementarse con Redim cuando se comparten en una clase heredada
  ' porque desaparece la referencia de herencia


    Default Public Property Tablas(Indice As Integer) As EstructuraTabla
        Get
            Return _Tablas(Indice)
        End Get
        Set(value As EstructuraTabla)
            _Tablas(Indice) = value
        End Set
    End Property
    ''' <summary>
    ''' Grown only by IncrementarTablas and cleared by ReiniciarTablasVistas. Its upper bound can be
    ''' larger than NumeroTablas, so loops must use the counter.
    ''' </summary>
    Private _Tablas() As EstructuraTabla

    Public Property Vistas(Indice As Integer) As EstructuraVista
        Get
            Return _Vistas(Indice)
        End Get
        Set(value As EstructuraVista)
            _Vistas(Indice) = value
        End Set
    End Property
    Private _Vistas() As EstructuraVista

    Public Property Procedimientos(Indice As Integer) As EstructuraProcedimiento
        Get
            Return _Procedimientos(Indice)
        End Get
        Set(value As EstructuraProcedimiento)
            _Procedimientos(Indice) = value
        End Set
    End Property
    Private _Procedimientos() As EstructuraProcedimiento

    ''' <summary>
    ''' These counters are the only record of how many slots are in use. ComprobarEstructura and the
    ''' duplicate search in IncrementarTablas loop from 1 up to them.
    ''' </summary>
    Public Property NumeroTablas As Integer
    Public Property NumeroVistas As Integer
    Public Property NumeroProcedimientos As Integer

    ''' <summary>
    ''' A table definition plus its column list. ComprobarTabla either creates the table or adds and
    ''' widens columns on an existing one.
    ''' </summary>
    Public Class EstructuraTabla
        Public Property BaseDatos As String
        Public Property Propietario As String
        Public Property NombreTabla As String
        Public Property TablaSchema As String
        ''' <summary>
        ''' An empty or unset description reads back as NombreTabla, and the getter stores that
        ''' value.
        ''' </summary>
        Public Property Descripcion As String
            Get
                If _Descripcion = "" Then _Descripcion = NombreTabla
                Return _Descripcion
            End Get
            Set(value As String)
                _Descripcion = value
            End Set
        End Property
        Private _Descripcion As String
        ''' <summary>
        ''' Comma-separated column list written verbatim into a PRIMARY KEY constraint when the
        ''' table is created. It is skipped when a SQLite identity column already declared the key
        ''' inline.
        ''' </summary>
        Public Property CamposPrimary As String
        ''' <summary>
        ''' OrigenTabla and OrigenCampo name the referenced table and column when the field is a
        ''' foreign key. Both must be non-empty for a reference to be emitted.
        ''' </summary>
        Public Structure EstructuraCampo
            Public Nombre As String
            Public Tipo As String
            Public Longitud As Integer
            Public Precision As Integer
            Public Escala As Integer
            Public Primary As Boolean
            Public ValorDefecto As String
            Public AdmiteNulos As Boolean
            Public Identidad As Boolean
            Public Unico As Boolean
            Public OrigenTabla As String
            Public OrigenCampo As String
            Public Descripcion As String
        End Structure
        Public Property NumeroCampos As Integer
        Public Campos() As EstructuraCampo
        ''' <summary>
        ''' Appends one column at index NumeroCampos after incrementing it, so the first column
        ''' lands in Campos(1). It rewrites the type and defaults for the target connection before
        ''' storing them. It returns True or throws an exception that wraps the failure with the
        ''' field name.
        ''' </summary>
        Public Function IncrementarCampos(ByVal TipoDeConexion As TiposConexion, ByVal NombreCampo As String, ByVal TipoCampo As String, Optional ByVal Longitud As Integer = 0, Optional ByVal Precision As Integer = 0, Optional ByVal Escala As Integer = 0, Optional ByVal EsPrimary As Boolean = False, Optional ByVal ValorDefecto As String = "",
                                        Optional AdmiteNulos As Boolean = True, Optional ByVal Identidad As Boolean = False, Optional ByVal Unico As Boolean = False,
                                        Optional ByVal OrigenTabla As String = "", Optional ByVal OrigenCampo As String = "", Optional DescripcionCampo As String = "") As Boolean

            Try

                ' The counter is raised before the array grows, so the ReDim to NumeroCampos
                ' leaves exactly one new usable slot at the top.
                NumeroCampos += 1
                If Campos Is Nothing Then
                    ReDim Preserve Campos(NumeroCampos)
                Else
                    If Campos.GetUpperBound(0) < NumeroCampos Then
                        ReDim Preserve Campos(NumeroCampos)
                    End If
                End If

                With Campos(NumeroCampos)
                    ' Under Option Compare Text this also matches "password" in any case.
                    ' DimeAlterColumna and ComprobarTabla strip the brackets again before
                    ' comparing names.
                    If NombreCampo = "PASSWORD" Then
                        Select Case TipoDeConexion
                            Case TiposConexion.OleDB
                                NombreCampo = "[PASSWORD]"
                        End Select
                    End If
                    .Nombre = NombreCampo
                    If DescripcionCampo = "" Then
                        .Descripcion = NombreCampo
                    Else
                        .Descripcion = DescripcionCampo
                    End If
                    ' The upper-cased type is what gets stored, so ComprobarTabla's later VARCHAR
                    ' and DECIMAL tests see a consistent spelling.
                    TipoCampo = TipoCampo.ToUpper

                    Select Case TipoCampo
                        ' DATE becomes DATETIME for OleDB, SQL, ODBC and StrWS. Oracle and MySql
                        ' keep DATE unchanged.
                        Case "DATE"
                            Select Case TipoDeConexion
                                Case TiposConexion.OleDB, TiposConexion.SQL, TiposConexion.ODBC, TiposConexion.StrWS
                                    TipoCampo = "DATETIME"
                                Case TiposConexion.Oracle
                                Case TiposConexion.MySql
                            End Select
                        Case "BIT"
                            Select Case TipoDeConexion
                                Case TiposConexion.OleDB, TiposConexion.SQL, TiposConexion.ODBC, TiposConexion.MySql, TiposConexion.StrWS
                                Case TiposConexion.Oracle
                                    ' Puede existir BIGINT, BOOLEAN, BINARY_INTEGER, BYTE
                                    ' Pero no permite que el rango para guardar un campo booleano sea 0,1 lo limita a -1,0
                                    ' Con NUMBER(1,0) devuelve 0 o 1
                                    TipoCampo = "NUMBER(1,0)" ' INTEGER
                            End Select
                            If ValorDefecto = "" Then ValorDefecto = "0"
                        ' Numeric columns without an explicit default get "0", so adding them as
                        ' NOT NULL to a table that already has rows has a value to fill.
                        Case "FLOAT", "INT", "BIGINT"
                            If ValorDefecto = "" Then ValorDefecto = "0"
                        Case "VARCHAR", "NVARCHAR"
                            Select Case TipoDeConexion
                                Case TiposConexion.OleDB
                                    ' Example: VARCHAR with Longitud 300 on OleDB is stored as
                                    ' MEMO. Later builders append a length only for VARCHAR or
                                    ' NVARCHAR, so MEMO gets none.
                                    If (Longitud > 255) Then TipoCampo = "MEMO"
                                    ' No recupera el tipo de campo anterior MEMO
                                    ' Si existe el campo se pone sólo el tipo, sin longitud
                            End Select
                        Case "DECIMAL"
                            Select Case TipoDeConexion
                                Case TiposConexion.OleDB
                                    TipoCampo = "FLOAT"
                                    ' Si existe el campo se pone sólo el tipo
                                Case Else
                                    ' Example: DECIMAL with Precision 0 on SQL becomes
                                    ' DECIMAL(18,4) with default "0". On OleDB it becomes FLOAT
                                    ' and keeps the given precision values unused.
                                    If Precision = 0 Then
                                        Precision = 18
                                        Escala = 4
                                    End If
                            End Select
                            If ValorDefecto = "" Then ValorDefecto = "0"
                    End Select


                    .Tipo = TipoCampo
                    .Longitud = Longitud
                    .Precision = Precision
                    .Escala = Escala
                    .Primary = EsPrimary
                    .ValorDefecto = ValorDefecto
                    .Identidad = Identidad
                    .Unico = Unico
                    .AdmiteNulos = AdmiteNulos
                    .OrigenTabla = OrigenTabla
                    .OrigenCampo = OrigenCampo
                    ' A primary or unique column is forced to NOT NULL whatever AdmiteNulos was
                    ' passed.
                    If EsPrimary = True Or Unico = True Then .AdmiteNulos = False


                End With

                Return True
            Catch ex As Exception
                Throw New Exception("Incrementando campo: " & NombreCampo, ex)
            End Try

        End Function

        ''' <summary>
        ''' Builds the column clause used by ALTER TABLE ADD, ALTER COLUMN and MODIFY: name without
        ''' [ ] or backticks, type, size, NOT NULL and DEFAULT. It emits no identity, primary or
        ''' unique text. Example: Nombre, VARCHAR, 50, AdmiteNulos False and ValorDefecto 'x' gives
        ''' "Nombre VARCHAR(50) NOT NULL DEFAULT 'x'".
        ''' </summary>
        Private Function DimeAlterColumna(ByVal Campo As EstructuraCampo) As String
            Dim s As String
            Dim Resultado As String
            Dim Longitud As Integer
            Dim Precision As Integer
            Dim Escala As Integer
            Dim Tipo As String

            Resultado = Campo.Nombre
            Resultado = Resultado.Replace("[", "")
            Resultado = Resultado.Replace("]", "")
            Resultado = Resultado.Replace("`", "")

            Tipo = Campo.Tipo

            ' A field with no type still yields "Name " with a trailing space, and the ToUpper
            ' below does not fail.
            If Tipo Is Nothing = True Then Tipo = ""
            Resultado = Resultado & " " & Tipo

            Tipo = Tipo.ToUpper

            If Tipo = "VARCHAR" Or Tipo = "NVARCHAR" Then
                Longitud = Campo.Longitud
                Resultado = Resultado & "(" & Longitud & ")"
            ElseIf Tipo = "DECIMAL" Then
                Precision = Campo.Precision
                Escala = Campo.Escala
                Resultado = Resultado & "(" & Precision & "," & Escala & ")"
            End If

            If Campo.AdmiteNulos = False Then Resultado = Resultado & " NOT NULL"

            s = Campo.ValorDefecto
            ' The default is written verbatim, so text defaults must already carry their own
            ' quotes.
            If s <> "" Then Resultado = Resultado & " DEFAULT " & s

            Return Resultado

        End Function

#Disable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.
        ''' <summary>
        ''' Makes the database table match this definition. An existing view of the same name is
        ''' left alone. An existing table gets missing columns added and VARCHAR/NVARCHAR columns
        ''' widened. A missing table is created, and on non-SQLite engines foreign keys are added
        ''' afterward. Errors go to log through LanzarError when log is given and are thrown
        ''' otherwise. Only failures reading the schema, adding the batched columns or creating the
        ''' table return False.
        ''' </summary>
        Public Function ComprobarTabla(ByVal db As __DB, Optional ByRef log() As String = Nothing) As Boolean
#Enable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.

            Dim dt As DataTable
            Dim Tabla As String
            Dim i As Integer
            Dim ExisteTabla As Boolean
            Dim ExisteVista As Boolean
            Dim s As String
            Dim iSql As String
            Dim CampoExiste As Boolean
            Dim dr As DataRow
            Dim NombreCampo As String
            Dim Tipo As String
            Dim Longitud As Integer
            Dim Cadena As String
            Dim HayCambios As Boolean
            Dim NuevosCampos As Boolean
            Dim NumeroClavesPrimarias As Integer
            Dim OrigenTabla As String
            Dim OrigenCampo As String

            Tabla = NombreTabla
            ' The view check comes first, so a name that exists as a view is never altered or
            ' created as a table.
            ExisteVista = db.Info.ExisteVista(BaseDatos, Propietario, NombreTabla)

            If ExisteVista = True Then
                Return True
            End If

            ExisteTabla = db.Info.ExisteTabla(BaseDatos, Propietario, NombreTabla)
            If ExisteTabla Then


                ' Tabla existente, comprobar campos
                '---------------------------------------------

                dt = db.DimeSchemaTable("SELECT * FROM " & Tabla)

                ' The schema rows are expected to carry ColumnName and ColumnSize, which the loop
                ' below reads.
                If dt Is Nothing Then
                    LanzarError(Nothing, "***** ERROR: Obteniendo la estructura de la tabla " & Tabla, log)
                    Return False
                End If

                Cadena = ""
                NuevosCampos = False
                HayCambios = False
                ' Each defined column is matched case-insensitively against the live columns after
                ' removing [ ] and backticks, so "[PASSWORD]" matches a live PASSWORD column.
                For i = 1 To NumeroCampos

                    NombreCampo = Campos(i).Nombre
                    NombreCampo = NombreCampo.Replace("[", "")
                    NombreCampo = NombreCampo.Replace("]", "")
                    NombreCampo = NombreCampo.Replace("`", "")

                    CampoExiste = False

                    For Each dr In dt.Rows
                        s = dr("ColumnName").ToString
                        If s.ToUpper = NombreCampo.ToUpper Then
                            CampoExiste = True
                            Longitud = __A_Integer(dr("ColumnSize"))
                            Exit For
                        End If
                    Next

                    Tipo = Campos(i).Tipo.ToUpper
                    If CampoExiste Then
                        ' Campo existente, comprobar que es necesario cambiar

                        If Tipo = "VARCHAR" Or Tipo = "NVARCHAR" Then
                            ' Columns are only widened, never narrowed, and other type differences
                            ' are ignored. Example: live size 50 against a defined 100 issues
                            ' ALTER. Live 200 against a defined 100 does nothing.
                            If Longitud < Campos(i).Longitud Then

                                ' El campo existe pero su longitud es más pequeña. Modificarlo.
                                '------------------------------------------------
                                Try
                                    HayCambios = True
                                    ' MySQL uses MODIFY and every other engine uses ALTER COLUMN.
                                    ' Example: "ALTER TABLE Clientes MODIFY Nombre VARCHAR(100)".
                                    ' A failure here is logged but does not make the method return
                                    ' False.
                                    iSql = "ALTER TABLE " & Tabla & If(db.TipoConexion = TiposConexion.MySql, " MODIFY ", " ALTER COLUMN ") & DimeAlterColumna(Campos(i))
                                    db.EjecutarSql(iSql, False)
                                    If log IsNot Nothing Then Array_Incrementar(log, "+ Campo modificado " & Tabla & "." & NombreCampo & "     " & iSql)
                                Catch ex As Exception
                                    LanzarError(ex, "***** ERROR: Modificando campo " & Tabla & "." & NombreCampo, log)
                                End Try
                            End If
                        End If
                    Else
                        ' A missing column named SQL is skipped on every engine and never added.
                        If NombreCampo.ToUpper = "SQL" Then
                            ' Las tablas con el campo SQL, sólo para Sqlite
                        Else
                            Select Case db.TipoConexion
                                Case TiposConexion.SQLite

                                    ' Se puede incluir campos en sqlite, pero no con clave primaria o único
                                    ' Sólo se puede incluir un campo por cada ALTER TABLE
                                    Try
                                        HayCambios = True
                                        ' On SQLite each missing column gets its own ALTER TABLE
                                        ' ADD right away. Continue For keeps it out of the batched
                                        ' statement built below.
                                        iSql = "ALTER TABLE " & Tabla & " ADD " & DimeAlterColumna(Campos(i))
                                        db.EjecutarSql(iSql, False)
                                        If log IsNot Nothing Then Array_Incrementar(log, "+ Nuevo campo " & Tabla & "." & NombreCampo & "     " & iSql)
                                    Catch ex As Exception
                                        LanzarError(ex, "***** ERROR: Creando campo " & Tabla & "." & NombreCampo, log)
                                    End Try
                                    Continue For

                                Case Else
                                    ' Campo inexistente en las demás conexiones
                                    ' Acumular campos para insertar varios en el mismo AlterTable
                                    If NuevosCampos = True Then Cadena = Cadena & ","
                                    ' Other engines collect missing columns into one
                                    ' comma-separated list, such as "a INT DEFAULT 0,b
                                    ' VARCHAR(10)", for a single ALTER TABLE.
                                    Cadena = Cadena & DimeAlterColumna(Campos(i))
                                    NuevosCampos = True

                            End Select
                        End If
                    End If
                Next

                If NuevosCampos = True Then

                    ' SQL, Oracle and MySql get "ALTER TABLE T ADD a ...,b ...". Every other
                    ' engine gets the list wrapped as "ADD (a ...,b ...)".
                    Select Case db.TipoConexion
                        Case TiposConexion.SQL, TiposConexion.Oracle, TiposConexion.MySql, TiposConexion.SQLite
                            Cadena = "ALTER TABLE " & Tabla & " ADD " & Cadena
                        Case Else
                            Cadena = "ALTER TABLE " & Tabla & " ADD (" & Cadena & ")"
                    End Select

                    Try
                        db.EjecutarSql(Cadena, False)
                        If log IsNot Nothing Then Array_Incrementar(log, "+ Nuevos campos en " & Tabla & "    " & Cadena)
                    Catch ex As Exception
                        LanzarError(ex, "***** ERROR: creando campos tabla " & Tabla, log)
                        Return False
                    End Try
                Else
                    ' "OK" is logged only when nothing was added or modified.
                    If HayCambios = False Then
                        If log IsNot Nothing Then Array_Incrementar(log, "· OK tabla " & Tabla)
                    End If
                End If


            Else

                ' A table with no columns cannot be created. It throws without a log and returns
                ' False with one.
                If NumeroCampos = 0 Then
                    If log Is Nothing Then
                        Throw New Exception("Error creando tabla " & Tabla & ": No tiene campos")
                    Else
                        Array_Incrementar(log, "***** ERROR: Creando tabla " & Tabla & ": No tiene campos")
                        Return False
                    End If
                End If


                ' Tabla no existente, crear la tabla
                '---------------------------------------------

                s = ""
                ' Example: BaseDatos "Ventas" and Propietario "dbo" give "Ventas.dbo.Clientes".
                ' BaseDatos "*" or empty drops the database part. The ALTER statements elsewhere
                ' still use the bare table name.
                If Propietario <> "" Then s = Propietario & "."
                If BaseDatos <> "" And BaseDatos <> "*" Then s = BaseDatos & "." & s

                ' SQLite tables are always created unqualified.
                If db.TipoConexion = TiposConexion.SQLite Then s = ""

                ' This counts only inline SQLite primary keys, which decide whether the
                ' CamposPrimary constraint is still needed.
                NumeroClavesPrimarias = 0

                iSql = "CREATE TABLE " & s & Tabla
                iSql = iSql & "("
                For i = 1 To NumeroCampos
                    If i > 1 Then iSql = iSql & ","

                    iSql = iSql & Campos(i).Nombre
                    s = Campos(i).Tipo
                    iSql = iSql & " " & s
                    ' These literal comparisons are case-insensitive under Option Compare Text,
                    ' and IncrementarCampos already upper-cased the type.
                    If s = "VARCHAR" Or s = "NVARCHAR" Then
                        iSql = iSql & "(" & Campos(i).Longitud.ToString & ")"
                    ElseIf s = "DECIMAL" Then
                        iSql = iSql & "(" & Campos(i).Precision.ToString & "," & Campos(i).Escala.ToString & ")"
                    End If

                    If Campos(i).Primary Then
                        If Campos(i).Identidad Then
                            Select Case db.TipoConexion
                                Case TiposConexion.MySql
                                    iSql = iSql & " AUTO_INCREMENT"
                                Case TiposConexion.SQLite
                                    ' A SQLite identity key must read INTEGER PRIMARY KEY.
                                    ' Example: "Id INT" becomes "Id INTEGER PRIMARY KEY".
                                    If iSql <> "" Then If iSql.Length > 4 Then If iSql.Substring(iSql.Length - 3).ToUpper = "INT" Then iSql = iSql & "EGER"
                                    iSql = iSql & " PRIMARY KEY"
                                    NumeroClavesPrimarias += 1
                                Case Else
                                    ' On engines other than MySql and SQLite, an identity primary
                                    ' key gets IDENTITY(1,1) and no NULL clause. The key itself
                                    ' comes from the CamposPrimary constraint below.
                                    iSql = iSql & " IDENTITY(1,1)"
                            End Select
                        Else
                            ' A non-identity primary column gets NOT NULL here. Being listed in
                            ' CamposPrimary is what makes it a key.
                            iSql = iSql & " NOT NULL"
                        End If
                    Else
                        If Campos(i).AdmiteNulos Then
                            iSql = iSql & " NULL"
                        Else
                            iSql = iSql & " NOT NULL"
                        End If
                    End If

                    If Campos(i).Unico Then
                        iSql = iSql & " UNIQUE"
                    End If

                    s = Campos(i).ValorDefecto
                    ' Identity columns never get a DEFAULT, even when IncrementarCampos filled in
                    ' "0" for a numeric type.
                    If s <> "" And Not Campos(i).Identidad Then iSql = iSql & " DEFAULT " & s

                    ' SQLite gets foreign keys inline at creation. Other engines get them by ALTER
                    ' TABLE after this block, both for new and for existing tables.
                    If db.TipoConexion = TiposConexion.SQLite Then
                        OrigenTabla = Campos(i).OrigenTabla
                        OrigenCampo = Campos(i).OrigenCampo
                        If OrigenTabla <> "" And OrigenCampo <> "" Then
                            iSql = iSql & " REFERENCES [" & OrigenTabla & "]([" & OrigenCampo & "])"
                        End If
                    End If
                Next

                ' Example: CamposPrimary "Id,Linea" on SQL gives ",CONSTRAINT PK_Lineas PRIMARY
                ' KEY(Id,Linea)". On SQLite with an identity key already inline, no constraint is
                ' added.
                If CamposPrimary <> "" Then
                    If NumeroClavesPrimarias = 0 Then
                        iSql = iSql & ",CONSTRAINT PK_" & Tabla & " PRIMARY KEY(" & CamposPrimary & ")"
                    End If
                End If

                iSql = iSql & ")"

                Try
                    db.EjecutarSql(iSql, False)
                    If log IsNot Nothing Then Array_Incrementar(log, "+ Creada tabla " & Tabla)
                Catch ex As Exception
                    LanzarError(ex, "***** ERROR: Creando tabla " & Tabla, log)
                    Return False
                End Try

            End If


            ' This runs after both the create and the alter paths, so foreign keys defined later
            ' are also added to tables that already exist.
            If db.TipoConexion <> TiposConexion.SQLite Then

                For i = 1 To NumeroCampos

                    OrigenTabla = Campos(i).OrigenTabla
                    OrigenCampo = Campos(i).OrigenCampo
                    If OrigenTabla <> "" And OrigenCampo <> "" Then

                        ' En SqLite los campos se crean con referencia
                        ' Tablas

                        NombreCampo = "FK_" & NombreTabla & "_" & Campos(i).Nombre
                        ' The constraint name is FK_<table>_<column>, with spaces, quotes,
                        ' backticks and dots turned into underscores. Example: Pedidos and
                        ' IdCliente give FK_Pedidos_IdCliente.
                        NombreCampo = NombreCampo.Replace(" ", "_")
                        NombreCampo = NombreCampo.Replace("""", "_")
                        NombreCampo = NombreCampo.Replace("'", "_")
                        NombreCampo = NombreCampo.Replace("`", "_")
                        NombreCampo = NombreCampo.Replace(".", "_")
                        ' The existence check lets repeated runs skip keys already created. A
                        ' failed ADD CONSTRAINT is logged and does not change the return value.
                        If db.Info.ExisteClaveExterna(Nothing, Propietario, Tabla, NombreCampo) Then

                        Else


                            iSql = "ALTER TABLE " & Tabla
                            iSql = iSql & " ADD CONSTRAINT " & NombreCampo
                            iSql = iSql & " FOREIGN KEY (" & Campos(i).Nombre & ")"
                            iSql = iSql & " REFERENCES " & OrigenTabla & "(" & OrigenCampo & ")"

                            Try
                                db.EjecutarSql(iSql, False)
                                If log IsNot Nothing Then Array_Incrementar(log, "+ Creada clave externa " & NombreCampo)
                            Catch ex As Exception
                                LanzarError(ex, "***** ERROR: Creando clave externa " & NombreCampo, log)
                            End Try
                        End If
                    End If

                Next

            End If

            ' Reaching here means table creation or the batched add succeeded. Individual modify
            ' or foreign-key errors may still have been logged.
            Return True


        End Function

        Public Sub New()
            NumeroCampos = 0
        End Sub

    End Class
    ''' <summary>
    ''' A view definition. iSql holds either just the SELECT body or a full CREATE VIEW statement.
    ''' </summary>
    Public Class EstructuraVista
        Public Property BaseDatos As String = ""
        Public Property Propietario As String = ""
        Public Property NombreVista As String = ""
        Public Property Descripcion As String = ""
        Public Property iSql As String = ""

        ''' <summary>
        ''' Drops the view if it exists and then recreates it, so each call reapplies the current
        ''' definition. It returns False on failure, logging when log is given and throwing through
        ''' LanzarError otherwise.
        ''' </summary>
        Public Function ComprobarVista(ByVal db As __DB, Optional ByRef log() As String = Nothing) As Boolean

            Dim HayVista As Boolean
            Dim Vista As String
            Dim s As String

            Try

                If db Is Nothing Then Return False
                Vista = NombreVista
                ' An unnamed entry counts as success and is skipped.
                If Vista = "" Then Return True

                s = ""
                HayVista = False
                ' On SQL the view is found with IS_ExisteView using the name, database and owner.
                ' The name used for DROP and CREATE is then prefixed with the owner, as in
                ' dbo.VClientes.
                Select Case db.TipoConexion
                    Case TiposConexion.SQL
                        If db.Info.IS_ExisteVista(NombreVista, BaseDatos, Propietario, s) Then HayVista = True
                        If Propietario <> "" Then Vista = Propietario & "." & Vista
                    Case Else
                        If db.Info.ExisteVista(BaseDatos, Propietario, Vista) Then HayVista = True
                End Select

                If HayVista Then

                    ' Borrar la vista antes de volverla a crear
                    '-------------------------------------------------
                    Try
                        ' A failed drop is logged but creation is still attempted below.
                        db.EjecutarSql("DROP VIEW " & Vista, False)
                    Catch ex As Exception
                        Array_Incrementar(log, "***** ERROR: Borrando vista " & Vista & "          " & ex.ToString)
                    End Try

                End If

                ' The test is case-insensitive and matches anywhere in the text. If the text
                ' already contains CREATE VIEW, it runs unchanged.
                If InStr(iSql, "CREATE VIEW", CompareMethod.Text) > 0 Then
                    ' Para los desarrolladores que crean sus vistas con el comando
                    ' incluido
                    s = iSql
                Else
                    ' Example: VClientes, owner dbo, on SQL with "SELECT * FROM Clientes" gives
                    ' "CREATE VIEW dbo.VClientes AS SELECT * FROM Clientes".
                    s = "CREATE VIEW " & Vista & " AS "
                    s = s & iSql
                End If

                Try
                    db.EjecutarSql(s, False)
                    If log IsNot Nothing Then Array_Incrementar(log, "· Ok Vista " & Vista)
                    Return True
                Catch ex As Exception
                    LanzarError(ex, "***** ERROR: Creando vista " & Vista, log)
                    Return False
                End Try


            Catch ex As Exception
                LanzarError(ex, "***** ERROR: Creando vista " & BaseDatos & "." & Propietario & "." & NombreVista & "    " & iSql, log)
                Return False
            End Try

        End Function
    End Class
    ''' <summary>
    ''' A stored procedure or function definition, handled like EstructuraVista but recognising
    ''' CREATE FUNCTION text.
    ''' </summary>
    Public Class EstructuraProcedimiento
        Public Property BaseDatos As String = ""
        Public Property Propietario As String = ""
        Public Property NombreProcedimiento As String = ""
        Public Property Descripcion As String = ""
        Public Property iSql As String = ""

        ''' <summary>
        ''' Drops and recreates the procedure or function. Functions are detected only by a CREATE
        ''' FUNCTION substring. Text with neither CREATE keyword is wrapped as "CREATE PROCEDURE
        ''' &lt;name&gt; AS &lt;body&gt;".
        ''' </summary>
        Public Function ComprobarProcedimiento(ByVal db As __DB, Optional ByRef log() As String = Nothing) As Boolean


            Dim HayProcedimiento As Boolean
            Dim Procedimiento As String
            Dim s As String
            Dim Instruccion As String
            Dim Es_Funcion As Boolean

            Try

                If db Is Nothing Then Return False
                Procedimiento = NombreProcedimiento
                If Procedimiento = "" Then Return True

                s = ""
                HayProcedimiento = False
                Es_Funcion = False

                ' CREATE FUNCTION is tested before CREATE PROCEDURE, so text containing both is
                ' treated as a function.
                If InStr(iSql, "CREATE FUNCTION", CompareMethod.Text) > 0 Then
                    Instruccion = iSql
                    Es_Funcion = True
                ElseIf InStr(iSql, "CREATE PROCEDURE", CompareMethod.Text) > 0 Then
                    Instruccion = iSql
                Else
                    Instruccion = "CREATE PROCEDURE " & Procedimiento & " AS "
                    Instruccion = Instruccion & iSql
                End If

                If Es_Funcion Then

                    Try
                        ' Functions are dropped without an existence check, and a failed drop is
                        ' silently ignored.
                        db.EjecutarSql("DROP FUNCTION " & Procedimiento, False)
                    Catch ex As Exception

                    End Try

                Else

                    ' As with views, SQL prefixes the owner for DROP and logging. The generated
                    ' CREATE text was built earlier from the bare name, so the prefix does not
                    ' reach it.
                    Select Case db.TipoConexion
                        Case TiposConexion.SQL
                            If db.Info.IS_ExisteProcedimiento(Procedimiento, BaseDatos, Propietario, s) Then HayProcedimiento = True
                            If Propietario <> "" Then Procedimiento = Propietario & "." & Procedimiento
                        Case Else
                            If db.Info.IS_ExisteProcedimiento(Procedimiento, BaseDatos, Propietario, "") Then HayProcedimiento = True
                    End Select

                    If HayProcedimiento Then

                        ' Borrar la procedimiento antes de volverla a crear
                        '-------------------------------------------------
                        Try
                            db.EjecutarSql("DROP PROCEDURE " & Procedimiento, False)
                        Catch ex As Exception
                            Array_Incrementar(log, "***** ERROR: Borrando procedimiento " & Procedimiento & "          " & ex.ToString)
                        End Try

                    End If

                End If

                ' Success is logged as either a function or a procedure, matching the branch taken
                ' above.
                Try
                    db.EjecutarSql(Instruccion, False)
                    If log IsNot Nothing Then
                        If Es_Funcion Then
                            Array_Incrementar(log, "· Ok Función " & Procedimiento)
                        Else
                            Array_Incrementar(log, "· Ok Procedimiento " & Procedimiento)
                        End If
                    End If
                    Return True
                Catch ex As Exception
                    If Es_Funcion Then
                        LanzarError(ex, "***** ERROR: Creando función " & Procedimiento, log)
                    Else
                        LanzarError(ex, "***** ERROR: Creando procedimiento " & Procedimiento, log)
                    End If
                    Return False
                End Try


            Catch ex As Exception
                LanzarError(ex, "***** ERROR: Creando procedimiento " & BaseDatos & "." & Propietario & "." & NombreProcedimiento & "    " & iSql, log)
                Return False
            End Try

        End Function
    End Class

    ''' <summary>
    ''' The shared error sink for the nested classes. With no log it throws, wrapping Ex when
    ''' present. With a log it records Mensaje, plus Ex.ToString when present, and returns True so
    ''' the caller can carry on and return False itself.
    ''' </summary>
    Private Shared Function LanzarError(ByVal Ex As System.Exception, ByVal Mensaje As String, Optional ByRef log() As String = Nothing) As Boolean

        If log Is Nothing Then
            If Ex Is Nothing Then
                Throw New Exception(Mensaje)
            Else
                Throw New Exception(Mensaje, Ex)
            End If
        Else
            If Ex Is Nothing Then
                Array_Incrementar(log, Mensaje)
            Else
                Array_Incrementar(log, Mensaje & "         " & Ex.ToString)
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Clears all three lists. The next Incrementar* call fills index 1 again.
    ''' </summary>
    Public Function ReiniciarTablasVistas() As Boolean
        NumeroTablas = 0
        NumeroVistas = 0
        NumeroProcedimientos = 0
        _Tablas = Nothing
        _Vistas = Nothing
        _Procedimientos = Nothing
        Return True
    End Function

#Disable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.
    ''' <summary>
    ''' Returns the existing entry when BaseDatos, Propietario and NombreTabla all match
    ''' case-insensitively, so repeated registration adds columns to one table. Otherwise it appends
    ''' a new entry at index NumeroTablas. Errors are rethrown without a log and return Nothing with
    ''' one.
    ''' </summary>
    Public Function IncrementarTablas(ByVal BaseDatos As String, ByVal Propietario As String, ByVal NombreTabla As String, ByVal CamposPrimary As String,
                                    Optional Descripcion As String = "", Optional ByRef log() As String = Nothing, Optional ByVal TablaSchema As String = "") As EstructuraTabla
#Enable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.

        Dim i As Integer


        Try

            ' The search runs before the counter is raised, so a duplicate leaves NumeroTablas
            ' unchanged.
            For i = 1 To NumeroTablas
                If _Tablas(i).BaseDatos.ToUpper = BaseDatos.ToUpper And _Tablas(i).Propietario.ToUpper = Propietario.ToUpper And _Tablas(i).NombreTabla.ToUpper = NombreTabla.ToUpper Then Return _Tablas(i)
            Next
            NumeroTablas += 1

            If _Tablas Is Nothing Then
                ReDim Preserve Me._Tablas(NumeroTablas)
            Else
                ' The <= test regrows the array whenever the upper bound equals the new count. The
                ' upper bound always ends at least at NumeroTablas.
                If Me._Tablas.GetUpperBound(0) <= NumeroTablas Then
                    ReDim Preserve Me._Tablas(NumeroTablas)
                End If
            End If

            _Tablas(NumeroTablas) = New EstructuraTabla
            With _Tablas(NumeroTablas)
                .BaseDatos = BaseDatos
                .Propietario = Propietario
                .NombreTabla = NombreTabla
                .TablaSchema = TablaSchema
                .CamposPrimary = CamposPrimary
                ' An empty description defaults to the table name, mirroring the getter in
                ' EstructuraTabla.
                If Descripcion = "" Then Descripcion = NombreTabla
                .Descripcion = Descripcion
            End With

            Return _Tablas(NumeroTablas)


        Catch ex As Exception
            If log Is Nothing Then
                Throw ex
            Else
                Array_Incrementar(log, ex.ToString)
                Return Nothing
            End If
        End Try

    End Function


    ''' <summary>
    ''' Appends a procedure without looking for an existing one of the same name, so repeated calls
    ''' create repeated entries. ComprobarEstructura then processes each of them.
    ''' </summary>
    Public Function IncrementarProcedimientos(ByVal BaseDatos As String, ByVal Propietario As String, ByVal NombreProcedimiento As String, _
                                        ByVal InstruccionSql As String, Optional ByVal Descripcion As String = "") As EstructuraProcedimiento


        NumeroProcedimientos += 1

        If _Procedimientos Is Nothing Then
            ReDim Preserve Me._Procedimientos(NumeroProcedimientos)
        Else
            If Me._Procedimientos.GetUpperBound(0) <= NumeroProcedimientos Then ReDim Preserve Me._Procedimientos(NumeroProcedimientos)
        End If

        _Procedimientos(NumeroProcedimientos) = New EstructuraProcedimiento
        With _Procedimientos(NumeroProcedimientos)
            .BaseDatos = BaseDatos
            .Propietario = Propietario
            .NombreProcedimiento = NombreProcedimiento
            .iSql = InstruccionSql
            If Descripcion = "" Then Descripcion = NombreProcedimiento
            .Descripcion = Descripcion
        End With

        Return _Procedimientos(NumeroProcedimientos)

    End Function
    ''' <summary>
    ''' Appends a view the same way as IncrementarProcedimientos, with no duplicate check.
    ''' </summary>
    Public Function IncrementarVistas(ByVal BaseDatos As String, ByVal Propietario As String, ByVal NombreVista As String, _
                                        ByVal InstruccionSql As String, Optional ByVal Descripcion As String = "") As EstructuraVista


        NumeroVistas += 1

        If _Vistas Is Nothing Then
            ReDim Preserve Me._Vistas(NumeroVistas)
        Else
            If Me._Vistas.GetUpperBound(0) <= NumeroVistas Then ReDim Preserve Me._Vistas(NumeroVistas)
        End If

        _Vistas(NumeroVistas) = New EstructuraVista
        With _Vistas(NumeroVistas)
            .BaseDatos = BaseDatos
            .Propietario = Propietario
            .NombreVista = NombreVista
            .iSql = InstruccionSql
            If Descripcion = "" Then Descripcion = NombreVista
            .Descripcion = Descripcion
        End With

        Return _Vistas(NumeroVistas)

    End Function


#Disable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.
    ''' <summary>
    ''' Applies the whole structure in dependency order: schema copies, then tables, then views with
    ''' retries, then procedures. It returns True only when no step reported failure. HayCambios
    ''' here marks a failure, not a change.
    ''' </summary>
    Public Function ComprobarEstructura(ByVal db As __DB, Optional ByRef log() As String = Nothing) As Boolean
#Enable Warning BC32000 ' Either non-ByVal parameter '' has no corresponding parameter in the XML comments or a non-ByVal parameter named '{1}' was missing from the &lt;param&gt; tag for this parameter.


        Dim i As Integer
        Dim HayCambios As Boolean
        Dim ExistenciaReferencias As Boolean
        Dim TablaSchema As String
        Dim ExisteTabla As Boolean
        Dim j As Integer

        ' A table whose TablaSchema names another registered table takes that table's columns.
        ' Arrays are references, so both entries share one Campos array afterward.
        For i = 1 To NumeroTablas
            TablaSchema = _Tablas(i).TablaSchema
            If TablaSchema <> "" Then
                If TablaSchema <> _Tablas(i).NombreTabla Then
                    ' Si la tabla no es igual a su tabla origen tratarla como si fuera el origen
                    ExisteTabla = False
                    For j = 1 To NumeroTablas
                        If TablaSchema = _Tablas(j).NombreTabla Then
                            _Tablas(i).Campos = _Tablas(j).Campos
                            _Tablas(i).NumeroCampos = _Tablas(j).NumeroCampos
                            ExisteTabla = True
                            Exit For
                        End If
                    Next
                    ' A TablaSchema that matches no registered NombreTabla is logged, and the
                    ' table keeps its own columns.
                    If ExisteTabla = False Then Array_Incrementar(log, "***** ERROR. Esquema incorrecto en tabla " & _Tablas(i).NombreTabla)
                End If
            End If
        Next


        ' Comprobar y crear la estructura
        For i = 1 To NumeroTablas
            Try
                ' A table that returns False or throws marks the run failed, but the remaining
                ' tables are still processed.
                If _Tablas(i).ComprobarTabla(db, log) = False Then HayCambios = True
            Catch ex As Exception
                HayCambios = True
                Array_Incrementar(log, "Tabla:" & _Tablas(i).NombreTabla & "--" & ex.ToString)
            End Try
        Next


        ' No crear las vistas hasta que existan
        ' todas las tablas
        '-------------------------------------------------------------
        Dim NumeroIntentos As Integer
        Dim NumeroVistasPendientes As Integer
        Dim LineaError As String
        Dim s As System.Exception
        NumeroIntentos = 0
        ' Every pass recreates every view, including ones that succeeded earlier. A view that
        ' fails on one pass, for example because a view it reads is not yet created, is tried
        ' again on the next pass.
        Do
            NumeroIntentos = NumeroIntentos + 1
            NumeroVistasPendientes = 0
            s = Nothing
            For i = 1 To NumeroVistas
                Try
                    If Vistas(i).ComprobarVista(db, log) = False Then NumeroVistasPendientes += 1
                Catch ex As Exception
                    NumeroVistasPendientes += 1
                    s = ex
                End Try
            Next
            If NumeroVistasPendientes = 0 Then Exit Do
            ' The counter is raised before this test, so at most 31 passes run. After that the run
            ' is marked failed and the last exception caught in that pass is rethrown, if there
            ' was one.
            If NumeroIntentos > 30 Then
                HayCambios = True
                If s IsNot Nothing Then Throw s
                Exit Do
            End If
        Loop
        s = Nothing


        ' All procedures are attempted even after one throws. Only the last caught exception is
        ' rethrown once the loop ends.
        For i = 1 To NumeroProcedimientos
            Try
                If Procedimientos(i).ComprobarProcedimiento(db, log) = False Then HayCambios = True
            Catch ex As Exception
                s = ex
            End Try
        Next
        If s IsNot Nothing Then Throw s


        ' Example: all tables and views succeed but one procedure returns False, so the result is
        ' False.
        Return Not HayCambios


    End Function


End Class
