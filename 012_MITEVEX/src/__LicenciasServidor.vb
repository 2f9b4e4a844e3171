Imports EVROLIN
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Data.OracleClient
Imports DevExpress.Data.Mask.DateTimeMaskManager
Imports DevExpress.Utils.Editors
Imports Sistema
Imports System.Windows.Forms
Imports TallaVik.Extensiones
Imports System.Security.Cryptography
Imports SL.Almacen
Imports DevExpress.XtraEditors.Filtering.Templates
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting

''' <summary>
''' Enforces a per-program seat license kept in two SQL tables. UT_LicenciasServidor holds the
''' license row for each program and major version, tied to the SQL server name and version, with an
''' expiry date, a seat count and a keyed hash. UT_LicenciasEnUso holds one usage row per computer
''' and session. The constructor makes sure both tables exist, then LeerLicencia loads and validates
''' the license row and, when it is valid and unexpired, calls ComprobarLicenciaCorrecta, which
''' joins or creates this session's usage row and starts a timer that repeats the check. A usage row
''' occupies a seat while its FechaFin is null; closing it by age, through AnularUsuario, or when
''' its instance count drops to zero frees the seat, and Desregistrar stops the timer and gives back
''' one instance.
''' </summary>
Public Class __LicenciasServidor
    ''' <summary>
    ''' Connection wrapper used by every query here; table names are prefixed with PrefijoBaseDatos.
    ''' </summary>
    Private _DB As __DB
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
    ''' Id of this session's UT_LicenciasEnUso row; 0 means none is held, which makes
    ''' ComprobarLicenciaCorrecta search for one or create one.
    ''' </summary>
    Private _IdUso As Integer
    ''' <summary>
    ''' Timer period in seconds, derived from the constructor's minutes; 0 or less makes CrearTimer
    ''' do nothing, so no periodic checks run.
    ''' </summary>
    Private _SegundosComprobar As Integer
    ''' <summary>
    ''' When True, running out of seats or losing the session shows a message and the license form
    ''' so the user can retry.
    ''' </summary>
    Private _WinMostrarUso As Boolean
    Private _NumeroMaximoInstancias As Integer
    Private _Timer As Timer
    ''' <summary>
    ''' Outcome of the last ComprobarLicenciaCorrecta, assigned in its Finally block, so it is False
    ''' after a check that threw.
    ''' </summary>
    Private _LicenciaCorrecta As Boolean = False

    Public Event LicenciaDesconectadaPorOtroUsuario()
    Public Event LicenciaComprobada(Ok As Boolean)
    Public Event AlcanzadoNumeroMaximoInstancias(NumMaximoInstancias As Integer)
    Public Event AlcanzadoNumeroMaximoLicencias(NumMaximoLicencias As Integer)


    ''' <summary>
    ''' When True, MsgBox traces are shown for instance changes and usage-row creation.
    ''' </summary>
    Public Property MensajeIncrementoLicencia As Boolean = False
    ''' <summary>
    ''' Builds a database-qualified name with the default schema: "Licencias" gives
    ''' "Licencias..UT_LicenciasEnUso"; an empty base leaves table names unqualified.
    ''' </summary>
    Private ReadOnly Property PrefijoBaseDatos As String
        Get
            If _BaseDatos = "" Then Return ""

            Return _BaseDatos & ".."
        End Get
    End Property

    ReadOnly Property IdUso As Integer
        Get
            Return _IdUso
        End Get
    End Property

    ReadOnly Property LicenciaCorrecta As Boolean
        Get
            Return _LicenciaCorrecta
        End Get
    End Property

    ReadOnly Property Id() As Integer
        Get
            Return _Id
        End Get
    End Property
    ReadOnly Property Programa() As String
        Get
            Return _Programa
        End Get
    End Property
    ReadOnly Property Version() As Integer
        Get
            Return _Version
        End Get
    End Property
    ReadOnly Property ServidorSql() As String
        Get
            Return _ServidorSql
        End Get
    End Property
    ReadOnly Property VersionSql() As Integer
        Get
            Return _VersionSql
        End Get
    End Property
    ReadOnly Property FechaAlta() As String
        Get
            Return _FechaAlta
        End Get
    End Property
    ReadOnly Property FechaBaja() As String
        Get
            Return _FechaBaja
        End Get
    End Property
    ReadOnly Property NumeroLicencias() As Integer
        Get
            Return _NumeroLicencias
        End Get
    End Property
    ReadOnly Property Hash() As String
        Get
            Return _Hash
        End Get
    End Property

    ''' <summary>
    ''' Declares both tables with their columns and lets __Estructura compare them with the
    ''' database, returning that result. A failed connection, or any other error, is rethrown
    ''' wrapped as "Error comprobando estructura". The collected log lines reach FLog in Finally
    ''' whether the check succeeded or not.
    ''' </summary>
    Function ComprobarEstructura(Optional FLog As FListaMensajes = Nothing) As Boolean
        Dim LOG() As String = {""}

        Try
            If _DB.Conectar = True Then
                Array_Incrementar(LOG, "· Conectado correctamente. Base de datos: " & _BaseDatos)
                With New __Estructura
                    With .IncrementarTablas(_BaseDatos, "dbo", "UT_LicenciasServidor", "Id", "Licencias de servidor")
                        .IncrementarCampos(_DB.TipoConexion, "Id", "int", 0, 0, 0, True, "", False, True)
                        .IncrementarCampos(_DB.TipoConexion, "Programa", "varchar", 50)
                        .IncrementarCampos(_DB.TipoConexion, "Version", "int")
                        .IncrementarCampos(_DB.TipoConexion, "ServidorSql", "varchar", 50)
                        .IncrementarCampos(_DB.TipoConexion, "VersionSql", "int")
                        .IncrementarCampos(_DB.TipoConexion, "FechaAlta", "datetime")
                        .IncrementarCampos(_DB.TipoConexion, "FechaBaja", "datetime", 0, 0, 0, False, "", True)
                        .IncrementarCampos(_DB.TipoConexion, "NumeroLicencias", "int")
                        .IncrementarCampos(_DB.TipoConexion, "Hash", "varchar", 30)

                    End With

                    With .IncrementarTablas(_BaseDatos, "dbo", "UT_LicenciasEnUso", "Id", "Licencias en uso")
                        .IncrementarCampos(_DB.TipoConexion, "Id", "int", 0, 0, 0, True, "", False, True)
                        .IncrementarCampos(_DB.TipoConexion, "Programa", "varchar", 50)
                        .IncrementarCampos(_DB.TipoConexion, "FechaInicio", "datetime")
                        .IncrementarCampos(_DB.TipoConexion, "FechaFin", "datetime", 0, 0, 0, False, "", True)
                        .IncrementarCampos(_DB.TipoConexion, "NombreEquipo", "varchar", 50)
                        .IncrementarCampos(_DB.TipoConexion, "IdSesion", "int")
                        .IncrementarCampos(_DB.TipoConexion, "NumeroInstancias", "int")
                        .IncrementarCampos(_DB.TipoConexion, "FechaComprobacion", "datetime", 0, 0, 0, False, "", True)


                    End With

                    If .ComprobarEstructura(_DB.slDB, LOG) Then
                        Array_Incrementar(LOG, "Comprobación correcta tabla de Licencias")
                        Array_Incrementar(LOG, "")
                        Return True
                    Else
                        Array_Incrementar(LOG, "Error comprobando estructura de la tabla de Licencias")
                        Array_Incrementar(LOG, "")
                        Return False
                    End If

                End With
            Else
                ' Caught by the Catch below and rethrown with the wrapping message.
                Throw New Exception("Error conectando al servidor de datos")

            End If
        Catch ex As Exception
            Throw New Exception("Error comprobando estructura", ex)
        Finally
            If FLog IsNot Nothing Then
                With FLog
                    Form.Control.List.AgregarLineas(.Lista, LOG)
                End With
            End If

        End Try
    End Function

    ''' <summary>
    ''' Deletes usage rows closed more than Dias days ago, then sets FechaFin to now on every row
    ''' started over a day ago, so no session counts as a seat for more than a day. In SQL Server,
    ''' adding an integer to a datetime adds days: with Dias=10, a row closed 11 days ago is
    ''' deleted.
    ''' </summary>
    Friend Function BorrarLicenciasEnUsoAntiguas(Optional Dias As Integer = 10) As Boolean
        ' Zero or negative values fall back to 10 days.
        If Dias <= 0 Then Dias = 10

        Dim Sql As String

        Sql = "DELETE FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso WHERE FechaFin+" & Dias.ToString & "<GETDATE()"
        _DB.EjecutarSql(Sql)

        Sql = "UPDATE " & PrefijoBaseDatos & "UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE FechaInicio+1<GETDATE()"
        _DB.EjecutarSql(Sql)


        Return True


    End Function

    ''' <summary>
    ''' Releases another user's seat by closing row Id, after the age cleanup. The owning process
    ''' notices on its next timer tick, when ComprobarLicenciaCorrecta finds FechaFin set.
    ''' </summary>
    Friend Function AnularUsuario(Id As Integer) As Boolean
        Const ANTIGUEDAD_DIAS_SESIONES = 10

        BorrarLicenciasEnUsoAntiguas(ANTIGUEDAD_DIAS_SESIONES)

        Dim Sql As String

        Sql = "UPDATE " & PrefijoBaseDatos & "UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE ID=" & Id.ToString
        _DB.EjecutarSql(Sql)


        Return True


    End Function

    Friend Function DimeNumeroInstancias(Id As Integer) As Integer
        Dim Dr As DataRow
        Dr = DimeRegistroUso(Id)

        ' Nothing returned from an Integer function becomes 0, so a missing row reads as zero
        ' instances.
        If Dr Is Nothing Then Return Nothing
        Return __DB.__A_Integer(Dr("NumeroInstancias"))
    End Function

    ''' <summary>
    ''' Adds Incremento to NumeroInstancias of row Id. A positive increment is refused when the
    ''' count already reaches the maximum: with a maximum of 3 and a count of 3 it raises the event
    ''' and returns False without updating. Zero or negative increments are always applied.
    ''' </summary>
    Friend Function IncrementarInstancia(Id As Integer, Optional Incremento As Integer = 1) As Boolean
        If Incremento > 0 Then
            Dim NumInstancias As Integer
            NumInstancias = DimeNumeroInstancias(Id)
            If NumInstancias >= _NumeroMaximoInstancias Then
                If MensajeIncrementoLicencia Then
                    MsgBox("Alcanzado número máximo de instancias" & vbCrLf & NumInstancias)
                End If

                RaiseEvent AlcanzadoNumeroMaximoInstancias(_NumeroMaximoInstancias)

                Return False
            End If
        End If

        Dim Sql As String
        Dim Mas As String

        ' A negative number already carries its minus sign (-1 gives "NumeroInstancias-1"), while
        ' a positive one needs an explicit "+".
        If Incremento > 0 Then
            Mas = "+" & Incremento.ToString
        Else
            Mas = Incremento.ToString
        End If

        Sql = "UPDATE " & PrefijoBaseDatos & "UT_LicenciasEnUso SET NumeroInstancias=NumeroInstancias" & Mas & " WHERE ID=" & Id.ToString
        _DB.EjecutarSql(Sql)

        If MensajeIncrementoLicencia Then
            MsgBox("ID: " & Id.ToString & "    Incremento instancia: " & Incremento.ToString & vbCrLf & "Número instancias: " & DimeNumeroInstancias(Id))
        End If

        ' Not limited to Id: every row that reached zero or fewer instances is closed, so the last
        ' instance leaving frees the seat.
        Sql = "UPDATE " & PrefijoBaseDatos & "UT_LicenciasEnUso SET FechaFin=GETDATE() WHERE NumeroInstancias<=0"
        _DB.EjecutarSql(Sql)


        Return True

    End Function

    ''' <summary>
    ''' Fetches a usage row by Id whether it is open or closed; callers inspect FechaFin themselves.
    ''' </summary>
    Private Function DimeRegistroUso(IdUsuario As Integer) As DataRow
        Try
            Dim Sql As String

            Sql = "SELECT * FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso WHERE"
            Sql &= " ID=" & IdUsuario
            Return _DB.DimeDataRow(Sql)
        Catch ex As Exception
            Throw New Exception("Error func DimeRegistroUso(IdUsuario=" & IdUsuario & ")", ex)
        End Try
    End Function
    ''' <summary>
    ''' Finds this program's open row for the current computer name and terminal-server session, so
    ''' several instances in one session share a single seat.
    ''' </summary>
    Private Function DimeRegistroUso() As DataRow
        Try
            Dim Sql As String

            Sql = "SELECT * FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso WHERE"
            Sql &= " Programa=" & _DB.SQL.PonComillas(_Programa)
            Sql &= " AND NombreEquipo=" & _DB.SQL.PonComillas(My.Computer.Name)
            Sql &= " AND IdSesion=" & __TerminalServer.__IdSesion.ToString
            Sql &= " AND FechaFin IS NULL"

            Return _DB.DimeDataRow(Sql)
        Catch ex As Exception
            Throw New Exception("Error func DimeRegistroUso()", ex)
        End Try
    End Function

    ''' <summary>
    ''' Occupied seats are the open rows (FechaFin null) for this program; 0 when the query returns
    ''' no row.
    ''' </summary>
    Public ReadOnly Property LicenciasEnUso As Integer
        Get
            Dim DR As DataRow
            Dim Sql As String

            Sql = "SELECT COUNT(ID) FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso"
            Sql &= " WHERE Programa=" & _DB.SQL.PonComillas(_Programa)
            Sql &= " AND FechaFin IS NULL"
            DR = _DB.DimeDataRow(Sql)

            If DR Is Nothing Then Return 0

            Return _DB.A_Integer(DR(0))
        End Get
    End Property
    ''' <summary>
    ''' Clamped at zero: 5 contracted and 7 open gives 0, not -2.
    ''' </summary>
    Public ReadOnly Property LicenciasDisponibles As Integer
        Get
            Return Math.Max(0, _NumeroLicencias - LicenciasEnUso)
        End Get
    End Property

    ''' <summary>
    ''' Throws unless a license with seats was loaded. With a free seat it inserts an open row with
    ''' one instance, keeps its Id in _IdUso and starts the timer. With no free seat and
    ''' _WinMostrarUso set, it shows the counts and the license form and retries recursively if
    ''' seats became available. Otherwise it raises AlcanzadoNumeroMaximoLicencias and returns
    ''' False.
    ''' </summary>
    Private Function CrearRegistroUso() As Boolean

        If _Id = 0 Or _NumeroLicencias = 0 Then Throw New Exception("Licencia no activa")
        If LicenciasDisponibles > 0 Then
            _IdUso = _DB.NuevoRegistro(PrefijoBaseDatos & "UT_LicenciasEnUso", "Id", {"Programa", "FechaInicio", "NombreEquipo", "IdSesion", "NumeroInstancias"}, {_Programa, Now, My.Computer.Name, __TerminalServer.__IdSesion, 1})


            If _IdUso > 0 Then
                If MensajeIncrementoLicencia Then
                    MsgBox("Creado registro " & _IdUso)

                End If

                CrearTimer()
                Return True
            Else
                Throw New Exception("Error creando registro")

            End If
        Else
            If _WinMostrarUso = True Then
                MsgBox("No hay licencias disponibles" & vbCrLf & "·Contratadas: " & _NumeroLicencias & vbCrLf & "·En uso: " & LicenciasEnUso)
                WinPantallaDefinirLicencias()

                ' A successful or failed retry returns here, so the event below is raised only
                ' when still no seat is free.
                If LicenciasDisponibles > 0 Then Return CrearRegistroUso()


            End If

            RaiseEvent AlcanzadoNumeroMaximoLicencias(_NumeroLicencias)

            Return False
        End If


    End Function

    ''' <summary>
    ''' Replaces any existing timer with a new Windows Forms timer whose Tick runs
    ''' ComprobarLicenciaCorrecta on the UI thread, for example 180 s → 180000 ms.
    ''' </summary>
    Private Function CrearTimer() As Boolean
        If _SegundosComprobar > 0 Then
            If _Timer IsNot Nothing Then
                ' The old timer is stopped and unhooked, so only the new one calls back.
                DestruirTimer()
                RemoveHandler _Timer.Tick, AddressOf Timer1_Tick
            End If
            _Timer = New Timer
            _Timer.Interval = _SegundosComprobar * 1000
            _Timer.Enabled = True
            AddHandler _Timer.Tick, AddressOf Timer1_Tick
        End If
        Return True
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        If _Timer IsNot Nothing Then
            ComprobarLicenciaCorrecta()
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer but keeps the instance in _Timer.
    ''' </summary>
    Private Function DestruirTimer() As Boolean
        If _Timer IsNot Nothing Then
            _Timer.Stop()
            _Timer.Enabled = False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Stamps FechaComprobacion with the server time on the current usage row; EjecutarSql's
    ''' result, read as a Boolean, is the return value.
    ''' </summary>
    Private Function MarcarComprobacion() As Boolean
        Dim Sql As String

        Sql = "UPDATE " & PrefijoBaseDatos & "UT_LicenciasEnUso SET FechaComprobacion=" & _DB.SQL.Getdate & " WHERE Id=" & _IdUso
        If _DB.EjecutarSql(Sql) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' With no _IdUso it joins this session's open row by adding an instance, which fails past the
    ''' maximum, or creates a new row. With an _IdUso whose row is gone, it creates a new row. If
    ''' the row was closed (by AnularUsuario or the one-day cleanup), it starts over once, then
    ''' offers the license form, and raises LicenciaDesconectadaPorOtroUsuario if it still fails. An
    ''' open row only gets its check time stamped. It raises LicenciaComprobada with the outcome and
    ''' wraps exceptions.
    ''' </summary>
    Function ComprobarLicenciaCorrecta() As Boolean
        Dim OkLicencia As Boolean = False

        Try
            If _IdUso = 0 Then

                Dim DRU As DataRow
                DRU = DimeRegistroUso()
                If DRU Is Nothing = False Then
                    _IdUso = _DB.A_Integer(DRU(0))
                    If IncrementarInstancia(_IdUso) Then
                        CrearTimer()
                        OkLicencia = MarcarComprobacion()
                    Else
                        ' Reset so the next check starts over rather than keeping a row it was not
                        ' counted in.
                        _IdUso = 0
                        OkLicencia = False

                    End If
                Else
                    OkLicencia = CrearRegistroUso()

                End If
            Else
                Dim R2 As DataRow

                R2 = DimeRegistroUso(_IdUso)
                If R2 Is Nothing Then
                    OkLicencia = CrearRegistroUso()

                Else

                    If IsDate(R2("FechaFin")) Then
                        _IdUso = 0
                        ' With _IdUso cleared, this recursive call takes the first branch: join or
                        ' create.
                        OkLicencia = ComprobarLicenciaCorrecta()
                        If OkLicencia = False Then
                            If _WinMostrarUso = True Then
                                WinPantallaDefinirLicencias()
                                OkLicencia = ComprobarLicenciaCorrecta()

                            End If

                            If OkLicencia = False Then
                                RaiseEvent LicenciaDesconectadaPorOtroUsuario()
                            End If

                        End If
                    Else
                        OkLicencia = MarcarComprobacion()

                    End If


                End If
            End If

            RaiseEvent LicenciaComprobada(OkLicencia)


            Return OkLicencia
        Catch ex As Exception
            Throw New Exception("Error comprobando licencia del servidor", ex)
        Finally
            ' Runs even when an exception is thrown, leaving False in that case.
            _LicenciaCorrecta = OkLicencia

        End Try

    End Function

    ''' <summary>
    ''' Binds the open usage rows, or all of them when verSesionesFinalizadas is set, newest first
    ''' to a DevExpress grid; errors are shown and give False.
    ''' </summary>
    Function RellenaLicenciasEnUso(grid As DevExpress.XtraGrid.GridControl, Optional verSesionesFinalizadas As Boolean = False) As Boolean
        Try
            Dim Sql As String
            Sql = "SELECT * FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso"

            If verSesionesFinalizadas = True Then
            Else
                Sql &= " WHERE FechaFin IS NULL"
            End If
            Sql &= " ORDER BY Id DESC"


            Dim Dt As DataTable


            Dt = _DB.DataTable(Sql, Nothing)


            grid.DataSource = Dt

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False

        End Try
    End Function


    ''' <summary>
    ''' Fills a ListView with the same query through LV_Rellenar and returns its count; on error it
    ''' shows the error and returns False converted to 0.
    ''' </summary>
    Function RellenaLicenciasEnUso(LV As ListView, Optional verSesionesFinalizadas As Boolean = False) As Long
        Try
            Dim Sql As String
            Sql = "SELECT * FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso"

            If verSesionesFinalizadas = True Then
            Else
                Sql &= " WHERE FechaFin IS NULL"
            End If
            Sql &= " ORDER BY Id DESC"

            Return _DB.LV_Rellenar(LV, Sql)

        Catch ex As Exception
            MostrarError(ex)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Shows the modal license form bound to this instance, then reloads the license row so changes
    ''' made there take effect.
    ''' </summary>
    Function WinPantallaDefinirLicencias() As Boolean
        Try

            Dim Fml As New FrmLicenciasServidor(Me)


            Fml.ShowDialog()

            Return LeerLicencia()

        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Picks a license row for this program whose Version is at least the running major version; no
    ''' ORDER BY is given for when several rows match.
    ''' </summary>
    Private Function DimeRegistro() As DataRow
        Dim Sql As String
        Dim DataRow As DataRow


        Sql = "SELECT * FROM " & PrefijoBaseDatos & "UT_LicenciasServidor WHERE Programa=" & _DB.SQL.PonComillas(Programa) & " AND Version>=" & Version


        DataRow = _DB.DimeDataRow(Sql)
        Return DataRow
    End Function


    ''' <summary>
    ''' Requires the fixed key. The new dates and seats go into the fields first because CalculaHash
    ''' reads the properties, so the hash signs the new values. It then inserts a row tied to the
    ''' current SQL server and version and reloads it; a wrong key throws.
    ''' </summary>
    Friend Function NuevoRegistro(Clave As String, Fecha_Alta As String, Fecha_Baja As String, Numero_Licencias As Integer) As Boolean
        If Clave = "5tr" Then
            _FechaAlta = Fecha_Alta
            _FechaBaja = Fecha_Baja
            _NumeroLicencias = Numero_Licencias

            If _DB.NuevoRegistro(PrefijoBaseDatos & "UT_LicenciasServidor", {"Programa", "FechaAlta", "FechaBaja", "NumeroLicencias", "ServidorSql", "VersionSql", "Hash", "Version"}, {_Programa, Fecha_Alta, Fecha_Baja, Numero_Licencias, _ServidorSql, _VersionSql, CalculaHash("5tr"), _Version}) = True Then
                MsgBox("Registro de licencia creado")
                Return LeerLicencia()
            Else
                Return False
            End If
        Else
            Throw New Exception("Clave incorrecta")
        End If

    End Function
    ''' <summary>
    ''' Deletes a usage row outright, unlike AnularUsuario, which only closes it.
    ''' </summary>
    Friend Function BorrarUsuario(IdUsuario As Integer) As Boolean
        Dim Sql As String
        Sql = "DELETE FROM " & PrefijoBaseDatos & "UT_LicenciasEnUso WHERE Id=" & IdUsuario.ToString
        _DB.EjecutarSql(Sql)


        Return True


    End Function

    ''' <summary>
    ''' Removes every license row for the given program and returns EjecutarSql's result.
    ''' </summary>
    Friend Function BorrarRegistros(Programa As String) As Integer
        Dim Sql As String

        Sql = "DELETE FROM " & PrefijoBaseDatos & "UT_LicenciasServidor WHERE Programa=" & _DB.SQL.PonComillas(Programa)

        Return _DB.EjecutarSql(Sql)


    End Function

    Friend Function BorrarRegistro(IdRegistro As Integer) As Boolean
        Dim Sql As String

        Sql = "DELETE FROM " & PrefijoBaseDatos & "UT_LicenciasServidor WHERE Id=" & IdRegistro.ToString
        _DB.EjecutarSql(Sql)


        Return True


    End Function
    ''' <summary>
    ''' Concatenates Programa, Version, ServidorSql, VersionSql, NumeroLicencias and FechaBaja as
    ''' dd/MM/yyyy (empty when not a date), then hashes them with the key and 20. Editing any of
    ''' these columns without recomputing makes HashEsCorrecto fail; FechaAlta is not covered. Any
    ''' other key returns "".
    ''' </summary>
    Friend Function CalculaHash(Clave As String) As String

        If Clave = "5tr" Then

            Dim FechaB As String

            If IsDate(FechaBaja) Then
                FechaB = Format(CDate(FechaBaja), "dd/MM/yyyy")

            Else
                FechaB = ""
            End If

            Dim Registro As String

            Registro = Programa & Version.ToString & ServidorSql & VersionSql.ToString & NumeroLicencias.ToString & FechaB
            Return Registro.STR_Hash(Clave, 20)
        Else
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Valid only when a hash was stored and equals the recomputed one; any error becomes "Error
    ''' leyendo hash" without the inner exception.
    ''' </summary>
    Function HashEsCorrecto() As Boolean
        Try
            If CalculaHash("5tr") = _Hash And _Hash <> "" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw New Exception("Error leyendo hash")

        End Try

    End Function
    ''' <summary>
    ''' Requires the key and a loaded license (_Id not 0). Fields are updated before CalculaHash so
    ''' the hash covers the new seats, expiry and version; NumVersion 0 keeps the current version.
    ''' It writes the row and then reloads it.
    ''' </summary>
    Function ActualizarRegistroLicenciaServidor(Clave As String, NumLicencias As Integer, FechaDeBaja As Date, Optional NumVersion As Integer = 0) As Boolean

        If Clave = "5tr" And _Id <> 0 Then
            If NumVersion = 0 Then NumVersion = _Version
            _NumeroLicencias = NumLicencias
            ' Same dd/MM/yyyy format CalculaHash and LeerLicencia use, so the hash still matches
            ' after the reload.
            _FechaBaja = Format(FechaDeBaja, "dd/MM/yyyy")
            _Version = NumVersion


            If _DB.Actualizar(PrefijoBaseDatos & "UT_LicenciasServidor", "Id=" & _Id, {"Programa", "FechaAlta", "FechaBaja", "NumeroLicencias", "ServidorSql", "VersionSql", "Hash", "Version"}, {_Programa, _FechaAlta, FechaDeBaja, NumLicencias, _ServidorSql, _VersionSql, CalculaHash("5tr"), NumVersion}) = True Then
                DarMensaje("Licencia actualizada " & _NumeroLicencias & " / " & _FechaBaja)
                Return LeerLicencia()
            Else
                Return False
            End If
        Else
            Throw New Exception("Clave incorrecta:" & Clave & " Id: " & _Id.ToString)
        End If
    End Function

    ''' <summary>
    ''' Clears the license fields, takes the program name and major version from the application and
    ''' the server name and version from the connection, prunes old usage rows, then loads the
    ''' license row. A different SQL server or version throws, which is shown and gives False. An
    ''' expired license or a bad hash zeroes NumeroLicencias so no seats are granted; a valid one
    ''' triggers ComprobarLicenciaCorrecta.
    ''' </summary>
    Private Function LeerLicencia() As Boolean
        Try
            _Id = 0
            _FechaAlta = ""
            _FechaBaja = ""
            _NumeroLicencias = 0
            _Hash = ""

            _Programa = My.Application.Info.ProductName
            _Version = My.Application.Info.Version.Major


            _ServidorSql = _DB.Info.SqlServer_Servidor()
            _VersionSql = _DB.Info.SqlServer_iVersion()

            BorrarLicenciasEnUsoAntiguas(10)

            Dim DatosRegistroLicencia As DataRow
            DatosRegistroLicencia = DimeRegistro()

            If DatosRegistroLicencia Is Nothing = False Then

                Dim ServidorSql_ As String
                Dim VersionSql_ As Integer


                ServidorSql_ = DatosRegistroLicencia("ServidorSql").ToString
                VersionSql_ = _DB.A_Integer(DatosRegistroLicencia("VersionSql"))


                If ServidorSql_ <> _ServidorSql Or VersionSql_ <> _VersionSql Then Throw New Exception("El servidor SQL no coincide con el registrado en la licencia" & vbCrLf & _ServidorSql & " - " & ServidorSql_ & vbCrLf & _VersionSql.ToString & " - " & VersionSql_.ToString)

                _Id = _DB.A_Integer(DatosRegistroLicencia("Id"))
                _FechaAlta = Format(CDate(DatosRegistroLicencia("FechaAlta")), "dd/MM/yyyy")


                ' A missing FechaBaja means no expiry: the far-future default keeps the license
                ' current.
                Dim FechaDeBaja As Date = CDate("12/12/2999")

                If IsDate(DatosRegistroLicencia("FechaBaja")) = True Then
                    FechaDeBaja = CDate(DatosRegistroLicencia("FechaBaja"))
                    _FechaBaja = Format(FechaDeBaja, "dd/MM/yyyy")
                End If


                _NumeroLicencias = _DB.A_Integer(DatosRegistroLicencia("NumeroLicencias"))

                _Hash = DatosRegistroLicencia("Hash").ToString

                If DatosRegistroLicencia("Version") Is Nothing = False Then
                    ' The stored Version replaces the running one, so it is the value CalculaHash
                    ' signs.
                    _Version = _DB.A_Integer(DatosRegistroLicencia("Version"))
                End If

                If FechaDeBaja > Now() Then
                    If HashEsCorrecto() = True Then
                        ComprobarLicenciaCorrecta()
                        Return True
                    Else
                        _NumeroLicencias = 0
                        Return False
                    End If
                Else
                    _NumeroLicencias = 0

                    Return False

                End If
            Else
                ' No license row still returns True, but _Id stays 0, so CrearRegistroUso will
                ' throw "Licencia no activa".
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Converts minutes to seconds (default 3 → 180), ensures the tables exist, then reads the
    ''' license, which may claim a seat and start the timer at once. ComprobarEstructura throws when
    ''' the connection fails, so construction fails too.
    ''' </summary>
    Sub New(DB As __DB, BaseDatos As String, Optional MinutosComprobar As Integer = 3, Optional MostrarUso As Boolean = False, Optional NumMaximoInstancias As Integer = 3, Optional MensajeLicencia As Boolean = False)
        _DB = DB
        _BaseDatos = BaseDatos
        _SegundosComprobar = MinutosComprobar * 60
        _WinMostrarUso = MostrarUso
        _NumeroMaximoInstancias = NumMaximoInstancias
        _MensajeIncrementoLicencia = MensajeLicencia

        ComprobarEstructura()
        LeerLicencia()
    End Sub

    ''' <summary>
    ''' Stops periodic checks and returns one instance; when the count reaches zero,
    ''' IncrementarInstancia closes the row and frees the seat.
    ''' </summary>
    Function Desregistrar() As Boolean
        DestruirTimer()

        If _IdUso > 0 Then
            IncrementarInstancia(_IdUso, -1)
            _IdUso = 0
        End If

        Return True
    End Function
End Class
