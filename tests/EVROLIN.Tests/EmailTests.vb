Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Prueba de __Email contra un servidor SMTP local en 127.0.0.1 que recibe los mensajes
Public Class EmailTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    ''' <summary>Servidor SMTP mínimo de la prueba: acepta todo y guarda destinatarios y datos de cada mensaje.</summary>
    Private Class ServidorSmtpPrueba
        Public ReadOnly Escucha As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Mensajes As New List(Of KeyValuePair(Of List(Of String), String))

        Public ReadOnly Property Puerto As Integer
            Get
                Return CType(Escucha.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Public Sub Arrancar()
            Escucha.Start()
            Dim hilo As New Thread(AddressOf Atender) With {.IsBackground = True}
            hilo.Start()
        End Sub

        Private Sub Atender()
            Try
                Do
                    Using cliente As TcpClient = Escucha.AcceptTcpClient(), flujo As NetworkStream = cliente.GetStream()
                        Dim lector As New StreamReader(flujo)
                        Dim escritor As New StreamWriter(flujo) With {.AutoFlush = True, .NewLine = vbCrLf}
                        escritor.WriteLine("220 prueba")
                        Dim destinatarios As New List(Of String)
                        Do
                            Dim linea As String = lector.ReadLine()
                            If linea Is Nothing Then Exit Do
                            Dim orden As String = linea.ToUpper
                            If orden.StartsWith("RCPT TO:") Then destinatarios.Add(linea.Substring(8).Trim("<"c, ">"c, " "c))
                            If orden = "DATA" Then
                                escritor.WriteLine("354 adelante")
                                Dim datos As New Text.StringBuilder
                                Do
                                    linea = lector.ReadLine()
                                    If linea Is Nothing OrElse linea = "." Then Exit Do
                                    datos.AppendLine(linea)
                                Loop
                                SyncLock Mensajes
                                    Mensajes.Add(New KeyValuePair(Of List(Of String), String)(destinatarios, datos.ToString))
                                End SyncLock
                                destinatarios = New List(Of String)
                                escritor.WriteLine("250 recibido")
                            ElseIf orden = "QUIT" Then
                                escritor.WriteLine("221 adios")
                                Exit Do
                            Else
                                escritor.WriteLine("250 ok")
                            End If
                        Loop
                    End Using
                Loop
            Catch ex As Exception
                ' Servidor parado
            End Try
        End Sub
    End Class

    <Fact>
    Public Sub Enviar_UnCorreoPorDestinatarioConCopiasHtmlYAdjunto()
        Dim servidor As New ServidorSmtpPrueba
        servidor.Arrancar()
        Try
            ' La configuración se guarda en Smtp.ini y se lee al crear el objeto
            Assert.True(__Email.__GuardarConfiguracionSmtp("str@prueba.es", "127.0.0.1", servidor.Puerto, False, "usuario", "clave1", False))
            Dim leido As New __Email()
            Assert.Equal("usuario", leido.SmtpUsuario)
            Assert.Equal("clave1", leido.SmtpPassword)
            Assert.True(__Email.__GuardarConfiguracionSmtp("str@prueba.es", "127.0.0.1", servidor.Puerto, True, "", "", False))
            Dim correo As New __Email()
            Assert.Equal("127.0.0.1", correo.SmtpServidor)
            Assert.Equal(servidor.Puerto, correo.SmtpPuerto)
            Assert.True(correo.SmtpAnonimo)

            Dim adjunto As String = Path.Combine(Path.GetTempPath(), "evrolin_adjunto.txt")
            File.WriteAllText(adjunto, "adjunto")
            Assert.True(correo.Enviar("ana@prueba.es;luis@prueba.es", "Asunto de prueba", "<b>Hola</b>",
                                      CC:="copia@prueba.es", CCO:="oculta@prueba.es", archivosAdjuntos:=adjunto,
                                      esHtml:=True, enviarUnCorreoACadaDestinatario:=True))

            Dim limite As Date = Now.AddSeconds(10)
            Do While servidor.Mensajes.Count < 2 AndAlso Now < limite
                Thread.Sleep(50)
            Loop
            Assert.Equal(2, servidor.Mensajes.Count)
            Assert.Equal({"ana@prueba.es", "copia@prueba.es", "oculta@prueba.es"}, servidor.Mensajes(0).Key.OrderBy(Function(d) d).ToArray)
            Assert.Contains("luis@prueba.es", servidor.Mensajes(1).Key)
            Dim datos As String = servidor.Mensajes(0).Value
            Assert.Contains("text/html", datos)
            Assert.Contains("evrolin_adjunto.txt", datos)
            Assert.DoesNotContain("oculta@prueba.es", datos)
        Finally
            servidor.Escucha.Stop()
        End Try
    End Sub

End Class
