Option Compare Text

Imports EVROLIN.Datos
Imports System.Data.OracleClient
Imports MySql.Data.MySqlClient
Imports System.Data.SQLite
Imports EVROLIN.WS_STR
Imports TallaVik


<Serializable()>
Partial Public Class __DB

    ''' <summary>
    ''' Built the first time it is read. For StrWS connections, Conectar replaces it with a fresh
    ''' WS_StrDatos instance, so a client obtained before Conectar may not be the one later reads
    ''' return.
    ''' </summary>
    Public ReadOnly Property WS() As WS_StrDatos
        Get
            If _WS Is Nothing Then _WS = New WS_StrDatos()
            Return _WS
        End Get
    End Property

    ''' <summary>
    ''' Both are built on first use by the SQL and Info properties and set back to Nothing whenever
    ''' TipoConexion changes, so they always match the current connection type.
    ''' </summary>
    Private _SQL As __SQL
    Private _Info As __Info
    'Valores para indicar si es una base SQL, Access, u Oracle

    Private _CnxCadenaCompleta As String
    ''' <summary>
    ''' Raw connection string as supplied; it may hold an encrypted segment and placeholders.
    ''' _CnxCadenaCompleta caches its expanded form and is emptied by the CnxCadena, CnxUsuario and
    ''' CnxPassword setters.
    ''' </summary>
    Private _cnxCadena As String
    Private _CnxNombre As String
    Private _CnxEmpresa As String
    Private _CnxTimeOut_s As Integer

    Private _CnxUsuario As String 'Usuario que se usará en la conexión si se pide
    Private _CnxPassword As String 'Password que se usará en la conexión si se pide

    ''' <summary>
    ''' Set when an inner level calls Transaccion("R"), so the outermost Transaccion("C") rolls back
    ''' instead of committing. Transaccion("B") clears it again when a new outermost transaction
    ''' starts.
    ''' </summary>
    Private _DeboHacerRollBack As Boolean 'Indica que hay que hacer RollBack 
    ''' <summary>
    ''' Depth of nested Transaccion("B") calls: 0 with no transaction, 1 for the outermost, +1 for
    ''' each nested begin.
    ''' </summary>
    Private _nivelTransaccion As Integer 'Nivel de transacción en curso, por si se incuyen transacciones dentro de otras

    ''' <summary>
    ''' Clearing the cache makes the next CnxCadenaCompleta() decrypt and expand the new string.
    ''' </summary>
    Public Property CnxCadena() As String
        Get
            Return _cnxCadena
        End Get
        Set(ByVal value As String)
            _cnxCadena = value
            _CnxCadenaCompleta = ""
        End Set
    End Property

    Public Property CnxNombre() As String
        Get
            Return _CnxNombre
        End Get
        Set(ByVal value As String)
            _CnxNombre = value
        End Set
    End Property

    Public Property CnxTimeOut_s() As Integer
        Get
            Return _CnxTimeOut_s
        End Get
        Set(ByVal value As Integer)
            _CnxTimeOut_s = value
        End Set
    End Property

    ''' <summary>
    ''' The user and the password feed the {User}/{Usuario} and {Password}/{Contraseña}
    ''' placeholders, so changing either must drop the cached expanded string.
    ''' </summary>
    Public Property CnxUsuario() As String
        Get
            Return _CnxUsuario
        End Get
        Set(ByVal value As String)
            _CnxUsuario = value
            _CnxCadenaCompleta = ""
        End Set
    End Property

    Public Property CnxPassword() As String
        Get
            Return _CnxPassword
        End Get
        Set(ByVal value As String)
            _CnxPassword = value
            _CnxCadenaCompleta = ""
        End Set
    End Property

    ''' <summary>
    ''' True from the outermost Transaccion("B") until the outermost commit or rollback closes the
    ''' shared transaction connection.
    ''' </summary>
    Public ReadOnly Property HayTransaccion() As Boolean
        Get
            Return _hayTransaccion
        End Get
    End Property
    Public ReadOnly Property NivelTransaccion() As Integer
        Get
            Return _nivelTransaccion
        End Get
    End Property
    ''' <summary>
    ''' Lazily created with the current _tipoConexion. Because the TipoConexion setter nulls it, a
    ''' type change yields a new __SQL on the next read.
    ''' </summary>
    Public ReadOnly Property SQL() As __SQL
        Get
            If _SQL Is Nothing Then
                _SQL = New __SQL(_tipoConexion)
            End If
            Return _SQL
        End Get
    End Property
    ''' <summary>
    ''' Receives this object, so the __Info works against this connection's settings. Overridable,
    ''' so a subclass can supply its own.
    ''' </summary>
    Public Overridable ReadOnly Property Info() As __Info
        Get
            If _Info Is Nothing Then
                _Info = New __Info(Me)
            End If
            Return _Info
        End Get
    End Property
    Public Property Diccionario() As __Diccionario


    'Variables que particularizan el nombre del campo y el tipo que hay que poner en CREAR_CAMPO
    Public ReadOnly Property UsarTiposOracle() As Boolean
        Get
            ' True only for Oracle; each other connection type, SinDefinir included, gives False.
            If Me.TipoConexion = TiposConexion.Oracle Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Changing the type discards SQL and Info, because both are built for one specific connection
    ''' type.
    ''' </summary>
    Public Property TipoConexion() As TiposConexion
        Get
            Return _tipoConexion
        End Get
        Set(ByVal value As TiposConexion)
            _tipoConexion = value
            'Al poner TipoConexion reseteo SQL e INFO
            _SQL = Nothing
            _Info = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Sets TipoConexion first so SQL and Info start empty for the new type. Each string setter
    ''' clears the cached full connection string, so the order of the remaining assignments does not
    ''' change what CnxCadenaCompleta() later builds. Optional arguments default to empty strings, a
    ''' zero timeout and no dictionary.
    ''' </summary>
    Public Sub New(ByVal tipoConexion_ As TiposConexion,
           ByVal CadenaCnx As String,
           Optional ByVal NombreCnx As String = "",
           Optional ByVal diccionario_ As __Diccionario = Nothing,
           Optional ByVal UsuarioCnx As String = "",
           Optional ByVal PasswordCnx As String = "",
           Optional ByVal SegundosTimeOut As Integer = 0,
           Optional empresa As String = "")
        'Públicas
        TipoConexion = tipoConexion_
        CnxEmpresa = empresa
        CnxCadena = CadenaCnx
        CnxNombre = NombreCnx
        CnxUsuario = UsuarioCnx
        CnxPassword = PasswordCnx
        CnxTimeOut_s = SegundosTimeOut
        Diccionario = diccionario_
    End Sub

    ''' <summary>
    ''' Maps stored numeric codes 1 to 7 to connection types; any other number, such as 0 or 8,
    ''' gives SinDefinir.
    ''' </summary>
    Public Shared Function __DimeTipoConexion(ByVal Tipo As Integer) As TiposConexion
        Select Case Tipo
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

    End Function

    ''' <summary>
    ''' Nothing and any unrecognised name give SQL, while an unrecognised number gives SinDefinir.
    ''' For example, "9" returns SinDefinir, but "Access" returns SQL. Names match regardless of
    ''' case, so "sqlite" returns SQLite.
    ''' </summary>
    Public Shared Function __DimeTipoConexion(ByVal Tipo As String) As TiposConexion
        If Tipo Is Nothing Then Return TiposConexion.SQL
        Dim x As String = Tipo.ToUpper()
        ' The program's configuration keeps the type as its number (TipoConexion=5)
        If IsNumeric(x) Then Return __DimeTipoConexion(CInt(x))
        If x = "OLEDB" Then
            Return TiposConexion.OleDB
        ElseIf x = "ODBC" Then
            Return TiposConexion.ODBC
        ElseIf x = "ORACLE" Then
            Return TiposConexion.Oracle
        ElseIf x = "MYSQL" Then
            Return TiposConexion.MySql
        ElseIf x = "STRWS" Then
            Return TiposConexion.StrWS
        ElseIf x = "SINDEFINIR" Then
            Return TiposConexion.SinDefinir
        ElseIf x = "SQLITE" Then
            Return TiposConexion.SQLite
        Else
            Return TiposConexion.SQL
        End If

    End Function

    ''' <summary>
    ''' The Static locals remember the last raw string and its decrypted result for this instance,
    ''' so decryption only runs again when CnxCadena differs from the remembered one. Under Option
    ''' Compare Text, that equality test ignores case.
    ''' </summary>
    Private ReadOnly Property CnxCadenaDesencriptada() As String
        Get
            Static v As String
            Static w As String
            If CnxCadena = v Then
                Return w
            Else
                v = CnxCadena
                ' Searches for the marker without regard to case. The token rebuilt from the
                ' marker, the text STR_TextoEntreTexto returns, and a closing ### is decrypted as
                ' a whole, and every occurrence of that exact token is replaced by the result.
                ' Only the first marked segment is handled.
                Dim x As Integer = InStr(v, "###STR.CRYP.", CompareMethod.Text)
                If x <> 0 Then
                    Dim t As String = "###STR.CRYP." & STR_TextoEntreTexto(v, "###STR.CRYP.", "###", 0) & "###"
                    w = v.Replace(t, __Cifrado.__DesEncriptar(t, "<DECRYPTION_KEY>"))

                Else
                    ' With no marker, the string is used unchanged.
                    w = v
                End If
                Return w
            End If

        End Get
    End Property

    Public Property CnxEmpresa() As String
        Get
            Return _CnxEmpresa
        End Get
        Set(ByVal value As String)
            _CnxEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Caches the expansion made with the internal access key. If the expansion is empty, nothing
    ''' is cached, and it is rebuilt on every call.
    ''' </summary>
    Public Function CnxCadenaCompleta() As String
        If _CnxCadenaCompleta = "" Then _CnxCadenaCompleta = CnxCadenaCompleta("5tr")
        Return _CnxCadenaCompleta
    End Function

    ''' <summary>
    ''' Any other access key throws before anything is read. A Nothing string becomes "" so the
    ''' Replace calls do not fail.
    ''' </summary>
    Public Function CnxCadenaCompleta(ByVal ClaveAccesoStr As String) As String
        If ClaveAccesoStr <> "5tr" Then Throw New Exception("Clave de acceso incorrecta")
        Dim tmp As String = CnxCadenaDesencriptada
        If tmp Is Nothing Then tmp = ""

        ' String.Replace is case-sensitive, so only these exact spellings are expanded. Each
        ' backslash form adds a trailing separator; for example, "Data
        ' Source={ProgramFolder\}datos.db" becomes the program folder path, a backslash, then
        ' datos.db. If the user or password is Nothing, its placeholder is simply removed.
        tmp = tmp.Replace("{CARPETA_PROGRAMA\}", My.Application.Info.DirectoryPath & "\")
        tmp = tmp.Replace("{CARPETA_PROGRAMA}", My.Application.Info.DirectoryPath)
        tmp = tmp.Replace("{CarpetaPrograma\}", My.Application.Info.DirectoryPath & "\")
        tmp = tmp.Replace("{CarpetaPrograma}", My.Application.Info.DirectoryPath)
        tmp = tmp.Replace("{ProgramFolder\}", My.Application.Info.DirectoryPath & "\")
        tmp = tmp.Replace("{ProgramFolder}", My.Application.Info.DirectoryPath)
        tmp = tmp.Replace("{User}", _CnxUsuario)
        tmp = tmp.Replace("{Usuario}", _CnxUsuario)
        tmp = tmp.Replace("{Password}", _CnxPassword)
        tmp = tmp.Replace("{Contraseña}", _CnxPassword)
        Return tmp
    End Function

    ''' <summary>
    ''' The action letter is compared under Option Compare Text, so "b", "c" and "r" work too. StrWS
    ''' connections return False and leave the transaction state untouched.
    ''' </summary>
    Public Function Transaccion(ByVal Accion As String) As Boolean
        'Accion = B. Comienza una transacción si no había una en curso
        'Accion = C. Acepta una transacción si no había un error previo en la transacción 
        'Accion = R. Se cancela la transacción por errores y hay que deshacer
        If TipoConexion = TiposConexion.StrWS Then Return False
        Select Case Accion
            Case "B"
                If Not _hayTransaccion Then
                    'Iniciamos la transacción
                    _MyTransCnx = Conexion()
                    _MyTransCnx.Open()
                    _MyTrans = _MyTransCnx.BeginTransaction()
                    _hayTransaccion = True
                    _DeboHacerRollBack = False
                    _nivelTransaccion = 1
                Else
                    ' A nested begin reuses the open transaction and only deepens the level.
                    _nivelTransaccion += 1
                End If
                Return True
            Case "C" 'Commit
                'Aceptamos la transacción si no se ha hecho RollBack previo
                If _hayTransaccion Then
                    ' The flags are reset before Commit or Rollback runs, and Finally closes the
                    ' connection, so the state is cleared even if that call throws. Trace B, B, R,
                    ' C: R moves level 2 to 1 and marks rollback, then C at level 1 rolls back and
                    ' returns False.
                    If _nivelTransaccion <= 1 Then
                        _hayTransaccion = False
                        _nivelTransaccion = 0
                        Try
                            If _DeboHacerRollBack Then _MyTrans.Rollback() Else _MyTrans.Commit()
                        Finally
                            _MyTransCnx.Close()
                            _MyTransCnx.Dispose()
                        End Try
                        Return Not _DeboHacerRollBack
                    Else
                        ' An inner commit only lowers the level; the real commit waits for the
                        ' outermost one.
                        _nivelTransaccion -= 1
                        If _nivelTransaccion < 0 Then
                            _nivelTransaccion = 0
                            _hayTransaccion = False
                        End If
                        Return True
                    End If
                Else
                    Return False
                End If
            Case "R" 'RollBack
                If _hayTransaccion Then
                    ' A rollback at the outermost level undoes the work immediately, closes the
                    ' connection and returns True.
                    If _nivelTransaccion = 1 Then
                        _hayTransaccion = False
                        _nivelTransaccion = 0
                        Try
                            _MyTrans.Rollback()
                        Finally
                            _MyTransCnx.Close()
                            _MyTransCnx.Dispose()
                        End Try
                    Else
                        ' An inner rollback lowers the level and marks the transaction, so the
                        ' outermost commit later rolls back.
                        _nivelTransaccion -= 1
                        If _nivelTransaccion < 0 Then
                            _nivelTransaccion = 0
                        End If
                        If _nivelTransaccion > 0 Then _DeboHacerRollBack = True
                    End If
                    Return True
                Else
                    Return False
                End If
            Case Else
                ' Any other letter returns False.
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns a new, unopened connection on each call; the caller owns it. It is separate from the
    ''' connection held by Transaccion, so commands run on it are outside that transaction.
    ''' </summary>
    Public Function Conexion() As IDbConnection
        Return __Conexion(TipoConexion, CnxCadenaCompleta)
    End Function

    ''' <summary>
    ''' Any state other than Open, a Nothing connection, or an exception reading State all give
    ''' False.
    ''' </summary>
    Public Shared Function __EstoyConectado(ByVal Cnn As IDbConnection) As Boolean
        'Comprobamos si tenemos conexión y de que tipo
        Try
            Dim flag As Boolean = False
            If IsNothing(Cnn) Then Return False
            If Cnn.State = ConnectionState.Open Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens a temporary connection that Using disposes. If Open fails, the result is False. When
    ''' Conexion returns Nothing (SinDefinir), __EstoyConectado returns False. For StrWS, Conexion
    ''' throws outside the Try, so the exception reaches the caller.
    ''' </summary>
    Public ReadOnly Property EstoyConectado() As Boolean
        Get
            Using Cnn As IDbConnection = Conexion()
                Try
                    If Cnn IsNot Nothing Then Cnn.Open()
                Catch ex As Exception
                    Return False
                End Try
                Return __EstoyConectado(Cnn)
            End Using
        End Get
    End Property

    ''' <summary>
    ''' Factory for the provider-specific connection class, returned unopened. StrWS has no direct
    ''' connection and throws; SinDefinir and any other value return Nothing.
    ''' </summary>
    Public Shared Function __Conexion(ByVal TipoDeConexion As TiposConexion, ByVal CadenaConexion As String) As IDbConnection
        Select Case TipoDeConexion
            Case TiposConexion.OleDB
                Return New OleDb.OleDbConnection(CadenaConexion)
            Case TiposConexion.SQL
                Return New SqlClient.SqlConnection(CadenaConexion)
            Case TiposConexion.ODBC
                Return New Odbc.OdbcConnection(CadenaConexion)
            Case TiposConexion.Oracle
                Return New OracleConnection(CadenaConexion)
            Case TiposConexion.MySql
                Return New MySql.Data.MySqlClient.MySqlConnection(CadenaConexion)
            Case TiposConexion.StrWS
                Throw New Exception("Conexión no disponible en entorno WebService")
            Case TiposConexion.SQLite
                Return New System.Data.SQLite.SQLiteConnection(CadenaConexion)
            Case Else
                'TiposConexion.SinDefinir
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Checks that the expanded connection string can be opened by opening and closing a
    ''' connection. Open failures are not caught and reach the caller as exceptions; False comes
    ''' only from a non-open state or an unhandled type.
    ''' </summary>
    Public Function Conectar() As Boolean
        Select Case TipoConexion
            Case TiposConexion.OleDB
                Using Cnn As OleDb.OleDbConnection = New OleDb.OleDbConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Case TiposConexion.SQL
                Using Cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Case TiposConexion.ODBC
                Using Cnn As Odbc.OdbcConnection = New Odbc.OdbcConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Case TiposConexion.Oracle
                Using Cnn As OracleClient.OracleConnection = New OracleClient.OracleConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Case TiposConexion.MySql
                Using Cnn As MySqlConnection = New MySqlConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Case TiposConexion.StrWS
                ' For the web service, a new client is created and told to connect with mode 2 and
                ' the full string. Failure throws instead of returning False.
                _WS = New WS_StrDatos()
                If _WS.STRDB_Conectar(2, CnxCadenaCompleta) Then
                    Return True
                Else
                    Throw New Exception("Error conectando WS")
                End If
            Case TiposConexion.SQLite
                Using Cnn As SQLiteConnection = New System.Data.SQLite.SQLiteConnection(CnxCadenaCompleta)
                    Cnn.Open()
                    If Cnn.State = ConnectionState.Open Then
                        Cnn.Close()
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Case Else
                Return False
        End Select
    End Function

    Public Function DDL_EliminarTablaVista(ByVal tabla As String) As Boolean
        Return __DDL_EliminarTablaVista(Me, tabla)
    End Function

    ''' <summary>
    ''' Checks for a view first, then for a table, with empty owner and database, and drops
    ''' whichever it finds using the name as given. Returns True when neither exists, so callers can
    ''' treat "nothing to drop" as success.
    ''' </summary>
    Public Shared Function __DDL_EliminarTablaVista(ByVal db As __DB, ByVal tabla As String) As Boolean
        Dim x As __Info = db.Info
        Dim propi As String = ""
        Dim bd As String = ""
        If x.ExisteVista(propi, bd, tabla) Then
            Dim Sql As String = "DROP VIEW " & tabla
            If db.EjecutarSql(Sql, False) Then Return True
            Return False
        End If

        x = db.Info
        bd = ""
        propi = ""
        If x.ExisteTabla(bd, propi, tabla) Then
            Dim Sql As String = "DROP TABLE " & tabla
            If db.EjecutarSql(Sql, False) Then Return True
            Return False
        End If
        Return True
    End Function

    Public Function DDL_CrearVista(ByVal baseDatos As String, ByVal propietario As String, ByVal tabla As String) As Boolean
        Return __DDL_CrearVista(Me, baseDatos, propietario, tabla)
    End Function

    ''' <summary>
    ''' Removes any table or view with the same name, then creates a view over the three-part name.
    ''' For example, ("Central", "dbo", "Clientes") gives "CREATE VIEW Clientes AS SELECT * FROM
    ''' Central.dbo.Clientes". Any exception gives False.
    ''' </summary>
    Public Shared Function __DDL_CrearVista(ByVal db As __DB, ByVal baseDatos As String, ByVal propietario As String, ByVal tabla As String) As Boolean
        'Creamos una vista de nombre tabla que apunta a basedatos.propieteario.tabla
        Try
            If __DDL_EliminarTablaVista(db, tabla) Then
                Dim Sql As String = "CREATE VIEW " & tabla & " AS SELECT * FROM " & baseDatos & "." & propietario & "." & tabla
                If db.EjecutarSql(Sql, False) Then Return True
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds an UPDATE from tab-separated name/value lists, as the parameter names describe. The
    ''' loops rely on VCad taking pieces off the front of each string until it is empty. For
    ''' example, table "Art" with values "Precio&lt;tab&gt;10&lt;tab&gt;Stock&lt;tab&gt;5" and ids
    ''' "Id&lt;tab&gt;7" gives "UPDATE Art SET Precio=10,Stock=5 WHERE Id=7".
    ''' </summary>
    Public Function CambiarValorDeCampo(ByVal tabla As String,
                                           ByVal campoId1TabId1TabCampoId2Tab As String,
                                           ByVal campoTABValorTAB As String,
                                           Optional ByVal ponerComillas As Boolean = False) As Integer
        Dim contCampos As Integer
        Dim Retorno As Integer
        Dim Consulta As String = "UPDATE " & tabla & " SET "
        Dim contWheres As Integer
        While campoTABValorTAB <> ""
            Dim c1 As String = VCad(campoTABValorTAB, vbTab)
            Dim v1 As String = VCad(campoTABValorTAB, vbTab)
            ' Pairs with an empty field name are skipped. ponerComillas quotes SET values only;
            ' WHERE values are always inserted as given.
            If c1 <> "" Then
                contCampos += 1
                If contCampos > 1 Then Consulta += ","
                If ponerComillas Then v1 = SQL.PonComillas(v1)
                Consulta += c1 & "=" & v1
            End If
        End While
        ' With an empty id list, no WHERE clause is added and the UPDATE applies to every row.
        While campoId1TabId1TabCampoId2Tab <> ""
            Dim c1 As String = VCad(campoId1TabId1TabCampoId2Tab, vbTab)
            Dim v1 As String = VCad(campoId1TabId1TabCampoId2Tab, vbTab)
            If c1 <> "" Then
                contWheres += 1
                If contWheres = 1 Then
                    Consulta += " WHERE "
                Else
                    Consulta += " AND "
                End If
                Consulta += c1 & "=" & v1
            End If
        End While
        Retorno = EjecutarSql(Consulta, False)
        Return Retorno
    End Function

    ''' <summary>
    ''' Reads the highest existing code by sorting descending; a non-empty template narrows the
    ''' search with LIKE, for example "A%" adds WHERE campoId LIKE 'A%'. STR_IncrementaCodigo then
    ''' derives the next code from the value found.
    ''' </summary>
    Public Function DimeNuevoCodigo(ByVal tabla As String, ByVal campoId As String, ByVal plantilla As String) As String
        Dim Donde As String = ""
        If plantilla <> "" Then Donde = " WHERE " & campoId & " LIKE " & SQL.PonComillas(plantilla)
        Dim Consulta As String = "SELECT " & campoId & " FROM " & tabla & Donde & " ORDER BY " & campoId & " DESC"
        Dim Cod As String = DimeValorCampo(Consulta)
        Return STR_IncrementaCodigo(Cod)
    End Function

    ''' <summary>
    ''' Compares two rows key by key in the given order; the first key that differs decides the
    ''' result. The column type is taken from the source row's table. Text keys are equal when they
    ''' match ignoring case, and they are ordered under Option Compare Text; for example, "b"
    ''' against "A" gives 2. Types outside the three groups count as equal.
    ''' </summary>
    Public Shared Function __ComparaDR(ByVal drOrigen As DataRow, ByVal drDestino As DataRow, Claves As String()) As Integer
        'Devuelve 0 si son iguales
        'Devuelve 1 si son distintos, cuando sean ordenados, drDestino debe ir por delante de Drorigen
        'Devuelve 2 si son distintos, cuando sean ordenados, drOrigen  debe ir por delante de drdestino
        Dim rv As Integer = 0
        For Each cc As String In Claves
            Dim tipoDato As TiposBasicos
            Dim ntd As String = drOrigen.Table.Columns(cc).DataType.ToString()
            TipoSqlDadoDataType(ntd, 0, 0, 0, False, tipoDato)
            Dim vp1 As Object = drOrigen(cc)
            Dim vp2 As Object = drDestino(cc)
            If tipoDato = TiposBasicos.Texto OrElse tipoDato = TiposBasicos.Unicode OrElse tipoDato = TiposBasicos.Hora Then
                If vp1.ToString.ToUpper <> vp2.ToString.ToUpper Then
                    If vp1.ToString > vp2.ToString Then
                        rv = 2
                    Else
                        rv = 1
                    End If
                    Exit For
                End If
            ElseIf tipoDato = TiposBasicos.Numero OrElse tipoDato = TiposBasicos.Boleano Then
                ' Numbers and booleans are compared as Double, so 1 and 1.0 count as equal.
                Dim v1 As Double = __A_Double(vp1)
                Dim v2 As Double = __A_Double(vp2)
                If v1 <> v2 Then
                    If v1 > v2 Then
                        rv = 2
                    Else
                        rv = 1
                    End If
                    Exit For
                End If
            ElseIf tipoDato = TiposBasicos.Fecha Then
                Dim v1 As Date = CDate(vp1)
                Dim v2 As Date = CDate(vp2)
                If v1 <> v2 Then
                    If v1 > v2 Then
                        rv = 2
                    Else
                        rv = 1
                    End If
                    Exit For
                End If
            End If
        Next
        Return rv
    End Function

    ''' <summary>
    ''' Walks the template table's columns in ordinal order and looks each one up by name in the
    ''' compared table, ignoring case. Mismatches, checked only for the enabled aspects, are added
    ''' to log if it was passed. Template columns missing from the other table are appended to
    ''' RespNuevosCampos, which is added to, not reset. Returns False only for an empty template
    ''' name or a missing schema.
    ''' </summary>
    Public Shared Function __CompararCampos(ByVal BasePlantilla As __DB, ByVal BaseAComparar As __DB,
                                            ByVal TablaPlantilla As String, ByVal TablaAComparar As String,
                                            ByVal ComprobarExisten As Boolean, ByVal ComprobarTipo As Boolean, ByVal ComprobarTamano As Boolean,
                                            ByVal ComprobarPrecision As Boolean, ByVal EsTipoOracle As Boolean,
                                            ByRef RespNuevosCampos As String, Optional ByRef log As String() = Nothing) As Boolean
        'RespNuevosCampos es la sentencia SQL que puedes usar para añadir los campos que existen en plantilla y no en AcomparaR
        Dim Campo(1) As String
        Dim Tipo(1) As String
        Dim Tamano(1) As Integer
        Dim Precision(1) As Integer
        Dim Escala(1) As Integer
        If TablaPlantilla = "" Then Return False

        ' A SELECT * is used only to obtain the schema table, with one row per column, ColumnName,
        ' DataType and so on.
        Dim tmp As DataTable = BasePlantilla.DimeSchemaTable("SELECT * FROM " & BasePlantilla.SQL.ColocarPrefijoTabla(TablaPlantilla))
        If tmp Is Nothing Then Return False
        Dim drs As DataRow() = tmp.Select("", "ColumnOrdinal")
        Dim tmp1 As DataTable = BaseAComparar.DimeSchemaTable("SELECT * FROM " & BaseAComparar.SQL.ColocarPrefijoTabla(TablaAComparar))
        If tmp1 Is Nothing Then Return False
        Dim drs1 As DataRow() = tmp1.Select("", "ColumnOrdinal")
        For Each dr As DataRow In drs
            Campo(0) = dr("ColumnName").ToString
            If IsDBNull(dr("DataType")) Then Tipo(0) = "" Else Tipo(0) = dr("DataType").ToString
            ' Null sizes, precisions and scales count as 0, so two nulls compare equal.
            If IsDBNull(dr("ColumnSize")) Then Tamano(0) = 0 Else Tamano(0) = CInt(dr("ColumnSize"))
            If IsDBNull(dr("NumericPrecision")) Then Precision(0) = 0 Else Precision(0) = CInt(dr("NumericPrecision"))
            If IsDBNull(dr("NumericScale")) Then Escala(0) = 0 Else Escala(0) = CInt(dr("NumericScale"))
            Dim Encontrado As Boolean = False
            For Each drc As DataRow In drs1
                Campo(1) = drc("ColumnName").ToString
                If UCase(Campo(0)) = UCase(Campo(1)) Then
                    Encontrado = True
                    Dim Cambiado1 As Boolean = False
                    Dim Cambiado2 As Boolean = False
                    Dim Cambiado3 As Boolean = False
                    If IsDBNull(drc("DataType")) Then Tipo(1) = "" Else Tipo(1) = drc("DataType").ToString
                    If IsDBNull(drc("ColumnSize")) Then Tamano(1) = 0 Else Tamano(1) = CInt(drc("ColumnSize"))
                    If IsDBNull(drc("NumericPrecision")) Then Precision(1) = 0 Else Precision(1) = CInt(drc("NumericPrecision"))
                    If IsDBNull(drc("NumericScale")) Then Escala(1) = 0 Else Escala(1) = CInt(drc("NumericScale"))
                    If ComprobarTipo Then
                        If Tipo(0) <> Tipo(1) Then Cambiado1 = True
                    End If
                    If ComprobarTamano Then
                        If Tamano(0) <> Tamano(1) Then Cambiado2 = True
                    End If
                    If ComprobarPrecision Then
                        If Precision(0) <> Precision(1) Or Escala(0) <> Escala(1) Then Cambiado3 = True
                    End If
                    If Cambiado1 = True Or Cambiado2 = True Or Cambiado3 = True Then
                        ' Log line with table and field names padded to 25 characters, then
                        ' template and compared type as Type(size-precision-scale); for example,
                        ' "...System.String(50-0-0)---System.String(40-0-0)".
                        Dim respt As String = TablaAComparar.PadRight(25) & " " & Campo(0).PadRight(25) & " " & Tipo(0).ToString & "(" & Tamano(0) & "-" & Precision(0) & "-" & Escala(0) & ")---" &
                            Tipo(1).ToString & "(" & Tamano(1) & "-" & Precision(1) & "-" & Escala(1) & ")"
                        If log IsNot Nothing Then
                            Array_Incrementar(log, respt)
                        End If
                    End If
                    Exit For
                End If
            Next drc
            If Encontrado = False And ComprobarExisten = True Then
                Dim respt As String = TablaAComparar.PadRight(25) & " " & Campo(0).PadRight(25) & " " & "NO ENCONTRADO" & " " & Tipo(0).ToString & "(" & Tamano(0).ToString & ")"
                If log IsNot Nothing Then
                    Array_Incrementar(log, respt)
                End If

                ' Definitions are comma-separated. The name is bracketed except for Oracle,
                ' followed by the type text TipoSqlDadoDataType gives for the template's type and
                ' size. The type is omitted when that text is empty.
                If RespNuevosCampos <> "" Then RespNuevosCampos += ","
                If EsTipoOracle = False Then
                    RespNuevosCampos += "[" & Campo(0) & "] "
                Else
                    RespNuevosCampos += Campo(0) & " "
                End If
                Dim sqlTipo As String = TipoSqlDadoDataType(
                    Tipo(0), Tamano(0), 0, 0, EsTipoOracle)
                If sqlTipo <> "" Then RespNuevosCampos += " " & sqlTipo & " "
            End If
        Next dr
        Return True
    End Function

    ''' <summary>
    ''' Each ConectarX method returns an already opened provider connection that the caller must
    ''' close. Open errors propagate as exceptions.
    ''' </summary>
    Public Function ConectarOleDb() As OleDb.OleDbConnection
        Dim cnn As New OleDb.OleDbConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function


    Public Function ConectarSql() As SqlClient.SqlConnection
        Dim cnn As New SqlClient.SqlConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function

    Public Function ConectarOdbc() As Odbc.OdbcConnection
        Dim cnn As New Odbc.OdbcConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function

    Public Function ConectarOracle() As OracleClient.OracleConnection
        Dim cnn As New OracleClient.OracleConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function
    Public Function ConectarMysql() As MySqlConnection
        Dim cnn As New MySqlConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function
    Public Function ConectarSQLite() As SQLiteConnection
        Dim cnn As New SQLiteConnection(CnxCadenaCompleta)
        cnn.Open()
        Return cnn
    End Function

End Class
