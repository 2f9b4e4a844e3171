' Reports application usage to a web service and provides four TCP helpers. AgenteEscucha polls a
' listener from a Windows Forms timer and gives each pending connection its own worker thread.
' That worker reads one block, appends it to a file, shows it in a list box, raises an event and
' can then send a shared reply. ClienteTcp sends one message on a background thread and gathers
' any reply; its shared wrapper waits for that thread. WinSockServer keeps one read thread per
' client in a Hashtable keyed by remote endpoint, and Cliente is a single connection with its own
' read thread.
Imports System.Windows.Forms
Imports TallaVik

Public Class Utils

    ''' <summary>
    ''' Returns True only when the network is available and the service call itself returns True.
    ''' Any exception, including one from the service, yields False with no detail, and the
    ''' service's RespError text is not passed back. A version or revision of 0 is replaced by the
    ''' running application's Major or Minor version, so an explicit 0 can never be sent.
    ''' </summary>
    Public Shared Function RegistroUsoAplicacion(programa As String, producto As String, Optional version As Integer = 0, Optional revision As Integer = 0) As Boolean
        Try
            If My.Computer.Network.IsAvailable Then
                Dim ServicioDatos As New EVROLIN.WS_STR.WS_StrDatos
                Dim RespError As String = ""
                Dim Usuario As String = My.User.Name
                ' An empty user name is sent as "." instead.
                If Usuario = "" Then Usuario = "."
                If version = 0 Then version = My.Application.Info.Version.Major
                If revision = 0 Then revision = My.Application.Info.Version.Minor

                If ServicioDatos.STRDB_RegistrarUsoAplicacion(programa, producto, version, revision, EVROLIN.Sistema.ClaveEquipo, My.Computer.Name, Usuario, RespError) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Class __Credenciales
        Implements System.Net.ICredentialsByHost

        Public Property Usuario As String
        Public Property Password As String

        ''' <summary>
        ''' Ignores host, port and authentication type and returns a new credential built from the
        ''' two stored properties.
        ''' </summary>
        Public Function GetCredential(host As String, port As Integer, authenticationType As String) As System.Net.NetworkCredential Implements System.Net.ICredentialsByHost.GetCredential
            Dim Credencial As New System.Net.NetworkCredential
            Credencial.UserName = Usuario
            Credencial.Password = Password
            Return Credencial
        End Function
    End Class

    Public Class TcpIp
        ''' <summary>
        ''' IniciarEscucha must run first, because it creates the listener and the timer that
        ''' DetenerEscucha and Reloj_Tick use. ActiveThreads counts live workers: Reloj_Tick
        ''' increments it after starting a worker and ProcessRequest decrements it on exit.
        ''' </summary>
        Public Class AgenteEscucha
            Private mvarNumeroMaximoSubprocesos As Integer
            ''' <summary>
            ''' Changed only through Interlocked, but read without it in Reloj_Tick.
            ''' </summary>
            Private ActiveThreads As Integer
            Private mvarDireccionIp As String
            Private mvarPuerto As Integer
            Private mvarEscuchaIniciada As Boolean
            Private mvarArchivoDestino As String

            ''' <summary>
            ''' A Windows Forms timer, so Tick runs on the message loop of the thread that called
            ''' IniciarEscucha; that thread needs a running message loop. The interval is left at
            ''' the default of 100 ms.
            ''' </summary>
            Private Reloj As Timer
            Private StopListener As Boolean
            Private StrListener As System.Net.Sockets.TcpListener
            ''' <summary>
            ''' Optional; when set, every received block is appended to it and selected.
            ''' </summary>
            Public Lista As ListBox
            Public Event TextoRecibido(Texto As String)
            Public Property NoCerrarSocket As Boolean
            ''' <summary>
            ''' Shared by all workers after they read. Empty makes a worker keep waiting, "NULL"
            ''' closes without a reply, and any other text is sent once.
            ''' </summary>
            Public Property Respuesta As String
            Private ReadOnly Property ArchivoDestino As String
                Get
                    Return mvarArchivoDestino
                End Get
            End Property

            Public ReadOnly Property EscuchaIniciada As Boolean
                Get
                    Return mvarEscuchaIniciada
                End Get
            End Property

            Public ReadOnly Property NumeroMaximoSubprocesos As Integer
                Get
                    Return mvarNumeroMaximoSubprocesos
                End Get
            End Property

            Public ReadOnly Property DireccionIp As String
                Get
                    Return mvarDireccionIp
                End Get
            End Property

            Public ReadOnly Property Puerto As Integer
                Get
                    Return mvarPuerto
                End Get
            End Property

            ''' <summary>
            ''' Checks the IP, then the port, then the file; the first one missing sets RespError
            ''' and returns False. A NumeroMaxSubprocesos of 0 or less keeps the previous limit,
            ''' which is 0 on a first call, so the check below fails and False is returned with
            ''' RespError left empty. Errors such as an unparsable address or a port in use show a
            ''' MsgBox and return False without setting RespError.
            ''' </summary>
            Public Function IniciarEscucha(IP As String, NumeroPuerto As Integer, Archivo As String, Optional RespuestaEnCadaLectura As String = "", Optional NumeroMaxSubprocesos As Integer = 5, Optional ByRef RespError As String = "") As Boolean
                Try
                    If IP <> "" Then
                        mvarDireccionIp = IP
                    Else
                        RespError = "No se ha indicado la dirección IP"
                        Return False
                    End If

                    If NumeroPuerto > 0 Then
                        mvarPuerto = NumeroPuerto
                    Else
                        RespError = "No se ha indicado el número de puerto"
                        Return False
                    End If

                    If NumeroMaxSubprocesos > 0 Then
                        mvarNumeroMaximoSubprocesos = NumeroMaxSubprocesos
                    End If

                    If Archivo <> "" Then
                        mvarArchivoDestino = Archivo
                    Else
                        RespError = "No se ha indicado el nombre del archivo"
                        Return False
                    End If

                    If mvarDireccionIp <> "" And mvarPuerto > 0 And mvarArchivoDestino <> "" And mvarNumeroMaximoSubprocesos > 0 Then
                        Respuesta = RespuestaEnCadaLectura

                        StopListener = False
                        ' IPAddress.Parse accepts only a literal address; a host name throws and
                        ' lands in the Catch.
                        StrListener = New System.Net.Sockets.TcpListener(Net.IPAddress.Parse(mvarDireccionIp), mvarPuerto)
                        StrListener.Start()

                        ' Created on the calling thread, which ties Tick to that thread's message
                        ' loop.
                        Reloj = New Timer
                        AddHandler Reloj.Tick, AddressOf Me.Reloj_Tick
                        Reloj.Enabled = True
                        Reloj.Start()

                        mvarEscuchaIniciada = True
                        Return mvarEscuchaIniciada
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Called before IniciarEscucha, Reloj is Nothing, so this returns False with the
            ''' exception text in RespError. Setting StopListener ends the read loop of workers
            ''' still waiting, and clearing mvarEscuchaIniciada ends their reply wait.
            ''' </summary>
            Public Function DetenerEscucha(Optional ByRef RespError As String = "") As Boolean
                Try
                    StopListener = True
                    Reloj.Stop()
                    Reloj.Enabled = False
                    StrListener.Stop()
                    Reloj.Dispose()
                    mvarEscuchaIniciada = False
                    Return True
                Catch ex As Exception
                    RespError = ex.ToString
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Runs on a worker thread started by Reloj_Tick. It accepts one connection and spins
            ''' until bytes are buffered. It then reads only what is available at that moment,
            ''' handles it once and leaves the read loop. Later data on the same connection is not
            ''' read here. It then waits for Respuesta before closing.
            ''' </summary>
            Protected Sub ProcessRequest()
                If mvarEscuchaIniciada = False Then Exit Sub

                Dim MiSubproceso As System.Threading.Thread = System.Threading.Thread.CurrentThread
                Dim NewSocket As System.Net.Sockets.Socket
                Dim Buff() As Byte
                Dim BytesRecibidos As Integer
                Dim TextoLeido As String

                ' Blocks until a client connects; Reloj_Tick starts a worker only after Pending
                ' reported a waiting connection.
                NewSocket = StrListener.AcceptSocket()

                Try
                While StopListener = False
                    If NewSocket.Available > 0 Then
                        ' The buffer is sized to exactly what is buffered now. For example, 12
                        ' available bytes give Buff(0 To 11), and bytes that arrive afterwards are
                        ' left unread.
                        ReDim Buff(0 To NewSocket.Available - 1)
                        BytesRecibidos = NewSocket.Receive(Buff, Buff.Length, System.Net.Sockets.SocketFlags.None)

                        SyncLock (MiSubproceso)
                            ' Decoded with Encoding.Default, the same encoding used for the reply.
                            TextoLeido = System.Text.Encoding.Default.GetString(Buff)

                            If mvarArchivoDestino <> "" Then
                                Try
                                    ' A failed write is swallowed, so the list box update and the
                                    ' event still happen.
                                    EVROLIN.Sistema.Archivo.GrabarTexto(mvarArchivoDestino, TextoLeido, True, Nothing)
                                Catch ex As Exception

                                End Try
                            End If

                            If Not Lista Is Nothing Then
                                ' Inserting at Count appends, and selecting the last index keeps
                                ' the newest block visible.
                                Dim Mostrar As New MethodInvoker(Sub()
                                                                     Lista.Items.Insert(Lista.Items.Count, TextoLeido)
                                                                     Lista.SelectedIndex = Lista.Items.Count - 1
                                                                 End Sub)
                                ' Without a window handle there is no UI thread to invoke on.
                                If Lista.InvokeRequired Then Lista.Invoke(Mostrar) Else Mostrar()
                            End If

                            ' Raised on the worker thread, so handlers that touch controls must
                            ' marshal the call themselves.
                            RaiseEvent TextoRecibido(TextoLeido)

                        End SyncLock

                        Exit While
                    Else
                        ' The loop spins without sleeping until data arrives, the socket reports
                        ' it is not connected, or StopListener is set.
                        Application.DoEvents()
                        If NewSocket.Connected = False Then
                            ' A client that disconnects without sending ends only the read
                            ' loop of this worker.
                            Exit While
                        End If
                    End If
                End While

                ' Entered even after a disconnect or stop. It spins while listening is active, so
                ' a worker with an empty Respuesta waits until Respuesta is set or DetenerEscucha
                ' clears mvarEscuchaIniciada.
                While mvarEscuchaIniciada

                    Application.DoEvents()

                    If Respuesta <> "" Then
                        If Respuesta = "NULL" Then
                            Exit While
                        Else
                            Dim Trama As String = Respuesta

                            ' The allocated array is replaced by the GetBytes result on the next
                            ' line, so the sent length follows the encoding rather than the
                            ' character count.
                            Dim bytes() As Byte = New Byte(Trama.Length - 1) {}
                            bytes = System.Text.Encoding.Default.GetBytes(Trama.ToCharArray())
                            NewSocket.Send(bytes, bytes.Length, System.Net.Sockets.SocketFlags.None)
                        End If

                        Exit While
                    End If

                End While
                Catch ex As System.Net.Sockets.SocketException

                End Try

                ' When True, the socket is left open after the worker ends, and this code keeps no
                ' reference to it.
                If NoCerrarSocket Then

                Else
                    NewSocket.Close()
                End If

                ' Pairs with the Increment in Reloj_Tick. It is also reached after a
                ' SocketException, because only that type is caught above.
                System.Threading.Interlocked.Decrement(ActiveThreads)
            End Sub

            ''' <summary>
            ''' Runs on the UI thread and returns at once when no connection is pending. The timer
            ''' is disabled while a worker is started and enabled again on both exits, but an
            ''' exception before re-enabling leaves it disabled. Starting a worker is enough to take
            ''' the connection, because the worker makes the blocking AcceptSocket call.
            ''' </summary>
            Private Sub Reloj_Tick(sender As Object, e As EventArgs)

                Try
                    If StrListener.Pending = False Then
                        Exit Sub
                    End If

                    Reloj.Enabled = False

                    ' Uses > rather than >=, so one worker more than the limit can run. With a
                    ' limit of 5: ActiveThreads 5 gives 5 > 5 False, a worker starts and the count
                    ' becomes 6; at 6, ticks are refused until a worker ends.
                    If ActiveThreads > mvarNumeroMaximoSubprocesos Then
                        Reloj.Enabled = True
                        Exit Sub
                    End If

                    Dim StartRequest As System.Threading.ThreadStart = New System.Threading.ThreadStart(AddressOf ProcessRequest)
                    Dim Subproceso As System.Threading.Thread = New System.Threading.Thread(StartRequest)
                    Subproceso.Start()

                    System.Threading.Interlocked.Increment(ActiveThreads)
                    Reloj.Enabled = True

                Catch ex As Exception

                End Try
            End Sub
        End Class

        ''' <summary>
        ''' EnviarDatos stores the message and starts StartClient on a new thread. StartClient
        ''' connects, sends, waits up to _SegundosEsperaResp for data, reads what is buffered and
        ''' sets _Finalizado in its Finally. Callers poll Finalizado and then read Respuesta,
        ''' RespuestaCliente and RespuestaError.
        ''' </summary>
        Public Class ClienteTcp
            Private mvarEnviandoMensaje As Boolean
            Private _IpDestino As String
            Private _PuertoDestino As Integer
            Private _Mensaje As String
            Private _SegundosEsperaResp As Integer
            Private _Finalizado As Boolean
            Private _Respuesta As String
            Private _RespuestaCliente As String
            Private _RespuestaError As String

            ''' <summary>
            ''' Waits, pumping messages, up to Max(2 × SegundosEsperaRespuesta, 2) seconds: 10 gives
            ''' 20 s and 0 gives 2 s. The ByRef Finalizado is True only if the worker finished in
            ''' time. The return value is EnviarDatos's result, which is True even when the
            ''' connection later fails. An empty message starts no thread, so this waits the full
            ''' time and reports Finalizado False. An empty IP throws out of here.
            ''' </summary>
            Public Shared Function sh_EnviarDatos(NombreCliente As String, DireccionIpDestino As String, NumeroPuertoDestino As Integer, MensajeAEnviar As String, SegundosEsperaRespuesta As Integer, Optional CadenaInicioCaracteresEspeciales As String = "@<", Optional CadenaFin As String = ">", Optional ByRef Respuesta As String = "", Optional ByRef RespCliente As String = "", Optional ByRef RespError As String = "", Optional ByRef Finalizado As Boolean = False) As Boolean
                Dim ClienteTcp As New ClienteTcp
                Dim RespEnvio As Boolean
                RespEnvio = ClienteTcp.EnviarDatos(NombreCliente, DireccionIpDestino, NumeroPuertoDestino, MensajeAEnviar, SegundosEsperaRespuesta, CadenaInicioCaracteresEspeciales, CadenaFin, False)

                Dim FechaRecepcion As Date = Now

                Finalizado = True
                While ClienteTcp.Finalizado = False
                    Application.DoEvents()
                    ' DateDiff in seconds counts second boundaries crossed; Abs keeps a clock
                    ' moved backwards from extending the wait.
                    If Math.Abs(DateDiff(DateInterval.Second, FechaRecepcion, Now)) > Math.Max(SegundosEsperaRespuesta * 2, 2) Then
                        Finalizado = False
                        Exit While
                    End If
                End While

                Respuesta = ClienteTcp.Respuesta
                RespCliente = ClienteTcp.RespuestaCliente
                RespError = ClienteTcp.RespuestaError

                Return RespEnvio
            End Function

            Public ReadOnly Property Finalizado As Boolean
                Get
                    Return _Finalizado
                End Get
            End Property

            Public ReadOnly Property Respuesta As String
                Get
                    Return _Respuesta
                End Get
            End Property

            Public ReadOnly Property RespuestaCliente As String
                Get
                    Return _RespuestaCliente
                End Get
            End Property
            Public ReadOnly Property RespuestaError As String
                Get
                    Return _RespuestaError
                End Get
            End Property

            Public ReadOnly Property IpDestino As String
                Get
                    Return _IpDestino
                End Get
            End Property

            Public ReadOnly Property PuertoDestino As Integer
                Get
                    Return _PuertoDestino
                End Get
            End Property

            Public ReadOnly Property Mensaje As String
                Get
                    Return _Mensaje
                End Get
            End Property

            Public ReadOnly Property EnviandoMensaje As Boolean
                Get
                    Return mvarEnviandoMensaje
                End Get
            End Property

            ''' <summary>
            ''' Order matters: marker replacement, optional named-code replacement, storing the
            ''' message, clamping a negative wait to 0, returning early on an empty message, and
            ''' only then the IP check. _RespuestaError is cleared before each send but _Respuesta
            ''' is not, so reusing an instance appends new replies to old ones.
            ''' </summary>
            Public Function EnviarDatos(NombreCliente As String, DireccionIpDestino As String, NumeroPuertoDestino As Integer, MensajeAEnviar As String, SegundosEsperaRespuesta As Integer, Optional CadenaInicioCaracteresEspeciales As String = "@<", Optional CadenaFin As String = ">", Optional reemplazarCaracteresEspecialesPorNombre As Boolean = False) As Boolean
                _Finalizado = False

                If CadenaInicioCaracteresEspeciales <> "" Then
                    ' Skipped when the start marker is empty; because it runs first, its output
                    ' still goes through the named-code replacement below.
                    MensajeAEnviar = MensajeAEnviar.STR_ReemplazaCodigosAscii(CadenaInicioCaracteresEspeciales, CadenaFin)
                End If

                If reemplazarCaracteresEspecialesPorNombre Then
                    ' Each bracketed name becomes the character with that code, so "[STX]ABC[ETX]"
                    ' becomes Chr(2) & "ABC" & Chr(3). Names not listed here stay as literal text.
                    MensajeAEnviar = MensajeAEnviar.Replace("[NUL]", Chr(0))
                    MensajeAEnviar = MensajeAEnviar.Replace("[SOH]", Chr(1))
                    MensajeAEnviar = MensajeAEnviar.Replace("[STX]", Chr(2))
                    MensajeAEnviar = MensajeAEnviar.Replace("[ETX]", Chr(3))
                    MensajeAEnviar = MensajeAEnviar.Replace("[EOT]", Chr(4))
                    MensajeAEnviar = MensajeAEnviar.Replace("[ENQ]", Chr(5))
                    MensajeAEnviar = MensajeAEnviar.Replace("[ACK]", Chr(6))
                    MensajeAEnviar = MensajeAEnviar.Replace("[BEL]", Chr(7))
                    MensajeAEnviar = MensajeAEnviar.Replace("[BS]", Chr(8))
                    MensajeAEnviar = MensajeAEnviar.Replace("[TAB]", Chr(9))    ' Horizontal Tabulator
                    MensajeAEnviar = MensajeAEnviar.Replace("[LF]", Chr(10))    ' Line Feed
                    MensajeAEnviar = MensajeAEnviar.Replace("[VT]", Chr(11))    ' Vertical Tabulator
                    MensajeAEnviar = MensajeAEnviar.Replace("[FF]", Chr(12))    ' Form Feed
                    MensajeAEnviar = MensajeAEnviar.Replace("[CR]", Chr(13))    ' Carriage Return
                    MensajeAEnviar = MensajeAEnviar.Replace("[NAK]", Chr(21))
                    MensajeAEnviar = MensajeAEnviar.Replace("[ESC]", Chr(27))
                End If

                _Mensaje = MensajeAEnviar
                _SegundosEsperaResp = SegundosEsperaRespuesta

                If _SegundosEsperaResp < 0 Then
                    _SegundosEsperaResp = 0
                End If

                ' Counts as success without starting a thread, so _Finalizado stays False.
                If _Mensaje = "" Then
                    Return True
                End If

                _IpDestino = DireccionIpDestino
                If _IpDestino = "" Then
                    Throw New Exception("No se ha definido la IP de destino")
                End If

                _PuertoDestino = NumeroPuertoDestino
                _RespuestaError = ""
                ' Tells StartClient to send _Mensaje; StartClient clears the flag after taking the
                ' message.
                mvarEnviandoMensaje = True

                Dim ClienteSocket As System.Threading.ThreadStart = New System.Threading.ThreadStart(AddressOf StartClient)
                Dim Subproceso As System.Threading.Thread = Nothing
                Subproceso = New System.Threading.Thread(ClienteSocket)
                ' StartClient reads this name back as the client identifier in RespuestaCliente
                ' and in error texts.
                Subproceso.Name = NombreCliente
                Subproceso.Start()

                Return True
            End Function

            Public Function DarMensajeDeAyuda() As Boolean
                Try
                    Dim txtAyuda As String
                    txtAyuda = "El programa StrClienteTcp permite enviar datos a puertos TCP/IP"
                    txtAyuda &= vbCrLf & vbCrLf
                    txtAyuda &= "Para ejecutar el programa desde la línea de comandos, debe indicar los siguientes argumentos (en el mismo orden):"
                    txtAyuda &= vbCrLf & " -> Nombre de cliente TCP/IP  (normalmente el nombre del equipo, o identificador del programa)"
                    txtAyuda &= vbCrLf & " -> Dirección IP destino:Numero de puerto destino"
                    txtAyuda &= vbCrLf & " -> FILE:Archivo a enviar / DATA:Datos a enviar"
                    txtAyuda &= vbCrLf & " -> /Y    (Si desea borrar el archivo)  /N (si no desea borrarlo)"
                    txtAyuda &= vbCrLf & " -> /T:10 Segundos máximos de espera de respuesta"
                    txtAyuda &= vbCrLf & vbCrLf & "Ejemplo: C:\RutaPrograma\StrTcpCliente.exe STR0001 192.168.0.100:1234 ""FILE:C:\Mi Carpeta\Nombre de archivo.txt"" /Y /T:0"
                    txtAyuda &= vbCrLf & vbCrLf & "(No olvide las comillas si algún argumento contiene espacios)"
                    MsgBox(txtAyuda)
                    Return True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Runs on the thread started by EnviarDatos. The Exit Sub after a connection failure
            ''' still runs Finally, so _Finalizado is set on every path. An address containing a dot
            ''' must be a literal IP for Parse; any address without a dot is passed to Connect as a
            ''' host name.
            ''' </summary>
            Protected Sub StartClient()
                Dim EnviarHex As Boolean = False
                Dim Cliente As System.Net.Sockets.TcpClient = Nothing
                Try
                    Dim Data() As Byte = Nothing
                    Dim Respuesta() As Byte = New Byte(_Mensaje.Length) {}

                    Dim MiSubproceso As System.Threading.Thread = System.Threading.Thread.CurrentThread
                    Dim MiNombre As String = MiSubproceso.Name

                    Cliente = New System.Net.Sockets.TcpClient
                    Try
                        If InStr(_IpDestino, ".") > 0 Then
                            Cliente.Connect(System.Net.IPAddress.Parse(_IpDestino), _PuertoDestino)
                        Else
                            Cliente.Connect(_IpDestino, _PuertoDestino)
                        End If
                    Catch ex As Exception
                        SyncLock (MiSubproceso)
                            _RespuestaError &= vbCrLf & "Error en la conexión del servidor con código devuelto: " & ex.Message
                        End SyncLock
                        Exit Sub
                    End Try

                    Dim Mensaje As String
                    If EnviandoMensaje Then
                        Mensaje = _Mensaje
                        mvarEnviandoMensaje = False
                    Else
                        ' Used only when EnviandoMensaje is already False, in which case the
                        ' current time plus the thread name is sent instead.
                        Mensaje = DateTime.Now & " Mensaje del cliente nº" & MiNombre
                    End If

                    ' After the "HEX::" prefix, the text is split on single spaces and each token
                    ' starting with lowercase "0x" is parsed as a base-16 byte. Any other token
                    ' leaves 0 in its slot, so "HEX::0x02 41 0x03" sends 02 00 03. A value above
                    ' 0xFF throws OverflowException into the outer Catch.
                    If Mensaje.Length > 5 AndAlso Mensaje.Substring(0, 5) = "HEX::" Then
                        Mensaje = Mensaje.Substring(5)
                        Dim BufferBytes() As String = Mensaje.Split(" "c)
                        Dim UPperBoundBufferBytes As Integer = BufferBytes.GetUpperBound(0)
                        ReDim Data(UPperBoundBufferBytes)
                        Dim i As Integer

                        For Each Elemento As String In BufferBytes
                            If Elemento.Length >= 2 Then
                                If Left(Elemento, 2) = "0x" Then
                                    Data(i) = Convert.ToByte(Elemento, 16)
                                End If
                            End If
                            i += 1
                        Next

                        EnviarHex = True
                    End If

                    If EnviarHex = False Then
                        Data = System.Text.Encoding.Default.GetBytes(Mensaje.ToCharArray())
                    End If

                    Cliente.GetStream.Write(Data, 0, Data.Length)
                    Dim DateTimeEnvio As Date = Now

                    ' Spins without sleeping until data arrives or the wait passes. A timeout is
                    ' not an exception: the data was already sent, and only a note is appended to
                    ' _RespuestaError. A wait of 0 is reported as "response not required".
                    While Cliente.GetStream.DataAvailable = False
                        Application.DoEvents()
                        If EVROLIN.Datos.Fecha.Diferencia_Segundos(DateTimeEnvio, Now) > _SegundosEsperaResp Then
                            Dim Txt As String
                            Txt = "Nº de cliente:" & MiNombre & " -Datos enviados- "

                            If _SegundosEsperaResp > 0 Then
                                Txt &= " No se ha recibido respuesta en " & _SegundosEsperaResp & " segundos"
                            Else
                                Txt &= " Respuesta no requerida"
                            End If

                            Try
                                _RespuestaError &= vbCrLf & Txt
                            Catch ex As Exception
                                _RespuestaError = ex.ToString
                            End Try
                            Exit While
                        End If
                    End While

                    If Cliente.GetStream.DataAvailable = True Then
                        ' Reads one byte per call and stops as soon as no byte is buffered at that
                        ' instant, so a reply split across packets can arrive only in part.
                        Respuesta = New Byte(0) {}
                        Dim RespuestaString As String = ""

                        While Cliente.GetStream.DataAvailable = True
                            Cliente.GetStream.Read(Respuesta, 0, Respuesta.Length)
                            RespuestaString &= System.Text.Encoding.Default.GetString(Respuesta)
                        End While

                        SyncLock (MiSubproceso)
                            _RespuestaCliente = MiNombre
                            ' Appended, so one instance accumulates the replies of every send.
                            _Respuesta &= RespuestaString
                        End SyncLock

                    End If

                    Cliente.Close()

                Catch ex As Exception
                    ' Replaces, rather than appends to, any error text gathered so far.
                    _RespuestaError = ex.ToString

                Finally
                    If Cliente IsNot Nothing Then Cliente.Close()
                    _Finalizado = True
                End Try
            End Sub
        End Class

        ''' <summary>
        ''' Escuchar starts a background accept thread. Each accepted socket gets an InfoDeUnCliente
        ''' stored in Clientes under its RemoteEndPoint and its own background read thread. All
        ''' three events are raised on these threads, not on the UI thread. A DatosRecibidos handler
        ''' calls ObtenerDatos with the given endpoint to get the latest chunk.
        ''' </summary>
        Public Class WinSockServer
            Private tcpLsn As System.Net.Sockets.TcpListener
            Private Clientes As New Hashtable
            Private tcpThd As System.Threading.Thread

            ''' <summary>
            ''' A value type, so every read from Clientes is a copy; LeerSocket must write the copy
            ''' back for a change to be seen.
            ''' </summary>
            Private Structure InfoDeUnCliente
                Public Socket As System.Net.Sockets.Socket
                Public Thread As System.Threading.Thread
                Public UltimosDatosRecibidos As String
            End Structure

            ''' <summary>
            ''' Overwritten by every accept, so it only names the most recent connection.
            ''' </summary>
            Private IDClienteActual As System.Net.EndPoint
            ''' <summary>
            ''' Each read thread sets its own copy before calling LeerSocket, so two clients never
            ''' share an endpoint here.
            ''' </summary>
            <ThreadStatic()> Private Shared IDClienteDelHilo As System.Net.EndPoint
            Public Event NuevaConexion(ByVal IDTerminal As System.Net.EndPoint)
            Public Event DatosRecibidos(ByVal IDTerminal As System.Net.EndPoint)
            Public Event ConexionTerminada(ByVal IDTerminal As System.Net.EndPoint)

            Private m_PuertoDeEscucha As Integer
            Public Property PuertoDeEscucha() As Integer
                Get
                    Return m_PuertoDeEscucha
                End Get
                Set(ByVal Value As Integer)
                    m_PuertoDeEscucha = Value
                End Set
            End Property

            Public Sub Escuchar()
                ' The port-only constructor listens on IPAddress.Any.
                tcpLsn = New System.Net.Sockets.TcpListener(PuertoDeEscucha)
                tcpLsn.Start()
                tcpThd = New System.Threading.Thread(AddressOf EsperarCliente)
                tcpThd.IsBackground = True
                tcpThd.Start()
            End Sub

            ''' <summary>
            ''' The Hashtable compares keys with Equals, so an endpoint equal to the stored one
            ''' works. An unknown key converts Nothing into an empty structure and returns Nothing.
            ''' </summary>
            Public Function ObtenerDatos(ByVal IDCliente As System.Net.IPEndPoint) As String
                Dim Info As InfoDeUnCliente = CType(Clientes(IDCliente), InfoDeUnCliente)
                Return Info.UltimosDatosRecibidos
            End Function

            Public Sub Cerrar(ByVal IDCliente As System.Net.EndPoint)
                Dim Info As InfoDeUnCliente = CType(Clientes(IDCliente), InfoDeUnCliente)
                Info.Socket.Close()
            End Sub

            ''' <summary>
            ''' Iterates over an ArrayList copy, so entries removed by read threads meanwhile do not
            ''' break the enumeration.
            ''' </summary>
            Public Sub Cerrar()
                Dim Info As InfoDeUnCliente
                SyncLock Me
                    For Each Info In New ArrayList(Clientes.Values)
                        Cerrar(Info.Socket.RemoteEndPoint)
                    Next
                End SyncLock
            End Sub

            Public Sub EnviarDatos(ByVal IDCliente As System.Net.EndPoint, ByVal Datos As String)
                Dim Info As InfoDeUnCliente = CType(Clientes(IDCliente), InfoDeUnCliente)
                ' Encoded as ASCII, so characters outside 0–127 are sent as "?".
                Info.Socket.Send(System.Text.Encoding.ASCII.GetBytes(Datos))
            End Sub

            Public Sub EnviarDatos(ByVal Datos As String)
                Dim Info As InfoDeUnCliente
                For Each Info In Clientes.Values
                    EnviarDatos(Info.Socket.RemoteEndPoint, Datos)
                Next
            End Sub

            ''' <summary>
            ''' Loops forever on the background thread. Info is reused, but it is a structure, so
            ''' Add stores a separate copy for each client. The entry is added before the read
            ''' thread starts so that LeerSocket finds it, and NuevaConexion is raised before any
            ''' DatosRecibidos.
            ''' </summary>
            Private Sub EsperarCliente()
                Dim Info As InfoDeUnCliente
                Do
                    Info.Socket = tcpLsn.AcceptSocket()
                    IDClienteActual = Info.Socket.RemoteEndPoint
                    ' Captured into a local so the lambda keeps this connection's endpoint after
                    ' IDClienteActual changes.
                    Dim IDNuevo As System.Net.EndPoint = IDClienteActual
                    Info.Thread = New System.Threading.Thread(Sub()
                                                                  IDClienteDelHilo = IDNuevo
                                                                  LeerSocket()
                                                              End Sub)
                    Info.Thread.IsBackground = True
                    SyncLock Me
                        Clientes.Add(IDClienteActual, Info)
                    End SyncLock
                    RaiseEvent NuevaConexion(IDClienteActual)
                    Info.Thread.Start()
                Loop
            End Sub

            ''' <summary>
            ''' Each Receive returns at most 101 bytes, because ReDim Buff(100) creates 101
            ''' elements. Receiving 0 bytes is an orderly close and raises ConexionTerminada.
            ''' Exceptions while the socket still reports connected are ignored, and the loop reads
            ''' again.
            ''' </summary>
            Private Sub LeerSocket()
                Dim Buff() As Byte
                Dim cantBytes As Integer = 0
                Dim Info As InfoDeUnCliente

                Dim IDCliente As System.Net.EndPoint = IDClienteDelHilo
                Info = CType(Clientes(IDCliente), InfoDeUnCliente)

                Do While True
                    If Info.Socket.Connected Then
                        ' For example, 250 bytes can arrive as 101, 101 and 48, giving three
                        ' DatosRecibidos events. Each one overwrites UltimosDatosRecibidos, so a
                        ' handler must read it before the next event.
                        ReDim Buff(100)
                        Try
                            cantBytes = Info.Socket.Receive(Buff, Buff.Length, System.Net.Sockets.SocketFlags.None)

                            If cantBytes > 0 Then
                                ' Only the cantBytes actually received are decoded.
                                ' ASCII turns bytes above 127 into "?".
                                Info.UltimosDatosRecibidos = System.Text.Encoding.ASCII.GetString(Buff, 0, cantBytes)
                                ' Writes the modified copy back so that ObtenerDatos sees the new
                                ' data.
                                Clientes(IDCliente) = Info
                                RaiseEvent DatosRecibidos(IDCliente)

                            Else
                                RaiseEvent ConexionTerminada(IDCliente)
                                Exit Do
                            End If

                        Catch ex As Exception
                            If Info.Socket.Connected = False Then
                                RaiseEvent ConexionTerminada(IDCliente)
                                Exit Do
                            End If
                        End Try

                    End If
                Loop

                ' Runs on the thread that CerrarThread aborts.
                CerrarThread(IDCliente)

            End Sub

            ''' <summary>
            ''' Info.Thread is the current thread, so Abort throws at once and the Catch closes the
            ''' socket and removes the entry. On .NET Framework the ThreadAbortException is raised
            ''' again after the Catch and ends the thread.
            ''' </summary>
            Private Sub CerrarThread(ByVal IDCliente As System.Net.EndPoint)

                Dim Info As InfoDeUnCliente = CType(Clientes(IDCliente), InfoDeUnCliente)
                Try
                    Info.Thread.Abort()
                Catch ex As Exception
                    SyncLock Me
                        Info.Socket.Close()
                        Clientes.Remove(IDCliente)
                    End SyncLock
                End Try

            End Sub
        End Class

        ''' <summary>
        ''' Set IPDelHost and PuertoDelHost before Conectar. Conectar opens the stream and starts a
        ''' read thread that raises DatosRecibidos for each chunk of up to 101 bytes decoded as
        ''' ASCII. ConexionTerminada is raised on that thread when a read returns 0 or throws.
        ''' </summary>
        Public Class Cliente
            Private Stm As IO.Stream
            Private m_IPDelHost As String
            Private m_PuertoDelHost As Integer
            Private _tcpThd As System.Threading.Thread

            Public Event ConexionTerminada()
            Public Event DatosRecibidos(ByVal datos As String)

            Public Property IPDelHost() As String
                Get
                    Return m_IPDelHost
                End Get
                Set(ByVal Value As String)
                    m_IPDelHost = Value
                End Set
            End Property

            Public Property PuertoDelHost() As Integer
                Get
                    Return m_PuertoDelHost
                End Get
                Set(ByVal Value As Integer)
                    m_PuertoDelHost = Value
                End Set
            End Property

            Public Sub Conectar()
                Dim Cliente As New System.Net.Sockets.TcpClient
                ' The string overload also resolves host names.
                Cliente.Connect(IPDelHost, PuertoDelHost)
                Stm = Cliente.GetStream()
                _tcpThd = New System.Threading.Thread(AddressOf LeerSocket)
                ' A foreground thread, so it keeps the process alive until the connection ends.
                _tcpThd.Start()
            End Sub

            Public Sub Desconectar()
                Dim Thd As System.Threading.Thread = _tcpThd
                If Thd IsNot Nothing Then
                    Thd.Interrupt()
                    Thd.Abort()
                End If
                ' Throws NullReferenceException if Conectar was never called. Closing the stream
                ' makes a blocked Read throw, which ends the read loop.
                Stm.Close()
            End Sub

            Public Sub EnviarDatos(ByVal Datos As String)
                Dim BytesADatos() As Byte

                BytesADatos = System.Text.Encoding.ASCII.GetBytes(Datos)

                ' Does nothing before Conectar, because Stm is still Nothing.
                If (Not Stm Is Nothing) Then
                    Stm.Write(BytesADatos, 0, BytesADatos.Length)
                End If
            End Sub

            Private Sub LeerSocket()

                Dim Buff() As Byte

                Do
                    Try
                        ReDim Buff(100)
                        Dim BytesLeidos As Integer = Stm.Read(Buff, 0, Buff.Length)
                        If BytesLeidos = 0 Then Exit Do
                        RaiseEvent DatosRecibidos(System.Text.Encoding.ASCII.GetString(Buff, 0, BytesLeidos))
                    Catch e As Exception
                        Exit Do
                    End Try
                Loop

                RaiseEvent ConexionTerminada()
                ' Cleared so that a later Desconectar skips the thread calls and only closes the
                ' stream.
                _tcpThd = Nothing

            End Sub

        End Class
    End Class

End Class
