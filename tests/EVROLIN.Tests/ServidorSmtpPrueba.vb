Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Servidor SMTP mínimo de la prueba: acepta todo y guarda destinatarios y datos de cada mensaje.</summary>
Friend Class ServidorSmtpPrueba
    ''' <summary>
    ''' Port 0 lets the system choose a port. Puerto reads the real one from LocalEndpoint, which is
    ''' meaningful once Arrancar has started the listener.
    ''' </summary>
    Public ReadOnly Escucha As New TcpListener(IPAddress.Loopback, 0)
    ''' <summary>
    ''' Each entry pairs the RCPT TO addresses with the DATA text of one message, in arrival order.
    ''' Additions are locked because they come from the listening thread.
    ''' </summary>
    Public ReadOnly Mensajes As New List(Of KeyValuePair(Of List(Of String), String))

    Public ReadOnly Property Puerto As Integer
        Get
            Return CType(Escucha.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Arrancar()
        Escucha.Start()
        ' A background thread, so the AcceptTcpClient call blocked in it does not keep the test
        ' process alive.
        Dim hilo As New Thread(AddressOf Atender) With {.IsBackground = True}
        hilo.Start()
    End Sub

    ''' <summary>
    ''' Clients are served one at a time: the next connection is accepted only after the current
    ''' session ends.
    ''' </summary>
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
                                ' A line holding only "." ends the message text and is not stored.
                                If linea Is Nothing OrElse linea = "." Then Exit Do
                                datos.AppendLine(linea)
                            Loop
                            SyncLock Mensajes
                                Mensajes.Add(New KeyValuePair(Of List(Of String), String)(destinatarios, datos.ToString))
                            End SyncLock
                            ' A new list, so a second message in the same session does not share
                            ' the first one's recipients.
                            destinatarios = New List(Of String)
                            escritor.WriteLine("250 recibido")
                        ElseIf orden = "QUIT" Then
                            escritor.WriteLine("221 adios")
                            Exit Do
                        Else
                            ' Every other command, such as the greeting or MAIL FROM, gets 250 so
                            ' the client keeps going.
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
