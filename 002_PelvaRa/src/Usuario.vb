Imports System.Security.Cryptography

Public Class Usuario

    ''' <summary>
    ''' Backing field for u. It can be Nothing. The u getter turns Nothing into an empty string, but
    ''' PasswordCorrecta passes this raw field to PasswordCodificada.
    ''' </summary>
    Private _Usuario As String
    ''' <summary>
    ''' Holds the password as typed. It is set only through the write-only Password property and
    ''' read only by PasswordCorrecta, so assign it before checking credentials.
    ''' </summary>
    Private _Password As String
    'DATOS DE CONEXION
    Public z_DB As __DB
    'DATOS PARAMETRIZADOS
    Public Property UsuarioAdministrador As String
    ''' <summary>
    ''' When True, stored passwords are PasswordCodificada hashes; when False they are compared as
    ''' typed. This must match how the existing rows in TablaUsuarios were written, or no login will
    ''' succeed.
    ''' </summary>
    Public Property CodificarPassword As Boolean
    Public Property TablaUsuarios As String 'FORMATO DEL SISTEMA ES C_USUARIOS
    Public Property CampoUsuario As String 'USUARIO
    Public Property CampoDescripcion As String 'NOMBRE
    Public Property CampoPassword As String 'PASSWORD
    ''' <summary>
    ''' An empty value turns the PIN features off. ReestablecerPin and PantallaFirmarMediantePin
    ''' both check it before doing anything.
    ''' </summary>
    Public Property CampoPin As String 'PIN
    ''' <summary>
    ''' Part of the hash key in PasswordCodificada. Changing it makes every stored hashed password
    ''' stop matching.
    ''' </summary>
    Public Property NombreAplicacion As String
    Public Property DescripcionAplicacion As String
    Public Property Ejecutable As String

    ''' <summary>
    ''' Signature table used by the instance PIN wrappers. It is the same default as the Optional
    ''' TablaPin parameters of the Shared methods.
    ''' </summary>
    Private _TablaPin As String = "S_PIN"

    '///////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////
    Public WriteOnly Property Password As String
        Set(ByVal value As String)
            _Password = value
        End Set
    End Property
    ''' <summary>
    ''' Current user code. It is used in every WHERE clause that targets the logged-in row, and in
    ''' the signature rows written by PantallaFirmarMediantePin.
    ''' </summary>
    Public Property u As String
        Get
            If _Usuario Is Nothing Then
                Return ""
            End If
            Return _Usuario
        End Get
        Set(ByVal value As String)
            _Usuario = value
        End Set
    End Property
    ''' <summary>
    ''' Must run before any query method, because z_DB and the table and field names are only set
    ''' here. The assignments go to the implicit backing fields of the auto-properties, such as
    ''' _NombreAplicacion. The result is False only if an exception is raised.
    ''' </summary>
    Public Function IniciarVariables(ByVal DB As __DB, ByVal NombreApp As String, ByVal DescripcionApp As String, ByVal EjecutableApp As String,
                          ByVal CodUsuario As String, ByVal TablaUsu As String, ByVal CampoUsu As String, ByVal CampoPassW As String,
                           ByVal CampoDescrip As String, ByVal UsuAdministrador As String, ByVal Codificar As Boolean, ByVal NombreCampoPIN As String) As Boolean
        Try
            z_DB = DB
            _NombreAplicacion = NombreApp
            _DescripcionAplicacion = DescripcionApp
            _Ejecutable = EjecutableApp
            _Usuario = CodUsuario
            _TablaUsuarios = TablaUsu
            _CampoUsuario = CampoUsu
            _CampoPassword = CampoPassW
            _CampoDescripcion = CampoDescrip
            _UsuarioAdministrador = UsuAdministrador
            _CodificarPassword = Codificar
            _CampoPin = NombreCampoPIN
            Return True

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    '*****************************************************************************************************************************
    '***************************TRABAJAR CON LA TABLA DE USUARIOS*****************************************
    '*****************************************************************************************************************************
    '*****************************************************************************************************************************

    'Nombre, Perfil, Departamento, Email, Clave SMTPServer
    Public Function DimeValorCampo(ByVal Campo As String) As String
        Try
            ' Or is not short-circuit, so both tests run. In VB, Nothing = "" is True, so an unset
            ' table name is caught here as well.
            If Campo = "" Or _TablaUsuarios = "" Then
                MITEVEX.Util.MostrarError(New Exception("No se ha indicado el campo/tabla"))
                Return "" 'no ha indicado el campo
            End If
            ' Conectar is called on every lookup. A False result ends the lookup with an empty
            ' string.
            If z_DB Is Nothing OrElse z_DB.Conectar() = False Then
                MITEVEX.Util.MostrarError(New Exception("No hay conexión"))
                Return "" 'sin conexion
            End If
            'Buscar el campo
            Dim sSql As String = "SELECT " & Campo & " FROM " & _TablaUsuarios
            ' Campo is spliced in unquoted, so callers pass a column name. Only Valores(0) is
            ' read, which is the first selected value.
            sSql = sSql & " WHERE " & _CampoUsuario & "=" & z_DB.SQL.PonComillas(u)
            Dim Valores As Object() = z_DB.DimeValorCampos(sSql)
            If Valores Is Nothing Then
                Return ""
            End If
            ' A NULL column reaches here as DBNull, whose ToString is an empty string, so NULL and
            ' a missing row look the same to callers.
            Return Valores(0).ToString
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Looks up the stored password for u and compares it with _Password, hashing first when
    ''' CodificarPassword is set. There is one special case: when no row exists and u is the
    ''' administrator code, the row is created on the spot.
    ''' </summary>
    Public ReadOnly Property PasswordCorrecta As Boolean
        Get
            Try
                If z_DB Is Nothing OrElse z_DB.Conectar() = False Then
                    Return False
                End If
                Dim Valores As Object() = z_DB.DimeValorCampos("SELECT " & _CampoPassword & " FROM " & _TablaUsuarios &
                                                               " WHERE " & _CampoUsuario & "=" & z_DB.SQL.PonComillas(u))
                ' A Nothing result is treated as "user not found".
                If Valores Is Nothing Then
                    ' Bootstraps the administrator. The row is inserted with only the user code,
                    ' plus "Administrador" in the description field when one is configured. The
                    ' password prompt then fills in the password field.
                    If u = _UsuarioAdministrador Then
                        Dim Sql As String = "INSERT INTO " & _TablaUsuarios & " (" & _CampoUsuario & ") VALUES (" & z_DB.SQL.PonComillas(_UsuarioAdministrador) & ")"
                        If _CampoDescripcion <> "" Then
                            Sql = z_DB.SQL.ColocarCampoINSERT(Sql, _CampoDescripcion, "Administrador", True)
                        End If
                        If z_DB.EjecutarSql(Sql) Then
                            ' Login succeeds for the new administrator only if the password screen
                            ' completes and the update succeeds. Otherwise the inserted row stays
                            ' without a password.
                            If PantallaCambiarPassword() Then
                                Return True
                            End If
                            'CAMBIAR CONTRASEÑA
                        End If
                    End If
                    ' Reached for any unknown user who is not the administrator, and for an
                    ' administrator bootstrap that failed.
                    Return False
                End If
                Dim PasswordGuardada As String = Valores(0).ToString
                Dim PasswordOriginal As String = PasswordGuardada
                Dim PasswordCorrectaUsuario As String
                If _CodificarPassword Then
                    ' Must use exactly the same arguments as ReestablecerPassword ("m1",
                    ' application name, user, password), or passwords saved there will never match
                    ' here.
                    PasswordCorrectaUsuario = PasswordCodificada("m1", _NombreAplicacion, _Usuario, _Password)
                Else
                    PasswordCorrectaUsuario = _Password
                End If
                ' The stored value and the candidate are compared as strings, so a NULL stored
                ' password (converted to an empty string) matches an empty candidate.
                If PasswordGuardada = PasswordCorrectaUsuario Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                MITEVEX.Util.MostrarError(ex)
                Return False
            End Try
        End Get
    End Property
    '///////////////////////////////////////////////////////////////////////////////////////
    '///////////////CODIFICAR PASSWORD/ PIN/ COD. ACCESO RAPIDO//////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////
    ' CODIFICAR O DAR CLAVES
    Private Shared Function PinCodificado(ByVal PinSinCodificar As String) As String
        ' Reversible per-character shift for 8-character PINs. Any other length gives an empty
        ' string. PinDecodificado undoes it, so the two offsets must stay in step.
        If PinSinCodificar = "" Then Return ""
        If PinSinCodificar.Length <> 8 Then
            Return ""
        End If
        Dim Cadena As String
        Dim Valor As Integer
        Dim caracter As String
        Dim resultado As String
        resultado = ""
        For i = 1 To 8
            caracter = PinSinCodificar.Substring(i - 1, 1)
            Valor = Asc(caracter)
            ' The offset depends on STR_EsPar(i). When it is True the code adds 2+i, otherwise
            ' 3+i. Example: "1" (Asc 49) at i=1 with STR_EsPar False becomes 49+3+1=53, which is
            ' "5".
            If STR_EsPar(i) Then
                Valor = Valor + 2 + i
            Else
                Valor = Valor + 3 + i
            End If
            resultado = resultado & Chr(Valor)
        Next
        Return resultado
    End Function
    ''' <summary>
    ''' Exact inverse of PinCodificado. It subtracts the same offsets at the same positions, so "5"
    ''' at i=1 with STR_EsPar False goes back to 53-3-1=49, which is "1".
    ''' </summary>
    Private Shared Function PinDecodificado(ByVal PinCodificado As String) As String
        If PinCodificado = "" Then Return ""
        If PinCodificado.Length <> 8 Then
            Return ""
        End If
        Dim Cadena As String
        Dim Valor As Integer
        Dim caracter As String
        Dim resultado As String
        resultado = ""
        For i = 1 To 8
            caracter = PinCodificado.Substring(i - 1, 1)
            Valor = Asc(caracter)
            If STR_EsPar(i) Then
                Valor = Valor - 2 - i
            Else
                Valor = Valor - 3 - i
            End If
            resultado = resultado & Chr(Valor)
        Next
        Return resultado
    End Function
    ''' <summary>
    ''' Only the "m1" key is recognised. Any other ClaveEjecucion returns an empty string, and so
    ''' does an exception such as a Nothing user or password.
    ''' </summary>
    Public Shared Function PasswordCodificada(ByVal ClaveEjecucion As String, ByVal NombreAplicacion As String, ByVal Usuario As String,
                                               ByVal Password As String) As String
        Try
            If ClaveEjecucion = "m1" Then
                'CLAVE usuario-empresa
                Usuario = Usuario.ToUpper
                ' Both user and password are uppercased before hashing, so hashed passwords are
                ' case-insensitive, and "ana" and "ANA" give the same result.
                Password = Password.ToUpper
                ' The password is hashed with a key built from the application name and the user.
                ' For application "Ventas" and user "ana" the key is "Ventas-ANA".
                Return STR_Hash(Password, NombreAplicacion & "-" & Usuario)
            End If

            Return ""
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    '///////////////////////////////////////////////////////////////////////////////
    '////////////////////////REESTABLECER PASSWORD///////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Function ReestablecerPin(ByVal Pin As String) As Boolean
        Try
            ' With no PIN field configured nothing is written and the result is False, with no
            ' message.
            If CampoPin <> "" Then
                If Pin = "" Then Return False
                ' Checked before encoding, because PinCodificado also returns an empty string for
                ' the wrong length and the caller would only see a generic error.
                If Pin.Length <> 8 Then Return False
                'CREAR CODIGO
                Pin = PinCodificado(Pin)
                If Pin <> "" Then
                    If z_DB.EjecutarSql("UPDATE " & TablaUsuarios & " SET " & CampoPin & "=" & z_DB.SQL.PonComillas(Pin) &
                              " WHERE " & CampoUsuario & "=" & z_DB.SQL.PonComillas(u)) Then
                        Return True
                    End If
                    MsgBox("No se ha podido actualizar el PIN del usuario: " & u)
                Else
                    MsgBox("Error reestableciendo PIN")
                End If
            End If
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes a new password for NombreUsuario, hashing it first when CodificarPassword is set. On
    ''' a failed update a message box is shown and the result is False.
    ''' </summary>
    Private Function ReestablecerPassword(ByVal NombreUsuario As String, ByVal Password As String) As Boolean
        Try
            If NombreUsuario = "" Or Password = "" Then Return False
            If CodificarPassword Then
                Password = PasswordCodificada("m1", NombreAplicacion, NombreUsuario, Password)
            End If
            ' An empty string here means the hashing failed, because empty input has already been
            ' rejected.
            If Password <> "" Then
                If z_DB.EjecutarSql("UPDATE " & TablaUsuarios & " SET " & CampoPassword & "=" & z_DB.SQL.PonComillas(Password) &
                          " WHERE " & CampoUsuario & "=" & z_DB.SQL.PonComillas(NombreUsuario)) Then
                    Return True
                End If
                MsgBox("No se ha podido actualizar la contraseña del usuario: " & NombreUsuario)
            Else
                MsgBox("Error reestableciendo contraseña")
            End If

            Return False

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' NewPin starts empty. If the call leaves it empty, ReestablecerPin rejects it and the result
    ''' is False.
    ''' </summary>
    Public Function PantallaCambiarPin() As Boolean
        Try
            Dim NewPin As String = ""
            If __DB.__WPantalla_RestaurarPin(u, NewPin) Then
                'REESTABLECER
                If ReestablecerPin(NewPin) Then
                    Return True
                End If
                Return False
            End If
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Used both by the user and by PasswordCorrecta's administrator bootstrap. The password is
    ''' saved for u, so u must already be set.
    ''' </summary>
    Public Function PantallaCambiarPassword() As Boolean
        Try
            'PEDIR CONTRASEÑA
            Dim NewPassword As String = ""
            If __DB.__WPantalla_RestaurarPassword(u, NewPassword) Then
                'REESTABLECER
                If ReestablecerPassword(u, NewPassword) Then
                    Return True
                End If
                Return False
            End If
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    '//////////////////////////////////////////////////////////////////////////////////////
    '///////////CODIGO de ACCESo RAPIDO DEL USUARIO (para escritorios remotos)/////
    '/////////////////////////////////////////////////////////////////////////////////////
    Public Function CodigoAccesoRapido(ByVal CodigoUsuario As String, ByVal Clave As String) As String
        Try
            ' The checks on SOPORTE and SYSTEM ignore case, so "soporte" also gets no code.
            If CodigoUsuario = "" OrElse CodigoUsuario.ToUpper = "SOPORTE" OrElse CodigoUsuario.ToUpper = "SYSTEM" Then
                Return ""
            End If
            ' The result is the code, a colon, then the hash of the code keyed with Clave. For
            ' example, "ana" gives "ana:" followed by the hash. The user code is not uppercased,
            ' so its case changes the hash.
            Return CodigoUsuario & ":" & STR_Hash(CodigoUsuario, Clave)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    '/////////////////////////////////////////////////////////////////////////////////
    '///////////////////////PIN PARA FIRMAR//////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Public Function ComprobarEstructuraPin() As Boolean
        ' Instance shortcut that checks the default S_PIN table through the instance connection.
        Return ComprobarEstructuraPin(z_DB)
    End Function

    ''' <summary>
    ''' Binds the Shared version to z_DB and _TablaPin. Because the Shared version is Private, this
    ''' is the only outside path for stamping a signature.
    ''' </summary>
    Public Function PIN_ColocarHuellaDigital(ByVal Id As Integer) As Boolean
        Return PIN_ColocarHuellaDigital(z_DB, Id, _TablaPin)
    End Function
    ''' <summary>
    ''' Instance form of the fingerprint check on _TablaPin. Note that a failed check on a valid row
    ''' marks that row invalid.
    ''' </summary>
    Public Function PIN_ComprobarHuellaDigital(ByVal Id As Integer) As Boolean
        Return PIN_ComprobarHuellaDigital(z_DB, Id, _TablaPin)
    End Function
    ''' <summary>
    ''' Forwards to the Operacion overload with the instance connection and _TablaPin.
    ''' </summary>
    Public Function PIN_AnularFirma(ByVal Operacion As String, ByVal Documento As String,
                                    ByVal Codigo As String, ByVal Motivo As String) As Boolean
        Return PIN_AnularFirma(z_DB, Operacion, Documento, Codigo, Motivo, _TablaPin)
    End Function

    Public Shared Function PIN_AnularFirma(ByVal DB As __DB, ByVal Operacion As String, ByVal Documento As String,
                                    ByVal Codigo As String, ByVal Motivo As String, Optional ByVal TablaPin As String = "S_PIN") As Boolean

        ' The condition built here matches on Operacion. The rows are then handled by the
        ' Condicion overload.
        Dim Condicion As String = "Operacion=" & DB.SQL.PonComillas(Operacion)
        Return PIN_AnularFirma(DB, Condicion, Motivo, TablaPin)

    End Function
    ''' <summary>
    ''' Cancels every row matched by Condicion, which is spliced unquoted into the WHERE clause.
    ''' Callers must therefore pass a complete SQL condition, as the Id and Operacion overloads do.
    ''' </summary>
    Public Shared Function PIN_AnularFirma(ByVal DB As __DB, ByVal Condicion As String, ByVal Motivo As String, Optional ByVal TablaPin As String = "S_PIN") As Boolean
        'PARTIENDO DE QUE PUEDE SER MÁS DE UNA


        Dim tb As DataTable = DB.DataTable("SELECT Id,Valida,Observacion FROM " & TablaPin & " WHERE " & Condicion)
        ' Returns False when there is nothing to cancel, whether the query returned no table or no
        ' rows.
        If tb IsNot Nothing AndAlso tb.Rows.Count > 0 Then
            Dim r As DataRow
            Dim Validada As Boolean
            Dim Observacion As String
            Dim TotOK As Integer
            Dim TotMalos As Boolean = False
            Dim Id As Integer
            For Each r In tb.Rows
                Id = DB.A_Integer(r(0))
                Validada = DB.A_Boolean(r(1))
                Observacion = r(2).ToString
                If Observacion <> "" Then Observacion = Observacion & vbCrLf
                ' A line is appended to the existing notes, in the form "dd/MM/yyyy HH:mm:ss-Firma
                ' anulada-<Motivo>", on a new line when notes already exist.
                Observacion = Observacion & Microsoft.VisualBasic.Format(Now, "dd/MM/yyyy HH:mm:ss") & "-Firma anulada-" & Motivo
                ' Only valid rows are marked invalid and get the appended note and the validation
                ' date. Invalid rows only lose their fingerprint.
                If Validada Then
                    Dim Sql As String = "UPDATE " & TablaPin & " SET"
                    Sql = Sql & " Valida=0,FechaValidacion=" & DB.SQL.Getdate() & ",HuellaDigital=NULL"
                    Sql = Sql & ",Observacion=" & DB.SQL.PonComillas(Observacion)
                    Sql = Sql & " WHERE Id=" & Id.ToString
                    If DB.EjecutarSql(Sql) Then
                        TotOK = TotOK + 1
                    Else
                        TotMalos = True
                    End If
                Else
                    Dim Sql As String = "UPDATE " & TablaPin & " SET"
                    Sql = Sql & " HuellaDigital=NULL"
                    Sql = Sql & " WHERE Id=" & Id.ToString & " AND HuellaDigital IS NOT NULL"
                    ' This update's result is ignored, and the row counts as done either way, so
                    ' these rows never make the method return False.
                    DB.EjecutarSql(Sql)
                    TotOK = TotOK + 1
                End If
            Next
            ' Only TotMalos decides the result: True unless the update of at least one valid row
            ' failed. TotOK does not affect it.
            Return Not (TotMalos)
        End If
        Return False
    End Function
    Public Shared Function PIN_AnularFirma(ByVal DB As __DB, ByVal Id As Integer, ByVal Motivo As String, Optional ByVal TablaPin As String = "S_PIN") As Boolean

        ' Cancels the single signature with this Id.
        Dim Condicion As String = "Id=" & Id.ToString
        Return PIN_AnularFirma(DB, Condicion, Motivo, TablaPin)


    End Function
    '/////////////////////////////////////////////////////////////////////////////////////////////////
    '/////FUNCIONES ESTATICAS DE MANEJO DE HUELLAS DIGITALES PARA VALIDAR OPERACIONES DE SEGURIDAD/////
    '////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function PIN_ComprobarHuellaDigital(ByVal DB As __DB, ByVal Id As Integer, Optional ByVal TablaPin As String = "S_PIN") As Boolean
        'comprobar si tiene huella digital
        Dim RS As DataRow = DB.DimeDataRow("SELECT * FROM " & TablaPin & " WHERE Id=" & Id.ToString)
        ' A missing row and a row not marked Valida both return False without any update.
        If RS IsNot Nothing Then
            'hay datos en el indicado
            Dim Operacion As String = RS("Operacion").ToString
            Dim Documento As String = RS("Documento").ToString
            Dim Codigo As String = RS("Codigo").ToString
            Dim Usuario As String = RS("Usuario").ToString
            Dim Perfil As String = RS("Perfil").ToString
            Dim HuellaDigital As String = RS("HuellaDigital").ToString
            Dim Valida As Boolean = DB.A_Boolean(RS("Valida"))
            Dim HuellaDigitalComparar As String
            'DAR EL VALOR A HuellaDigitalComparar
            If Valida Then
                ' All five fields must be non-empty. If any is empty, the row falls through and is
                ' marked invalid.
                If Operacion <> "" And Documento <> "" And Codigo <> "" And Usuario <> "" And Perfil <> "" Then
                    ' Same formula as PIN_ColocarHuellaDigital. It concatenates the five fields
                    ' without separators and uses the same key, and both must stay identical for
                    ' stored fingerprints to verify.
                    HuellaDigitalComparar = STR_Hash(Operacion & Documento & Codigo & Usuario & Perfil, "HASH_KEY_PLACEHOLDER")
                    'SI EXISTE EL VALOR COMPRARALO
                    If HuellaDigital <> "" And HuellaDigital <> "00000000000000000000" Then
                        If HuellaDigital = HuellaDigitalComparar Then
                            Return True
                        End If
                    End If
                End If
                'NO HA DADO COMO BUENO
                Dim Sql As String = "UPDATE " & TablaPin & " SET VALIDA=0 WHERE Id=" & Id.ToString
                ' Side effect: a valid row whose fingerprint does not match is set invalid here. A
                ' later check on it returns False without recomputing.
                DB.EjecutarSql(Sql)
            End If
        End If
        Return False
    End Function
    Private Shared Function PIN_ColocarHuellaDigital(ByVal DB As __DB, ByVal Id As Integer, Optional ByVal TablaPin As String = "S_PIN") As Boolean
        ' If the row is already valid and its fingerprint matches, it is left untouched. If it is
        ' valid but does not match, the check has just reset Valida to 0 before it is restamped
        ' below.
        If PIN_ComprobarHuellaDigital(DB, Id, TablaPin) Then Return True

        ' The row is read again after the check, because the check may have changed Valida.
        Dim RS As DataRow = DB.DimeDataRow("SELECT * FROM " & TablaPin & " WHERE Id=" & Id.ToString)
        If RS IsNot Nothing Then
            'hay datos en el indicado
            Dim Operacion As String = RS("Operacion").ToString
            Dim Documento As String = RS("Documento").ToString
            Dim Codigo As String = RS("Codigo").ToString
            Dim Usuario As String = RS("Usuario").ToString
            Dim Perfil As String = RS("Perfil").ToString
            'DAR EL VALOR A HuellaDigital
            Dim HuellaDigital As String
            ' Rows with any of the five fields empty never get a fingerprint, so the result is
            ' False.
            If Operacion <> "" And Documento <> "" And Codigo <> "" And Usuario <> "" And Perfil <> "" Then
                HuellaDigital = STR_Hash(Operacion & Documento & Codigo & Usuario & Perfil, "HASH_KEY_PLACEHOLDER")
                If HuellaDigital <> "" And HuellaDigital <> "00000000000000000000" Then
                    ' Valida, the validation date and the fingerprint are set in one UPDATE. The
                    ' fingerprint is compared verbatim later, and the schema declares it as
                    ' VARCHAR(20).
                    Dim Sql As String = "UPDATE " & TablaPin & " SET FechaValidacion=" & DB.SQL.Getdate() & ",Valida=1,HuellaDigital=" & DB.SQL.PonComillas(HuellaDigital) &
                    " WHERE Id=" & Id.ToString
                    If DB.EjecutarSql(Sql) Then
                        'ok
                        Return True
                    End If
                End If
            End If
        End If
        Return False

    End Function
    ''' <summary>
    ''' Describes the signature table and asks EVROLIN.__Estructura to check it against the
    ''' database. Returns False when there is no connection or the check fails.
    ''' </summary>
    Public Shared Function ComprobarEstructuraPin(ByVal DB As __DB, Optional ByVal TablaPin As String = "S_PIN") As Boolean
        If DB.Conectar Then

            Dim St As New EVROLIN.__Estructura
            St.NumeroTablas = 0
            St.NumeroVistas = 0
            Dim Owner As String = ""
            ' The owner "dbo" is set only for SQL-type connections. Other types pass an empty
            ' owner.
            If DB.TipoConexion = __DB.TiposConexion.SQL Then
                Owner = "dbo"
            End If
            Dim BD As String = DB.Info.Database
            Dim TC As __DB.TiposConexion = DB.TipoConexion
            ' Declares TablaPin with Id as the key passed to IncrementarTablas. The column lengths
            ' here limit what PantallaFirmarMediantePin can insert.
            With St.IncrementarTablas(BD, Owner, TablaPin, "Id")
                .IncrementarCampos(TC, "Id", "INT", 0, 0, 0, True, "", False, True)
                .IncrementarCampos(TC, "Fecha", "DATETIME", 0, 0, 0, False, "", True)
                .IncrementarCampos(TC, "FechaSql", "DATETIME", 0, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Operacion", "VARCHAR", 20, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Documento", "VARCHAR", 20, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Codigo", "VARCHAR", 30, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Usuario", "VARCHAR", 30, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Perfil", "VARCHAR", 20, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Valida", "BIT", 0, 0, 0, False, "", True)
                .IncrementarCampos(TC, "HuellaDigital", "VARCHAR", 20, 0, 0, False, "", True)
                .IncrementarCampos(TC, "FechaValidacion", "DATETIME", 0, 0, 0, False, "", True)
                .IncrementarCampos(TC, "Observacion", "TEXT", 0, 0, 0, False, "", True)
            End With
            If St.ComprobarEstructura(DB) Then
                'estructura entidades
                Return True

            End If
        End If
        Return False
    End Function
    '/////////////////////////////////////////////////////////////////////////////////
    '/////////////////PANTALLA PARA FIRMAR MEDIANTE PIN/huella digital////////////////////
    Public Function PantallaFirmarMediantePin(ByVal Operacion As String, ByVal Documento As String,
                                              ByVal Codigos() As String, ByVal Perfil As String, Optional ByVal Observacion As String = "",
                                              Optional ByVal FLog As FListaMensajes = Nothing) As Integer
        ' Counts signed documents. It is also returned from the Catch, so a partial run still
        ' reports how many were signed.
        Dim OK As Integer = 0

        Try
            If CampoPin <> "" Then
                Dim T As String = "Operación: " & Operacion
                T = T & vbCrLf & "Documento: " & Documento

                ' Codigos must not be Nothing. A Nothing array throws and the method returns 0.
                ' The prompt counts every entry, including empty codes that are skipped later.
                Dim TotDocumentos As Integer = Codigos.GetUpperBound(0) + 1
                If TotDocumentos = 1 Then
                    T = T & vbCrLf & "Código: " & Codigos(0)
                Else
                    T = T & vbCrLf & "Nº documentos: " & TotDocumentos.ToString
                End If

                T = T & vbCrLf & "Usuario: " & u
                T = T & vbCrLf & "Perfil: " & Perfil

                T = T & vbCrLf & Observacion
                'Obtener el pin del usuario y pedirselo
                Dim PinCodificado As String = DimeValorCampo(CampoPin)
                Dim Pin As String = PinDecodificado(PinCodificado)

                If MITEVEX.Util.PreguntarPin(Pin, T) Then
                    Dim Total As Integer = 0
                    For Each Codigo As String In Codigos
                        If Codigo <> "" Then
                            ' Arrays declared with an upper bound of 6 hold seven column names and
                            ' values, indices 0 to 6, matched by position.
                            Dim Valores(6) As String
                            Dim ValoresD(6) As Object
                            Valores(0) = "Fecha"
                            ' Fecha comes from the local clock, while FechaSql holds the value
                            ' from z_DB.SQL.Getdate().
                            ValoresD(0) = Now
                            Valores(1) = "Operacion"
                            ValoresD(1) = Operacion
                            Valores(2) = "Documento"
                            ValoresD(2) = Documento
                            Valores(3) = "Codigo"
                            ValoresD(3) = Codigo
                            Valores(4) = "Usuario"
                            ValoresD(4) = u
                            Valores(5) = "Perfil"
                            ValoresD(5) = Perfil
                            Valores(6) = "FechaSql"
                            ValoresD(6) = z_DB.SQL.Getdate()
                            ' An Id of 0 counts as a failed insert. A row is only counted as
                            ' signed if the fingerprint is stamped afterwards.
                            Dim Id As Integer = z_DB.NuevoRegistro(_TablaPin, "Id", Valores, ValoresD)
                            If Id <> 0 AndAlso PIN_ColocarHuellaDigital(Id) Then
                                OK = OK + 1
                            Else
                                ' Total counts failures, not documents. For example, with Codigos
                                ' {"A1","","B2"} where B2 fails, the empty code is skipped, OK
                                ' ends at 1 and Total at 1.
                                Total = Total + 1
                                If FLog IsNot Nothing Then
                                    FLog.NuevaLinea("* Error firmando " & Codigo)
                                End If
                            End If
                        End If
                    Next
                    ' With that example the log reads a blank line, then "1 documentos firmados
                    ' correctamente", then "* 1 fallos al firmar".
                    If FLog IsNot Nothing Then
                        If Total > 0 Then FLog.NuevaLinea("")
                        FLog.NuevaLinea(OK.ToString & " documentos firmados correctamente")
                        If Total > 0 Then FLog.NuevaLinea("* " & Total.ToString & " fallos al firmar")
                    End If
                Else
                    If FLog IsNot Nothing Then
                        FLog.NuevaLinea("Operación de firma cancelada")
                    End If
                End If
            Else
                If FLog IsNot Nothing Then
                    FLog.NuevaLinea("No se han definido operaciones de firma en el programa")
                End If

            End If
            Return OK
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return OK
        End Try
    End Function

    ''' <summary>
    ''' The login form receives this instance. After OK, PasswordCorrecta checks whatever u and
    ''' password the instance then holds, and it may also run the administrator bootstrap.
    ''' </summary>
    Public Function PantallaPreguntarUsuario() As Boolean
        Try
            Dim f As New FUsuarioIniciar
            f.z_Usu = Me

            If f.ShowDialog = DialogResult.OK Then
                If PasswordCorrecta Then

                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False
        End Try
    End Function

End Class
