''' <summary>
''' Arranca una sola vez, dentro del proceso de pruebas, el sustituto del servicio web STR (stubs/WsStr) sobre
''' un archivo SQLite temporal, en un puerto libre de 127.0.0.1, y apunta a él el proxy
''' EVROLIN.WS_STR.WS_StrDatos (ajuste StrLib_WS_STR_WS_StrDatos de EVROLIN). El sustituto rechaza toda
''' petición de licencias.
''' </summary>
Friend Module ServicioPrueba
    Friend Const AjusteDireccion As String = "StrLib_WS_STR_WS_StrDatos"

    Private _direccion As String
    Private ReadOnly _bloqueo As New Object

    Friend ReadOnly Property Direccion As String
        Get
            SyncLock _bloqueo
                If _direccion Is Nothing Then Iniciar()
                Return _direccion
            End SyncLock
        End Get
    End Property

    ''' <summary>Los ajustes de EVROLIN, de donde cada nuevo proxy WS_StrDatos toma su dirección.</summary>
    Friend Function AjustesProxy() As Configuration.ApplicationSettingsBase
        Dim t As Type = GetType(EVROLIN.WS_STR.WS_StrDatos).Assembly.GetType("EVROLIN.My.MySettings")
        Return CType(t.GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
    End Function

    ''' <summary>Un puerto de 127.0.0.1 donde no escucha nadie.</summary>
    Friend Function PuertoLibre() As Integer
        Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libre.Start()
        Dim puerto As Integer = CType(libre.LocalEndpoint, Net.IPEndPoint).Port
        libre.Stop()
        Return puerto
    End Function

    Private Sub Iniciar()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "zalmelix_pruebas")
        IO.Directory.CreateDirectory(carpeta)
        Dim archivo As String = IO.Path.Combine(carpeta, "ws_str.sqlite")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        '
        Dim servidor As New WsStr.ServidorSoap(New WsStr.WS_StrDatos(archivo), PuertoLibre())
        servidor.Iniciar()
        Task.Run(AddressOf servidor.Atender)
        _direccion = servidor.Direccion
        AjustesProxy()(AjusteDireccion) = _direccion
    End Sub
End Module
