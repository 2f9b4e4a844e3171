Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Enviar un correo desde la ventana de correo (FEMail, que se compila en MITEVEX como frmEmail):
' configuración SMTP guardada en Smtp.ini y envío a un servidor SMTP local en 127.0.0.1
Public Class CorreoTests

    Public Sub New()
        FijarCultura()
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
    Public Sub GuardaSmtpYEnviaConCopiasYAdjunto()
        Dim servidor As New ServidorSmtpPrueba
        servidor.Arrancar()
        Dim adjunto As String = Path.Combine(Path.GetTempPath(), "pelvara_adjunto.txt")
        File.WriteAllText(adjunto, "adjunto")
        Try
            ' Primera ventana: configuración SMTP anónima guardada en Smtp.ini
            Using d As New Dialogos(Function(v)
                                        If v.GetType.Name <> "frmEmail" Then Return False
                                        ' Con un servidor ya guardado, la configuración se abre con un clic en "De"
                                        Dialogos.Manejador(v, "Lde_Click")
                                        DirectCast(Dialogos.Ctl(v, "TabC"), TabControl).SelectedIndex = 1
                                        Dialogos.Ctl(v, "TSmtpEmail").Text = "str@prueba.es"
                                        Dialogos.Ctl(v, "TSmtpServidor").Text = "127.0.0.1"
                                        Dialogos.Ctl(v, "TSmtpPuerto").Text = servidor.Puerto.ToString
                                        DirectCast(Dialogos.Ctl(v, "ChSmtpUsarSSL"), CheckBox).Checked = False
                                        DirectCast(Dialogos.Ctl(v, "ChSmtpIdAnonimo"), CheckBox).Checked = True
                                        Dialogos.Pulsar(v, "BSmtpGuardar")
                                        Dialogos.Pulsar(v, "TSB_Cancelar")
                                        Return True
                                    End Function)
                Assert.True(MITEVEX.Util.FormEnviarEmail())
                Assert.True(d.Errores = "", d.Errores)
            End Using
            ' Segunda ventana: lee Smtp.ini y envía
            Dim servidorLeido As String = "", enviado As DialogResult
            Using d As New Dialogos(Function(v)
                                        If v.GetType.Name <> "frmEmail" Then Return False
                                        servidorLeido = Dialogos.Ctl(v, "TSmtpServidor").Text & ":" & Dialogos.Ctl(v, "TSmtpPuerto").Text
                                        Dialogos.Pulsar(v, "TSB_Enviar")
                                        enviado = v.DialogResult
                                        Return True
                                    End Function)
                Assert.True(MITEVEX.Util.FormEnviarEmail(Para:="ana@prueba.es", CC:="copia@prueba.es", CCO:="oculta@prueba.es",
                                                         Asunto:="Listado de barras", Archivos:=adjunto, Cuerpo:="Adjunto el listado"))
                Assert.True(d.Errores = "", servidorLeido & " " & servidor.Puerto & d.Errores)
            End Using
            Assert.Equal("127.0.0.1:" & servidor.Puerto, servidorLeido)
            Assert.Equal(DialogResult.OK, enviado)
            Dim limite As Date = Now.AddSeconds(10)
            Do While servidor.Mensajes.Count < 1 AndAlso Now < limite
                Thread.Sleep(50)
            Loop
            Assert.Equal(1, servidor.Mensajes.Count)
            Assert.Equal({"ana@prueba.es", "copia@prueba.es", "oculta@prueba.es"}, servidor.Mensajes(0).Key.OrderBy(Function(x) x).ToArray)
            Dim datos As String = servidor.Mensajes(0).Value
            Assert.Contains("Listado de barras", datos)
            Assert.Contains("pelvara_adjunto.txt", datos)
            Assert.Contains("str@prueba.es", datos)
            Assert.DoesNotContain("oculta@prueba.es", datos)
        Finally
            servidor.Escucha.Stop()
        End Try
    End Sub

End Class
