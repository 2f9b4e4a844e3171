' Sustituto (stand-in) del servicio web STR (WS_StrDatos, SOAP 1.1): programa de consola que escucha
' sólo en 127.0.0.1 y atiende los métodos que llaman las partes (proxy WS_STR de PelvaRa/EVROLIN).
' Las consultas se ejecutan de verdad sobre un archivo SQLite local; licencias, correo y registro de
' uso se rechazan siempre.
'
' Uso: WsStr.exe <archivo.sqlite> [puerto]
'      (puerto por defecto 8731; dirección del servicio http://127.0.0.1:<puerto>/ws/ws_strDatos.asmx)

Module Programa

    Public Const PuertoPorDefecto As Integer = 8731

    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 OrElse args(0) = "" Then
            Console.Error.WriteLine("Uso: WsStr.exe <archivo.sqlite> [puerto]   (puerto por defecto " & PuertoPorDefecto & ")")
            Return 1
        End If

        Dim archivo As String = IO.Path.GetFullPath(args(0))
        Dim puerto As Integer = PuertoPorDefecto
        If args.Length > 1 AndAlso Not Integer.TryParse(args(1), puerto) Then
            Console.Error.WriteLine("Puerto no válido: " & args(1))
            Return 1
        End If

        Dim servicio As New WS_StrDatos(archivo)
        Dim servidor As New ServidorSoap(servicio, puerto)
        Try
            servidor.Iniciar()
        Catch ex As Exception
            Console.Error.WriteLine("No se pudo escuchar en el puerto " & puerto & ": " & ex.Message)
            Return 2
        End Try
        Console.WriteLine("WS_StrDatos (sustituto) escuchando en " & servidor.Direccion & "  base de datos: " & archivo)
        servidor.Atender()
        Return 0
    End Function

End Module
