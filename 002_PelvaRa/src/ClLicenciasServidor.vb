Imports System.Windows.Forms
''' <summary>
''' Enforces a limit of concurrent users for one program against SQL tables. UT_LicenciasServidor
''' holds the licence row, with a hash over its values. UT_LicenciasEnUso holds usage rows, where an
''' open row is shared by instances with the same program, machine and terminal session and counts
''' them in NumeroInstancias. The constructor ensures both tables and loads the licence, which then
''' claims or joins a usage row. A Forms timer rechecks the usage row, and Desregistrar gives back
''' this instance.
''' </summary>
Public Class ClLicenciasServidor
    Private _DB As Datos.DB
    Private _BaseDatos As String

    Private _Id As Integer
    Private _Programa As String
    Private _Version As Integer
    Private _FechaAlta As String
    Private _FechaBaja As String
    Private _NumeroLicencias As Integer
    Private _Hash As String
    Private _ServidorSql As String
    Private _VersionSql As Integer

    ''' <summary>
    ''' Id of the UT_LicenciasEnUso row this object holds. 0 means none is held yet, and
    ''' ComprobarLicenciaCorrecta then looks one up or creates one.
    ''' </summary>
    Private _IdUso As Integer
    ''' <summary>
    ''' Constructor minutes times 60. A value of 0 or less means CrearTimer never starts periodic
    ''' checks.
    ''' </summary>
    Private _SegundosComprobar As Integer
    Private _WinMostrarUso As Boolean
    ''' <summary>
    ''' Cap on NumeroInstancias for a shared usage row. It is checked only when the count is raised.
    ''' </summary>
    Private _NumeroMaximoInstancias As Integer

    Private _Timer As Windows.Forms.Timer
    ''' <summary>
    ''' Written in the Finally of ComprobarLicenciaCorrecta, so it always reflects the last check,
    ''' including one that threw.
    ''' </summary>
    Private _LicenciaCorrecta As Boolean = False

    Public Event LicenciaDesconectadaPorOtroUsuario()
    Public Event LicenciaComprobada(ByVal Ok As Boolean)
    Public Event AlcanzadoNumeroMaximoInstancias(ByVal NumMaximoInstancias As Integer)
    Public Event AlcanzadoNumeroMaximoLicencias(ByVal NumMaximoLicencias As Integer)

    Public Property MensajeIncrementoLicencia As Boolean = False


#Region "Control Licencias"
    Public ReadOnly Property IdUso As Integer
        Get
            Return _IdUso
        End Get
    End Property
    Public ReadOnly Property LicenciaCorrecta As Boolean
        Get
            Return _LicenciaCorrecta
        End Get
    End Property

#End Region

    Public ReadOnly Property Id As Integer
        Get
            Return _Id
        End Get
    End Property
    Public ReadOnly Property Programa As String
        Get
            Return _Programa
        End Get
    End Property
    Public ReadOnly Property Version As Integer
        Get
            Return _Version
        End Get
    End Property
    Public ReadOnly Property ServidorSql As String
        Get
            Return _ServidorSql
        End Get
    End Property
    Public ReadOnly Property VersionSql As Integer
        Get
            Return _VersionSql
        End Get
    End Property
    Public ReadOnly Property FechaAlta As String
        Get
            Return _FechaAlta
        End Get
    End Property
    Public ReadOnly Property FechaBaja As String
        Get
            Return _FechaBaja
        End Get
    End Property
    Public ReadOnly Property NumeroLicencias As Integer
        Get
            Return _NumeroLicencias
        End Get
    End Property
    Public ReadOnly Property Hash As String
        Get
            Return _Hash
        End Get
    End Property
#Region "Metodos estructura"
    ''' <summary>
    ''' Declares the columns of both tables on a Datos.DB.Estructura and lets it compare them
    ''' against the database. FechaBaja, FechaFin and FechaComprobacion share a flag the other
    ''' columns lack. These are the columns that the code leaves unset on insert or tests with IS
    ''' NULL or IsDate. The constructor calls this before LeerLicencia so that the later queries
    ''' find the tables.
    ''' </summary>
    Public Function ComprobarEstructura(Optional FLog As FListaMensajes = Nothing) As Boolean
        Try
            If _DB.Conectar() Then
                If FLog IsNot Nothing Then FLog.NuevaLinea("· Conectado correctamente. Base de datos: " & _BaseDatos)

                Dim iEstructura As New Datos.DB.Estructura

                Dim TLicencias As Datos.DB.Estructura.EstructuraTabla = iEstructura.IncrementarTablas(_BaseDatos, "dbo", "UT_LicenciasServidor", "Id", "Licencias de servidor", Nothing)

                TLicencias.IncrementarCampos(_DB.TipoConexion, "Id", "int", 0, 0, 0, True, "", False,
                    True, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "Programa", "varchar", 50, 0, 0, False, "", False,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "Version", "int", 0, 0, 0, False, "", False,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "ServidorSql", "varchar", 50, 0, 0, False, "", False,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "VersionSql", "int", 0, 0, 0, False, "", False,
                    False, False, "", "", "")

                TLicencias.IncrementarCampos(_DB.TipoConexion, "FechaAlta", "datetime", 0, 0, 0, False, "", False,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "FechaBaja", "datetime", 0, 0, 0, False, "", True,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "NumeroLicencias", "int", 0, 0, 0, False, "", False,
                    False, False, "", "", "")
                TLicencias.IncrementarCampos(_DB.TipoConexion, "Hash", "varchar", 30, 0, 0, False, "", False,
                    False, False, "", "", "")

                Dim TLicenciasUso As Datos.DB.Estructura.EstructuraTabla = iEstructura.IncrementarTablas _
                    (_BaseDatos, "dbo", "UT_LicenciasEnUso", "Id", "Licencias en uso", Nothing)

                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "Id", "int", 0, 0, 0, True, "", False, True, _
                    False, "", "", "")
                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "Programa", "varchar", 50, 0, 0, False, "", False, _
                    False, False, "", "", "")
                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "FechaInicio", "datetime", 0, 0, 0, False, "", _
                    False, False, False, "", "", "")
                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "FechaFin", "datetime", 0, 0, 0, False, "", True, _
                    False, False, "", "", "")

                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "NombreEquipo", "varchar", 50, 0, 0, False, "", _
                    False, False, False, "", "", "")
                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "IdSesion", "int", 0, 0, 0, False, "", _
                    False, False, False, "", "", "")
                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "NumeroInstancias", "int", 0, 0, 0, False, "", _
                   False, False, False, "", "", "")

                TLicenciasUso.IncrementarCampos(_DB.TipoConexion, "FechaComprobacion", "datetime", 0, 0, 0, False, "", True, _
                  False, False, "", "", "")


                ' The structure check takes a plain ListBox, so the log form's list is passed when
                ' a log exists, and Nothing otherwise.
                Dim iL As ListBox

                If FLog Is Nothing Then
                    iL = Nothing
                Else
                    iL = FLog.Lista
                End If
                If iEstructura.ComprobarEstructura(_DB, iL) Then
                    If FLog IsNot Nothing Then
                        FLog.NuevaLinea("Comprobación correcta tabla de Licencias")
                        FLog.NuevaLinea("")
                    End If
                    Return True
                Else

                    If FLog IsNot Nothing Then
                        FLog.NuevaLinea("Error comprobando estructura de la tabla de Licencias")
                        FLog.NuevaLinea("")

                    End If
                    Return False

                End If

            Else
                ' Thrown inside the Try, so the caller sees it as the inner exception of the
                ' "Error comprobando estructura" wrapper below.
                Throw New Exception("Error conectando al servidor de datos")
            End If

        Catch ex As Exception
            Throw New Exception("Error comprobando estructura", ex)
        End Try

    End Function
#End Region
#Region "Metodos LicenciaServidor"
#Region "Metodos LicenciasEnUso"
    ''' <summary>
    ''' Housekeeping run before every licence read and every forced release. SQL Server adds
    ''' integers to datetime as days. With Dias=10, a row whose FechaFin is 10.5 days old is
    ''' deleted, and one ended 9 days ago is kept. Non-positive input falls back to 10.
    ''' </summary>
    Friend Function BorrarLicenciasEnUsoAntiguas(Optional Dias As Integer = 10) As Boolean
        If Dias <= 0 Then Dias = 10
        Dim Tx As String
        Tx = "DELETE FROM UT_LicenciasEnUso WHERE FechaFin+" & CStr(Dias) & "<GETDATE()"
        _DB.EjecutarSql(Tx)
        'Para los que no terminaron la conexión, la borramos forzoso y los dejan libres
        Tx = "UPDATE UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE FechaInicio+1<GETDATE()"
        _DB.EjecutarSql(Tx)
        Return True
    End Function
    ''' <summary>
    ''' Closes another user's usage row by Id instead of deleting it. On that holder's next tick,
    ''' ComprobarLicenciaCorrecta finds FechaFin set and tries to re-acquire, raising
    ''' LicenciaDesconectadaPorOtroUsuario if it can't.
    ''' </summary>
    Friend Function AnularUsuario(Id As Integer) As Boolean
        BorrarLicenciasEnUsoAntiguas()
        Dim Tx As String = "UPDATE UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE ID=" & Id.ToString()
        _DB.EjecutarSql(Tx)
        Return True
    End Function
    ''' <summary>
    ''' Returns 0 when the usage row no longer exists, so a vanished row never blocks an increment.
    ''' </summary>
    Friend Function DimeNumeroInstancias(Id As Integer) As Integer
        Dim DR As Data.DataRow
        DR = DimeRegistroUso(Id)
        If DR Is Nothing Then
            Return 0
        Else
            Return Datos.DB.A_Integer_SH(DR("NumeroInstancias"))
        End If

    End Function
    ''' <summary>
    ''' Adds or removes instances on a usage row. Only positive increments are checked against the
    ''' maximum. With a maximum of 3 and a stored count of 3, an increment of 1 raises
    ''' AlcanzadoNumeroMaximoInstancias and returns False without touching the row.
    ''' </summary>
    Friend Function IncrementarInstancia(Id As Integer, Optional Incremento As Integer = 1) As Boolean
        If Incremento > 0 Then
            Dim Num As Integer = DimeNumeroInstancias(Id)
            If Num >= _NumeroMaximoInstancias Then
                If MensajeIncrementoLicencia Then MsgBox("Alcanzado número máximo de instancias" & vbNewLine & Num)
                RaiseEvent AlcanzadoNumeroMaximoInstancias(_NumeroMaximoInstancias)
                Return False
            End If
        End If
        Dim Incr As String
        ' Builds the SQL arithmetic suffix. An increment of 2 gives "+2", so the update is
        ' NumeroInstancias=NumeroInstancias+2. An increment of -1 already carries its sign and
        ' gives NumeroInstancias-1.
        If Incremento > 0 Then
            Incr = "+" & Incremento.ToString
        Else
            Incr = Incremento.ToString

        End If
        Dim Tx As String = "UPDATE UT_LicenciasEnUso SET NumeroInstancias=NumeroInstancias" & Incr & " WHERE ID=" & Id.ToString()
        _DB.EjecutarSql(Tx)
        If MensajeIncrementoLicencia Then MsgBox("ID: " & Id.ToString() & "    Incremento instancia: " & Incremento.ToString & vbNewLine & "Número instancias: " & DimeNumeroInstancias(Id))

        'Cierro los registros con las instancias a 0 o negativas
        Tx = "UPDATE UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE NumeroInstancias<=0"
        ' This table-wide close is what frees the licence when the last instance leaves.
        ' Desregistrar's -1 takes a count of 1 to 0, and the row then gets FechaFin, so it drops
        ' out of LicenciasEnUso.
        _DB.EjecutarSql(Tx)
        Return True
    End Function
    ''' <summary>
    ''' Looks up a usage row by Id whether open or closed. Callers tell the two apart through
    ''' FechaFin.
    ''' </summary>
    Private Function DimeRegistroUso(IdUsuario As Integer) As Data.DataRow
        Dim Tx As String
        Tx = "SELECT * FROM UT_LicenciasEnUso WHERE"
        Tx &= " ID=" & IdUsuario
        Return _DB.DimeDataRow(Tx)

    End Function
    ''' <summary>
    ''' Finds the open usage row for this program on this machine and terminal session. A second
    ''' instance there joins this row instead of using another licence.
    ''' </summary>
    Private Function DimeRegistroUso() As Data.DataRow
        Dim Tx As String
        Tx = "SELECT * FROM UT_LicenciasEnUso WHERE"
        Tx &= " Programa=" & _DB.iSql.PonComillas(_Programa)
        Tx &= " AND NombreEquipo=" & _DB.iSql.PonComillas(My.Computer.Name)
        Tx &= " AND IdSesion=" & Sistema.ClTerminalServer.IdSesion.ToString
        Tx &= " AND FechaFin IS NULL"
        Return _DB.DimeDataRow(Tx)
    End Function
    ''' <summary>
    ''' Counts open usage rows for this program across all machines. This is the number compared
    ''' against NumeroLicencias.
    ''' </summary>
    Public ReadOnly Property LicenciasEnUso() As Integer
        Get
            Dim Tx As String
            Dim D As DataRow
            Tx = "SELECT COUNT(ID) FROM UT_LicenciasEnUso"
            Tx &= " WHERE Programa=" & _DB.iSql.PonComillas(_Programa)
            Tx &= " AND FechaFin IS NULL"
            D = _DB.DimeDataRow(Tx)
            If D Is Nothing Then
                Return 0
            Else
                Return _DB.A_Integer(D(0))
            End If

        End Get
    End Property
    Public ReadOnly Property LicenciasDisponibles As Integer
        Get
            ' Clamped at zero. With 5 licences and 7 open rows, the result is 0, not -2.
            Return Math.Max(0, _NumeroLicencias - LicenciasEnUso)
        End Get

    End Property
    ''' <summary>
    ''' Claims a new licence slot by inserting a usage row with one instance. It fails with an
    ''' exception when no licence is loaded or the licence was invalidated, since LeerLicencia then
    ''' leaves NumeroLicencias at 0.
    ''' </summary>
    Private Function CrearRegistroUso() As Boolean
        If _Id = 0 Or _NumeroLicencias = 0 Then Throw New Exception("Licencia no activa")

        If LicenciasDisponibles > 0 Then
            Dim Campos() As String = {"Programa", "FechaInicio", "NombreEquipo", "IdSesion", "NumeroInstancias"}
            Dim Datos() As Object = {_Programa, Now, My.Computer.Name, Sistema.ClTerminalServer.IdSesion(), 1}
            ' NuevoRegistro returns the new row's Id, which becomes _IdUso. Any value of 0 or less
            ' is treated as a failed insert.
            _IdUso = _DB.NuevoRegistro("UT_LicenciasEnUso", Campos, Datos, "Id")
            If _IdUso > 0 Then
                If MensajeIncrementoLicencia Then MsgBox("Creado registro " & CStr(_IdUso))
                CrearTimer()
                Return True
            Else
                Throw New Exception("Error creando registro")
            End If
        Else

            If _WinMostrarUso Then
                MsgBox("No hay licencias disponibles")
                ' The dialog ends in LeerLicencia, which on a valid licence runs
                ' ComprobarLicenciaCorrecta itself. Availability is therefore read again before
                ' the retry.
                WinPantallaDefinirLicencias()
                If LicenciasDisponibles > 0 Then
                    Return CrearRegistroUso()
                End If
            End If
            RaiseEvent AlcanzadoNumeroMaximoLicencias(_NumeroLicencias)
        End If
        Return False
    End Function
    ''' <summary>
    ''' Starts the periodic check. With the default of 3 minutes, _SegundosComprobar is 180 and the
    ''' interval is 180000 ms. It does nothing when checks are disabled.
    ''' </summary>
    Private Function CrearTimer() As Boolean
        If _SegundosComprobar > 0 Then
            _Timer = New Timer
            _Timer.Interval = _SegundosComprobar * 1000
            _Timer.Enabled = True
            AddHandler _Timer.Tick, AddressOf Timer1_Tick


        End If

        Return True
    End Function

    ''' <summary>
    ''' Each tick refreshes FechaComprobacion on the held row or, if the row was closed or removed,
    ''' tries to claim a slot again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

        If _Timer IsNot Nothing Then
            ComprobarLicenciaCorrecta()

        End If


    End Sub

    ''' <summary>
    ''' Stops ticking. The _Timer reference is kept, so the IsNot Nothing guard in the tick handler
    ''' still passes.
    ''' </summary>
    Private Function DestruirTimer() As Boolean
        If _Timer IsNot Nothing Then

            _Timer.Stop()
            _Timer.Enabled = False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Stamps the usage row with the server time as a sign that this holder is still active. The
    ''' result is what ComprobarLicenciaCorrecta reports as Ok on the normal path.
    ''' </summary>
    Private Function MarcarComprobacion() As Boolean
        Dim Tx As String
        Tx = "UPDATE UT_LicenciasEnUso SET FechaComprobacion=GETDATE() "
        Tx &= " WHERE Id=" & _IdUso
        If _DB.EjecutarSql(Tx) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Main check, run by LeerLicencia, by the timer and by callers. Without a held row it joins an
    ''' open row for this program, machine and session, or else creates one. With a held row it only
    ''' refreshes the stamp, unless the row was deleted or closed. It raises LicenciaComprobada with
    ''' the result except when it throws.
    ''' </summary>
    Public Function ComprobarLicenciaCorrecta() As Boolean
        Dim Ok As Boolean = False
        Try

            If _IdUso = 0 Then
                Dim DR As DataRow
                DR = DimeRegistroUso()
                If DR IsNot Nothing Then
                    _IdUso = _DB.A_Integer(DR(0))
                    ' Joining an existing row counts as one more instance. If that row is already
                    ' at the maximum, the Id is dropped again so the next check starts from
                    ' scratch.
                    If IncrementarInstancia(_IdUso) Then
                        CrearTimer()
                        Ok = MarcarComprobacion()
                    Else
                        _IdUso = 0
                        Ok = False
                    End If
                Else
                    Ok = CrearRegistroUso()
                End If

            Else
                Dim DR As DataRow

                DR = DimeRegistroUso(_IdUso)
                ' A missing row (BorrarUsuario) or a set FechaFin (AnularUsuario, the one-day
                ' forced close, or a count at or below zero) means this holder lost its slot.
                ' Resetting _IdUso makes the recursive call take the acquire branch once.
                If DR Is Nothing OrElse IsDate(DR("FechaFin")) Then
                    _IdUso = 0
                    Ok = ComprobarLicenciaCorrecta()
                    If Not Ok Then
                        'Ha sido borrada por otro usuario
                        If _WinMostrarUso Then
                            ' A user allowed to see the licence screen gets one chance to change
                            ' licences before the disconnection event is raised.
                            WinPantallaDefinirLicencias()
                            Ok = ComprobarLicenciaCorrecta()

                        End If
                        If Not Ok Then RaiseEvent LicenciaDesconectadaPorOtroUsuario()
                    End If
                Else

                    Ok = MarcarComprobacion()



                End If

            End If


            RaiseEvent LicenciaComprobada(Ok)
            Return Ok

        Catch ex As Exception
            ' Any failure in the check is reported with this single message. The Finally still
            ' records Ok as it stood when the failure happened.
            Throw New Exception("Error comprobando licencia del servidor")

        Finally
            _LicenciaCorrecta = Ok
        End Try


    End Function
#End Region
    ''' <summary>
    ''' Fills the list with every usage row, open or closed, newest first. Errors are shown to the
    ''' user and give 0.
    ''' </summary>
    Public Function RellenaLicenciasEnUso(LV As ListView) As Long
        Try
            Return _DB.LV_RellenaLista(LV, "SELECT * FROM UT_LicenciasEnUso ORDER BY Id DESC")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return 0
        End Try


    End Function
    ''' <summary>
    ''' Shows the licence form modally with this instance attached. It then reloads the licence so
    ''' that anything the form changed, and its validity, takes effect here.
    ''' </summary>
    Public Function WinPantallaDefinirLicencias() As Boolean
        Try
            Dim FLic As New FLicenciasServidor
            FLic.z_Licencias = Me
            FLic.ShowDialog()
            Return LeerLicencia()

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Picks the licence row for this program whose Version is at least the running major version.
    ''' </summary>
    Private Function DimeRegistro() As DataRow
        Dim DR As DataRow
        Dim Tx As String
        Tx = "SELECT * FROM UT_LicenciasServidor WHERE Programa=" & _DB.iSql.PonComillas(Me.Programa) & " AND Version>=" & CStr(Me.Version)

        DR = _DB.DimeDataRow(Tx)


        Return DR


    End Function

    ''' <summary>
    ''' Creates the licence row after checking the expected key string. The fields are set before
    ''' CalculaHash because the hash reads them through the public properties. The stored hash
    ''' therefore matches the stored dates and count.
    ''' </summary>
    Friend Function NuevoRegistro(Clave As String, Fecha_Alta As String, Fecha_Baja As String, Numero_Licencias As Integer) As Boolean
        If Clave = "CLAVE_LICENCIA" Then
            Dim Campos() As String = {"Programa", "FechaAlta", "FechaBaja", "NumeroLicencias", "ServidorSql", "VersionSql", "Hash", "Version"}
            Dim Datos() As Object = {_Programa, Fecha_Alta, Fecha_Baja, Numero_Licencias, _ServidorSql, _VersionSql, Nothing, Nothing}
            _FechaAlta = Fecha_Alta
            _FechaBaja = Fecha_Baja
            _NumeroLicencias = Numero_Licencias

            Datos(6) = CalculaHash("CLAVE_LICENCIA")
            Datos(7) = _Version

            If _DB.NuevoRegistro("UT_LicenciasServidor", Campos, Datos, "") <> 0 Then
                MsgBox("Registro de licencia creado")
                Return LeerLicencia()
            Else
                Return False
            End If

        Else
            Throw New Exception("Clave incorrecta")
        End If



    End Function
    Friend Function BorrarUsuario(IdUsuario As Integer) As Boolean
        Dim Tx As String

        Tx = "DELETE FROM UT_LicenciasEnUso WHERE Id=" & IdUsuario.ToString
        _DB.EjecutarSql(Tx)
        Return True


    End Function
    Friend Function BorrarRegistros(Programa As String) As Integer

        Dim Tx As String
        Tx = "DELETE FROM UT_LicenciasServidor WHERE Programa=" & _DB.iSql.PonComillas(Programa)

        Return _DB.EjecutarSql(Tx)


    End Function
    Friend Function BorrarRegistro(IdRegistro As Integer) As Boolean
        Dim Tx As String
        Tx = "DELETE FROM UT_LicenciasServidor WHERE Id=" & IdRegistro.ToString
        _DB.EjecutarSql(Tx)
        Return True

    End Function
    ''' <summary>
    ''' The hash covers program, version, SQL server name and version, licence count and FechaBaja
    ''' as dd/MM/yyyy. Changing any of them in the table without recomputing the hash makes
    ''' HashEsCorrecto fail. A missing FechaBaja contributes an empty part, matching how
    ''' LeerLicencia leaves it.
    ''' </summary>
    Friend Function CalculaHash(Clave As String) As String
        If Clave = "CLAVE_LICENCIA" Then
            Dim Tx As String
            Dim Fecha As String
            If IsDate(FechaBaja) Then
                Fecha = Format((CDate(FechaBaja)), "dd/MM/yyyy")
            Else
                Fecha = ""
            End If
            Tx = Programa & Version.ToString & ServidorSql & VersionSql.ToString & NumeroLicencias.ToString & Fecha
            Return EVROLIN.Datos.Cifrado.StrHash(Tx, Clave)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' An empty stored hash never counts as correct, even if the computed one were empty too.
    ''' Errors are rethrown without the inner exception.
    ''' </summary>
    Public Function HashEsCorrecto() As Boolean
        Try
            If CalculaHash("CLAVE_LICENCIA") = _Hash And _Hash <> "" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            Throw New Exception("Error leyendo hash")

        End Try
    End Function


    ''' <summary>
    ''' Needs a loaded licence row (_Id not 0). A NumVersion of 0 keeps the current version. The
    ''' fields are updated before the Datos array so that CalculaHash inside it hashes the new
    ''' count, date and version. LeerLicencia then re-reads and revalidates what was written.
    ''' </summary>
    Public Function ActualizarRegistroLicenciaServidor(Clave As String, NumLicencias As Integer, FechaDeBaja As Date, Optional NumVersion As Integer = 0) As Boolean
        If Clave = "CLAVE_LICENCIA" And _Id <> 0 Then
            If NumVersion = 0 Then NumVersion = _Version
            _NumeroLicencias = NumLicencias
            _FechaBaja = Format(FechaDeBaja, "dd/MM/yyyy")
            _Version = NumVersion

            Dim Campos() As String = {"Programa", "FechaAlta", "FechaBaja", "NumeroLicencias", "ServidorSql", "VersionSql", "Hash", "Version"}
            Dim Datos() As Object = {_Programa, _FechaAlta, FechaDeBaja, NumLicencias, _ServidorSql, _VersionSql, CalculaHash("CLAVE_LICENCIA"), NumVersion}

            If _DB.Actualizar("UT_LicenciasServidor", "Id=" & CStr(_Id), Campos, Datos) Then
                MITEVEX.Util.DarMensaje("Licencia actualizada " & CStr(_NumeroLicencias) & " / " & _FechaBaja)
                Return LeerLicencia()
            Else
                Return False
            End If

        Else
            Throw New Exception("Clave incorrecta:" & Clave & " Id: " & _Id.ToString)
        End If
    End Function

    ''' <summary>
    ''' Resets all licence fields and takes program, version and SQL identity from the running
    ''' application and connection. It then loads the matching row. When no row exists it returns
    ''' True with zero licences, so any later claim fails as "Licencia no activa". Errors, including
    ''' an SQL server mismatch, are shown and give False.
    ''' </summary>
    Private Function LeerLicencia() As Boolean
        Try
            Dim DR As Data.DataRow
            Dim Licencia_FBaja As Date
            _Id = 0
            _FechaAlta = ""
            _FechaBaja = ""
            _NumeroLicencias = 0
            _Hash = ""
            _Programa = My.Application.Info.ProductName
            _Version = My.Application.Info.Version.Major
            _ServidorSql = _DB.Info.SqlServer_Servidor()
            _VersionSql = _DB.Info.SqlServer_iVersion()


            BorrarLicenciasEnUsoAntiguas()


            DR = DimeRegistro()
            If DR IsNot Nothing Then
                Dim ServSql As String
                Dim VerSql As Integer
                ServSql = DR("ServidorSql").ToString
                VerSql = _DB.A_Integer(DR("VersionSql"))
                ' A licence is valid only on the SQL server name and version it was recorded with.
                ' The thrown message shows current versus recorded values.
                If ServSql <> _ServidorSql Or VerSql <> _VersionSql Then
                    Throw New Exception("El servidor SQL no coincide con el registrado en la licencia" & vbNewLine & _ServidorSql & " - " & ServSql & vbNewLine & _VersionSql.ToString & " - " & VerSql.ToString)
                End If

                _Id = _DB.A_Integer(DR("Id"))
                _FechaAlta = Format((CDate(DR("FechaAlta"))), "dd/MM/yyyy")

                ' With no FechaBaja stored, this far date makes the licence never expire by date,
                ' while _FechaBaja stays empty, as CalculaHash expects.
                Licencia_FBaja = "12/12/2999"
                If IsDate(DR("FechaBaja")) Then
                    Licencia_FBaja = (CDate(DR("FechaBaja")))
                    _FechaBaja = Format(Licencia_FBaja, "dd/MM/yyyy")
                End If
                _NumeroLicencias = _DB.A_Integer(DR("NumeroLicencias"))
                _Hash = DR("Hash").ToString

                If DR("Version") IsNot Nothing Then
                    _Version = Datos.DB.A_Integer_SH(DR("Version"))
                End If


                ' Only an unexpired licence with a matching hash goes on to claim a usage row.
                ' Otherwise the count is zeroed but _Id is kept, so
                ' ActualizarRegistroLicenciaServidor can still repair the row.
                If Licencia_FBaja > Now AndAlso HashEsCorrecto() Then
                    ComprobarLicenciaCorrecta()
                    Return True
                Else
                    _NumeroLicencias = 0
                    Return False

                End If

            Else

                Return True
            End If


        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
            Return False

        End Try
    End Function
#End Region

    ''' <summary>
    ''' The order matters: the settings are stored first, then the tables are ensured, then the
    ''' licence is read, and that read claims a usage row. A failed database connection makes the
    ''' constructor throw through ComprobarEstructura.
    ''' </summary>
    Public Sub New(DB As Datos.DB, BaseDatos As String, Optional MinutosComprobar As Integer = 3, Optional MostrarUso As Boolean = False, Optional NumMaximoInstancias As Integer = 3, Optional MensajeLicencia As Boolean = False)
        _DB = DB
        _BaseDatos = BaseDatos
        _SegundosComprobar = MinutosComprobar * 60

        _WinMostrarUso = MostrarUso
        _NumeroMaximoInstancias = NumMaximoInstancias
        ' Writes the auto-property's backing field directly, which VB names with a leading
        ' underscore.
        _MensajeIncrementoLicencia = MensajeLicencia
        ComprobarEstructura()

        LeerLicencia()

    End Sub

    ''' <summary>
    ''' Gives back this instance: the timer stops, and the shared row's count drops by one. Once the
    ''' count reaches 0, IncrementarInstancia closes the row and the licence is free. The function
    ''' can safely be called when nothing is held.
    ''' </summary>
    Public Function Desregistrar() As Boolean
        DestruirTimer()
        If _IdUso > 0 Then
            IncrementarInstancia(_IdUso, -1)
            _IdUso = 0
        End If

        Return True
    End Function


End Class
