Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports TcpIp = PelvaRa.Utils.TcpIp

' Herramientas TCP/IP (Utils.TcpIp) en 127.0.0.1: agente que escucha y responde, cliente que envía,
' servidor de sockets con sus eventos
Public Class TcpIpTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the culture is fixed again before every test
    ''' runs.
    ''' </summary>
    Public Sub New()
        FijarCultura()
    End Sub

    ''' <summary>
    ''' Binding to port 0 makes the operating system pick an unused loopback port. The listener is
    ''' stopped before returning, so the port is free for the code under test to bind.
    ''' </summary>
    Private Shared Function PuertoLibre() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    ''' <summary>
    ''' Polls the condition every 10 ms and pumps this thread's message queue, so handlers posted
    ''' there can run. On timeout it returns without failing, and the caller's next assertion
    ''' reports the problem.
    ''' </summary>
    Private Shared Sub Esperar(hasta As Func(Of Boolean), Optional segundos As Integer = 10)
        Dim fin As Date = Now.AddSeconds(segundos)
        While Not hasta() AndAlso Now < fin
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ' El agente graba cada bloque en su archivo y contesta; el cliente envía con códigos @<nn> y espera
    <Fact>
    Public Sub AgenteRecibeGrabaYContestaAlCliente()
        Dim puerto As Integer = PuertoLibre()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "pelvara_agente.txt")
        ' An old file from an earlier run would break the StartsWith check on the file contents.
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Dim agente As New TcpIp.AgenteEscucha
        Dim recibido As String = Nothing
        ' The handler is attached before listening starts, so no received block is missed.
        AddHandler agente.TextoRecibido, Sub(t) recibido = t
        Dim err As String = ""
        ' On failure, err holds the reason, and Assert.True shows it as the message.
        Assert.True(agente.IniciarEscucha("127.0.0.1", puerto, archivo, "RECIBIDO", 5, err), err)
        Try
            Dim respuesta As String = "", cliente As String = "", errCliente As String = "", fin As Boolean
            ' With "@<" and ">" as delimiters, "@<13>" is a code: "HOLA@<13>" reaches the agent as
            ' "HOLA" followed by Chr(13), as checked below.
            Assert.True(TcpIp.ClienteTcp.sh_EnviarDatos("CAJA1", "127.0.0.1", puerto, "HOLA@<13>", 3, "@<", ">", respuesta, cliente, errCliente, fin))
            Assert.True(fin)
            Assert.Equal("RECIBIDO", respuesta)
            Assert.Equal("CAJA1", cliente)
            ' The TextoRecibido event can fire after the client call returns, so the test waits
            ' for it.
            Esperar(Function() recibido IsNot Nothing)
            Assert.Equal("HOLA" & vbCr, recibido)
            Assert.StartsWith("HOLA" & vbCr, IO.File.ReadAllText(archivo))
        Finally
            ' Stopping in Finally releases the port even when an assertion above fails.
            Assert.True(agente.DetenerEscucha())
        End Try
    End Sub

    ' El cliente cambia [CR] y los demás nombres de control, y HEX:: envía bytes
    <Fact>
    Public Sub ClienteEnviaNombresDeControlYHexadecimal()
        ' A plain TcpListener stands in as the server, so the exact bytes each client sends can be
        ' compared.
        Dim servidor As New TcpListener(IPAddress.Loopback, 0)
        servidor.Start()
        Dim puerto As Integer = CType(servidor.LocalEndpoint, IPEndPoint).Port
        Dim recibidos As New List(Of Byte())
        ' Exactly two connections are accepted, in order, and answered "ACK1" then "ACK2". Each
        ' message must arrive in a single Receive of at most 100 bytes.
        Dim hilo As New Thread(Sub()
                                   For i As Integer = 1 To 2
                                       Using s As Socket = servidor.AcceptSocket()
                                           Dim b(99) As Byte
                                           Dim n As Integer = s.Receive(b)
                                           recibidos.Add(b.Take(n).ToArray)
                                           s.Send(Text.Encoding.ASCII.GetBytes("ACK" & i))
                                           Thread.Sleep(200)
                                       End Using
                                   Next
                               End Sub) With {.IsBackground = True}
        ' As a background thread, it cannot keep the test process alive if a client never
        ' connects.
        hilo.Start()
        Try
            Dim c As New TcpIp.ClienteTcp
            ' The control names map to bytes: [STX] to 2, [TAB] to 9 and [CR] to 13. So
            ' "[STX]A[TAB]B[CR]" becomes 2, 65, 9, 66, 13.
            Assert.True(c.EnviarDatos("T1", "127.0.0.1", puerto, "[STX]A[TAB]B[CR]", 3, "", "", True))
            ' EnviarDatos returns before the reply arrives, so the test polls Finalizado before
            ' reading Respuesta.
            Esperar(Function() c.Finalizado)
            Assert.Equal("ACK1", c.Respuesta)
            Dim c2 As New TcpIp.ClienteTcp
            ' After the HEX:: prefix, each space-separated 0x value is sent as one byte: 2, 65, 3.
            Assert.True(c2.EnviarDatos("T2", "127.0.0.1", puerto, "HEX::0x02 0x41 0x03", 3))
            Esperar(Function() c2.Finalizado)
            Assert.Equal("ACK2", c2.Respuesta)
            ' The list is filled on the server thread, so the test joins it before reading.
            hilo.Join(5000)
            Assert.Equal(New Byte() {2, 65, 9, 66, 13}, recibidos(0))
            Assert.Equal(New Byte() {2, 65, 3}, recibidos(1))
        Finally
            servidor.Stop()
        End Try
    End Sub

    ' Errores: sin IP, sin puerto o sin archivo el agente no arranca; sin servidor el cliente lo dice
    <Fact>
    Public Sub ErroresDeAgenteYCliente()
        Dim agente As New TcpIp.AgenteEscucha
        Dim err As String = ""
        ' Each call leaves out one field, and the expected message shows the order of the checks:
        ' IP, then port, then file.
        Assert.False(agente.IniciarEscucha("", 1234, "x.txt", "", 5, err))
        Assert.Equal("No se ha indicado la dirección IP", err)
        Assert.False(agente.IniciarEscucha("127.0.0.1", 0, "x.txt", "", 5, err))
        Assert.Equal("No se ha indicado el número de puerto", err)
        Assert.False(agente.IniciarEscucha("127.0.0.1", 1234, "", "", 5, err))
        Assert.Equal("No se ha indicado el nombre del archivo", err)

        Dim respuesta As String = "", cliente As String = "", errCliente As String = "", fin As Boolean
        ' No one listens on a port that was just freed, so the connection fails. The call still
        ' sets fin, and errCliente carries the message.
        TcpIp.ClienteTcp.sh_EnviarDatos("C", "127.0.0.1", PuertoLibre(), "HOLA", 1, "@<", ">", respuesta, cliente, errCliente, fin)
        Assert.True(fin)
        Assert.Contains("Error en la conexión", errCliente)
        ' Unlike the shared method, the instance method throws when the IP is empty.
        Assert.Throws(Of Exception)(Function() New TcpIp.ClienteTcp().EnviarDatos("C", "", 1, "HOLA", 1))
    End Sub

    ' Servidor de sockets y cliente con sus eventos
    <Fact>
    Public Sub ServidorYClienteConEventos()
        Dim servidor As New TcpIp.WinSockServer With {.PuertoDeEscucha = PuertoLibre()}
        Dim conectado As EndPoint = Nothing, datosDe As EndPoint = Nothing, terminado As EndPoint = Nothing
        ' Each event passes the remote client's endpoint, which is the key for the connection.
        AddHandler servidor.NuevaConexion, Sub(id) conectado = id
        AddHandler servidor.DatosRecibidos, Sub(id) datosDe = id
        AddHandler servidor.ConexionTerminada, Sub(id) terminado = id
        servidor.Escuchar()
        Dim cliente As New TcpIp.Cliente With {.IPDelHost = "127.0.0.1", .PuertoDelHost = servidor.PuertoDeEscucha}
        Dim llegado As String = ""
        AddHandler cliente.DatosRecibidos, Sub(t) llegado &= t
        Try
            cliente.Conectar()
            Esperar(Function() conectado IsNot Nothing)
            cliente.EnviarDatos("PEDIDO 12")
            Esperar(Function() datosDe IsNot Nothing)
            ' The endpoint from DatosRecibidos selects which client's data ObtenerDatos returns.
            Assert.Equal("PEDIDO 12", servidor.ObtenerDatos(CType(datosDe, IPEndPoint)))
            servidor.EnviarDatos("SERVIDO")
            ' Appending covers the reply arriving in several pieces.
            Esperar(Function() llegado = "SERVIDO")
            Assert.Equal("SERVIDO", llegado)
            ' El cliente se desconecta: el servidor da la conexión por terminada
            cliente.Desconectar()
            Esperar(Function() terminado IsNot Nothing)
            ' The same endpoint identifies the connection from connect to close.
            Assert.Equal(conectado, terminado)
        Finally
            ' El hilo que acepta conexiones no tiene fin: se aborta para que acabe el proceso de pruebas
            Dim hilo = CType(GetType(TcpIp.WinSockServer).GetField("tcpThd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(servidor), Thread)
            ' The private field name tcpThd is read by reflection, so renaming it breaks this
            ' test.
            hilo.Abort()
        End Try
    End Sub

End Class
