' Sustituto (stand-in) del servicio web STR (WS_StrDatos): los métodos que llaman las partes, y ningún otro.
' Los métodos de datos ejecutan el SQL de verdad sobre el archivo SQLite que se da al arrancar; como el
' sustituto sólo tiene esa base, no se miran TipoBBDD (2, 6...) ni la cadena de conexión del cliente.
' Toda petición de licencias (las tablas GL_), MAIL_Nuevo y STRDB_RegistrarUsoAplicacion se rechazan
' siempre, con las respuestas que espera el proxy: cadena vacía, "0", o False con el texto del error.
' El cliente escribe el SQL para SQL Server (como lo espera el servicio real); antes de ejecutarlo se
' pasan a SQLite las formas que envía el registro (Logs de PelvaRa): el propietario dbo., las claves
' INT IDENTITY, las fechas '20261214 23:25:07' y SELECT TOP(n).

Public Class WS_StrDatos

    ''' <summary>Nombre de las tablas devueltas cuando la consulta no da otro.</summary>
    Private Const TablaPorDefecto As String = "Tabla"

    Private Const TextoRechazo As String = "Servicio no disponible: sustituto local del servicio STR"

    ''' <summary>Tablas de licencias del servidor (GL_Usuario, GL_LicenciasAsignadas, GL_LicenciasEquipo...).</summary>
    Private Shared ReadOnly _tablasLicencias As New Regex("\bGL_\w", RegexOptions.IgnoreCase)

    ''' <summary>Propietario de SQL Server, con la base delante o sin ella: Base.dbo.Tabla y dbo.Tabla quedan en Tabla.</summary>
    Private Shared ReadOnly _propietario As New Regex("\b(\w+\.)?dbo\.", RegexOptions.IgnoreCase)

    ''' <summary>Clave autonumérica de SQL Server (la clave la da el PRIMARY KEY(...) de la tabla).</summary>
    Private Shared ReadOnly _identidad As New Regex("\bINT IDENTITY\(1,1\)", RegexOptions.IgnoreCase)

    ''' <summary>Fecha de SQL Server: 'yyyyMMdd' o 'yyyyMMdd HH:mm:ss' (se pasa si es una fecha válida).</summary>
    Private Shared ReadOnly _fecha As New Regex("'(\d{4})(\d{2})(\d{2})( \d{2}:\d{2}:\d{2})?'")

    ''' <summary>SELECT TOP(n) ... de SQL Server.</summary>
    Private Shared ReadOnly _top As New Regex("^\s*SELECT\s+TOP\((\d+)\)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

    Private ReadOnly _cadenaConexion As String

    Public Sub New(ByVal archivoBaseDatos As String)
        Dim cadena As New SQLiteConnectionStringBuilder
        cadena.DataSource = archivoBaseDatos
        _cadenaConexion = cadena.ConnectionString
    End Sub

    ''' <summary>True si la instrucción toca las tablas de licencias: esas peticiones se rechazan.</summary>
    Private Shared Function EsPeticionLicencias(ByVal instruccionSql As String) As Boolean
        Return instruccionSql IsNot Nothing AndAlso _tablasLicencias.IsMatch(instruccionSql)
    End Function

    ''' <summary>
    ''' El SQL de SQL Server del registro, en SQLite: sin el propietario dbo.; INT IDENTITY(1,1) pasa a
    ''' INTEGER, que con el PRIMARY KEY(...) de la tabla es el rowid autonumérico; las fechas válidas se
    ''' escriben 'yyyy-MM-dd HH:mm:ss', que SQLite lee como fechas y ordena por fecha; TOP(n) pasa a
    ''' LIMIT n al final.
    ''' </summary>
    Private Shared Function SqlParaSqlite(ByVal instruccionSql As String) As String
        instruccionSql = _propietario.Replace(instruccionSql, "")
        instruccionSql = _identidad.Replace(instruccionSql, "INTEGER")
        instruccionSql = _fecha.Replace(instruccionSql, Function(m) If(Date.TryParseExact(m.Value.Trim("'"c), {"yyyyMMdd", "yyyyMMdd HH:mm:ss"},
            Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing), m.Result("'$1-$2-$3$4'"), m.Value))
        Return _top.Replace(instruccionSql, "SELECT$2 LIMIT $1")
    End Function

#Region "Datos"

    Public Function STRDB_Conectar(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As Boolean
        Try
            Using cnx As New SQLiteConnection(_cadenaConexion)
                cnx.Open()
                Return cnx.State = ConnectionState.Open
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("STRDB_Conectar: " & ex.Message)
            Return False
        End Try
    End Function

    Public Function STRDB_DimeDT(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As DataTable
        Dim dt As New DataTable(TablaPorDefecto)
        If EsPeticionLicencias(InstruccionSql) Then Return dt
        Using adap As New SQLiteDataAdapter(SqlParaSqlite(InstruccionSql), _cadenaConexion)
            adap.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function STRDB_DimeSchema(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal Coleccion As String, ByVal Restricciones() As String) As DataTable
        Dim dt As DataTable
        Using cnx As New SQLiteConnection(_cadenaConexion)
            cnx.Open()
            If Coleccion Is Nothing Then
                dt = cnx.GetSchema()
            ElseIf Restricciones Is Nothing Then
                dt = cnx.GetSchema(Coleccion)
            Else
                ' El catálogo es la base del cliente (Database= de su cadena): aquí sólo está la del archivo
                If Restricciones.Length > 0 Then Restricciones(0) = Nothing
                dt = cnx.GetSchema(Coleccion, Restricciones)
            End If
        End Using
        If dt.TableName = "" Then dt.TableName = TablaPorDefecto
        Return dt
    End Function

    Public Function STRDB_DimeSchemaTable(ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal InstruccionSql As String) As DataTable
        If EsPeticionLicencias(InstruccionSql) Then Return New DataTable(TablaPorDefecto)
        Dim dt As DataTable
        Using cnx As New SQLiteConnection(_cadenaConexion)
            cnx.Open()
            Using cmd As New SQLiteCommand(InstruccionSql, cnx)
                Using dr As SQLiteDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo)
                    dt = dr.GetSchemaTable()
                End Using
            End Using
        End Using
        If dt.TableName = "" Then dt.TableName = TablaPorDefecto
        Return dt
    End Function

    ''' <summary>
    ''' Devuelve el número de filas afectadas, o el texto del error. SqlListaTablas y los formatos de
    ''' fecha no se usan: las fechas llegan ya escritas en el SQL (SqlParaSqlite las pasa a SQLite).
    ''' </summary>
    Public Function STRDB_EjecutarSql(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String, ByVal SqlListaTablas As String, ByVal FormatoFechas As String, ByVal FormatoFechasConHoras As String, ByVal DelimitadorFechas As String) As String
        If EsPeticionLicencias(InstruccionSql) Then Return "0"
        Try
            Using cnx As New SQLiteConnection(_cadenaConexion)
                cnx.Open()
                Using cmd As New SQLiteCommand(SqlParaSqlite(InstruccionSql), cnx)
                    Return cmd.ExecuteNonQuery().ToString
                End Using
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>Las filas separadas por CR-LF y los campos por tabulador; un nulo es una cadena vacía.</summary>
    Public Function STRDB_DimeRegistros(ByVal InstruccionSql As String, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As String
        If EsPeticionLicencias(InstruccionSql) Then Return ""
        Dim lineas As New List(Of String)
        For Each fila As DataRow In STRDB_DimeDT(InstruccionSql, TipoBBDD, CadenaConexion).Rows
            lineas.Add(String.Join(vbTab, fila.ItemArray.Select(Function(v) If(IsDBNull(v), "", Convert.ToString(v)))))
        Next
        Return String.Join(vbCrLf, lineas)
    End Function

    ''' <summary>El XML del DataSet con la tabla NombreTabla, o sólo su esquema.</summary>
    Public Function STRDB_XML_DimeContenido(ByVal InstruccionSql As String, ByVal NombreTabla As String, ByVal SoloEstructura As Boolean, ByVal TipoBBDD As Integer, ByVal CadenaConexion As String) As String
        If EsPeticionLicencias(InstruccionSql) Then Return ""
        If String.IsNullOrEmpty(NombreTabla) Then NombreTabla = TablaPorDefecto
        Using ds As New DataSet, adap As New SQLiteDataAdapter(InstruccionSql, _cadenaConexion)
            adap.Fill(ds, NombreTabla)
            If SoloEstructura Then Return ds.GetXmlSchema Else Return ds.GetXml
        End Using
    End Function

#End Region

#Region "Rechazados: registro de uso y correo"

    Public Function STRDB_RegistrarUsoAplicacion(ByVal Programa As String, ByVal Producto As String, ByVal Version As Integer, ByVal Revision As Integer, ByVal CodigoMaquina As String, ByVal NombreEquipo As String, ByVal Dominio As String, ByRef RespError As String) As Boolean
        RespError = TextoRechazo
        Return False
    End Function

    Public Function MAIL_Nuevo(ByVal Clave As String, ByVal ServidorSmtp As String, ByVal De As String, ByVal Para As String, ByVal Asunto As String, ByVal Cuerpo As String, ByVal CC As String, ByVal CCO As String, ByVal Adjuntos As String, ByVal EsHtml As Boolean, ByVal UnCorreoACadaDestinatario As Boolean, ByRef RespError As String) As Boolean
        RespError = TextoRechazo
        Return False
    End Function

#End Region

End Class
