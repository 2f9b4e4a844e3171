Option Compare Text
Imports System.Net
Imports System.IO
Imports System.Net.Sockets

Partial Public Class Sistema
    Partial Public Class Archivo
        Public Class __FTP

            Public Property usuario As String
            Public Property password As String
            Public Property serverUri As Uri
            Private _statusCode As FtpStatusCode
            ''' <summary>Código de estado obtenido del servidor tras procesar un comando.</summary>
            Public ReadOnly Property statusCode As FtpStatusCode
                Get
                    Return _statusCode
                End Get
            End Property

            ''' <summary>Ruta absoluta del servidor. Ej: "//ftp_store"</summary>
            Public ReadOnly Property serverUriAbsolutePath As String
                Get
                    Return serverUri.AbsolutePath
                End Get
            End Property

            ''' <summary>Nueva conexión IP</summary>
            ''' <param name="hostUri"></param>
            ''' <param name="nombreUsuario"></param>
            ''' <param name="pass"></param>
            Sub New(hostUri As Uri,
                    Optional nombreUsuario As String = "",
                    Optional pass As String = "")
                serverUri = hostUri
                usuario = nombreUsuario
                password = pass
            End Sub

            ''' <summary>Nueva conexión IP</summary>
            ''' <param name="hostUri"></param>
            ''' <param name="nombreUsuario"></param>
            ''' <param name="pass"></param>
            Sub New(hostUri As String,
                    Optional nombreUsuario As String = "",
                    Optional pass As String = "")
                serverUri = New Uri(hostUri)
                usuario = nombreUsuario
                password = pass
            End Sub

            ''' <summary>Crea un nuevo objeto FtpWebRequest para conectar con el FTP</summary>
            ''' <param name="uriArchivo">Ej: ftp://miserver.dominio.es/carpeta1/archivo1.zip</param>
            Function ObjetoFtp(uriArchivo As Uri) As FtpWebRequest
                Return sh_ObjetoFtp(uriArchivo, usuario, password)
            End Function

            ''' <summary>Crea un nuevo objeto FtpWebRequest para conectar con el FTP</summary>
            ''' <param name="serverUri">Ej: ftp://miserver.dominio.es/carpeta1/archivo1.zip</param>
            Shared Function sh_ObjetoFtp(serverUri As Uri,
                                      Optional usuario As String = "",
                                      Optional password As String = "") As FtpWebRequest
                If (serverUri.Scheme <> Uri.UriSchemeFtp) Then
                    Throw New Exception("Uri incorrecta: " & serverUri.AbsolutePath)
                End If
                Dim request As FtpWebRequest = FtpWebRequest.Create(serverUri)
                request.Proxy = Nothing
                If usuario <> "" Or password <> "" Then
                    request.Credentials = New NetworkCredential(usuario, password)
                End If
                Return request
            End Function

            ''' <summary>Comprueba que el servidor está respondiendo</summary>
            Function HayConexion() As Boolean
                Return sh_HayConexion(serverUri.Host)
            End Function

            ''' <summary>Comprueba que el servidor está respondiendo</summary>
            ''' <param name="host">Nombre del server. Ej: ftp.minombre.com</param>
            ''' <param name="puerto">Número de puerto. Por defecto=21</param>
            Public Shared Function sh_HayConexion(host As String,
                                                optional puerto As Integer = 21) As Boolean
                Dim client As New TcpClient
                Try
                    client.Connect(host, puerto)
                    Return True
                Catch ex As SocketException
                    Return False
                Finally
                    client.Close()
                End Try
            End Function

            Function BorrarArchivos(fileUri As String,
                          Optional ByRef n_Ok As Integer = 0,
                          Optional ByRef n_Ko As Integer = 0) As Boolean
                Dim uri_ As Uri = New Uri(fileUri)
                Dim filaCodeOut As FtpStatusCode = FtpStatusCode.Undefined
                Dim filaStatusOut As String = ""
                Return BorrarArchivo(uri_, filaCodeOut, filaStatusOut)
            End Function


            ''' <summary>Borra un archivo del servidor</summary>
            ''' <param name="fileUri">Ej: ftp://miserver.dominio.es/carpeta1/archivo1.zip</param>
            ''' <param name="respStatusCode">Si el archivo no existe, 
            ''' devuelve False y respStatusCode="550". <para />
            ''' En el resto de la negociación con el servidor 
            ''' devuelve la última.</param>
            ''' <returns>Si True se ha borrado satisfactoriamente.
            ''' Si False es que respStatusCode puede ser cualquiera, algún error en la
            ''' conexión y con respStatusDescription obtenemos más detalles.</returns>
            Function BorrarArchivo(ByVal fileUri As String,
                                   Optional ByRef respStatusCode As FtpStatusCode = FtpStatusCode.Undefined,
                                   Optional ByRef respStatusDescription As String = "") As Boolean
                Return BorrarArchivo(New Uri(fileUri), respStatusCode, respStatusDescription)
            End Function

            ''' <summary>Borra un archivo del servidor.
            ''' sh_BorrarArchivo(serverUri,usuario,password,RespStatusCode,RespStatusDescription)</summary>
            ''' <param name="fileUri">Ej: ftp://miserver.dominio.es/carpeta1/archivo1.zip</param>
            ''' <param name="respStatusCode">Si el archivo no existe, 
            ''' devuelve False y respStatusCode="550". <para />
            ''' En el resto de la negociación con el servidor 
            ''' devuelve la última.</param>
            ''' <returns>Si True se ha borrado satisfactoriamente.
            ''' Si False es que respStatusCode puede ser cualquiera, algún error en la
            ''' conexión y con respStatusDescription obtenemos más detalles.</returns>
            Function BorrarArchivo(ByVal fileUri As System.Uri,
                                   Optional ByRef respStatusCode As FtpStatusCode = FtpStatusCode.Undefined,
                                   Optional ByRef respStatusDescription As String = "") As Boolean
                Return sh_BorrarArchivo(fileUri,
                                        usuario, password,
                                        respStatusCode, respStatusDescription)
            End Function

            Function sh_BorrarArchivo(serverUri As String,
                               Optional usuario As String = "",
                               Optional password As String = "",
                               Optional ByRef RespStatusCode As FtpStatusCode = FtpStatusCode.Undefined,
                               Optional ByRef RespStatusDescription As String = "") As Boolean
                Dim uri As New Uri(serverUri)
                Return sh_BorrarArchivo(uri, _
                                        usuario, password, _
                                        RespStatusCode, _
                                        RespStatusDescription)
            End Function

            ''' <summary>Borra un archivo del servidor</summary>
            ''' <param name="serverUri">Ej: ftp://miserver.dominio.es/carpeta1/archivo1.zip</param>
            ''' <param name="usuario">Nombre del usuario</param>
            ''' <param name="password">Clave de acceso del ususario</param>
            ''' <param name="respStatusCode">Si el archivo no existe, 
            ''' devuelve False y respStatusCode="550". <para />
            ''' En el resto de la negociación con el servidor 
            ''' devuelve la última.</param>
            ''' <returns>Si True se ha borrado satisfactoriamente.
            ''' Si False es que respStatusCode puede ser cualquiera, algún error en la
            ''' conexión y con respStatusDescription obtenemos más detalles.</returns>
            Shared Function sh_BorrarArchivo(serverUri As Uri,
                                      Optional usuario As String = "",
                                      Optional password As String = "",
                                      Optional ByRef RespStatusCode As FtpStatusCode = FtpStatusCode.Undefined,
                                      Optional ByRef RespStatusDescription As String = "") As Boolean
                Dim request As FtpWebRequest = sh_ObjetoFtp(serverUri, usuario, password)
                request.Method = "DELE"
                Dim response As FtpWebResponse
                Try
                    response = request.GetResponse()
                Catch ex As WebException
                    Dim errResponse As FtpWebResponse = TryCast(ex.Response, FtpWebResponse)
                    If errResponse IsNot Nothing Then
                        RespStatusCode = errResponse.StatusCode
                        RespStatusDescription = errResponse.StatusDescription
                        errResponse.Close()
                    Else
                        RespStatusDescription = ex.Message
                    End If
                    Return False
                End Try
                RespStatusCode = response.StatusCode
                RespStatusDescription = response.StatusDescription
                response.Close()
                Return True
            End Function

            ''' <summary>Envia un archivo al servidor</summary>
            ''' <param name="rutaCompletaArchivoOrigen">Ruta completa local del archivo origen</param>
            ''' <param name="uriDestinoConNombreArchivo">Ruta completa destino, al archivo que queremos.<para />
            ''' Ej: ftp://server.dominio.example/carpeta/archivo1.zip</param>
            ''' <returns>True si se ha transferido satisfactoriamente</returns>
            Function EnviarArchivo(rutaCompletaArchivoOrigen As String,
                               uriDestinoConNombreArchivo As Uri,
                               Optional borrarOrigen As Boolean = False,
                               Optional borrarDestino As Boolean = False) As Boolean
                Return sh_EnviarArchivo(rutaCompletaArchivoOrigen,
                                             uriDestinoConNombreArchivo,
                                             usuario, password,
                                             borrarOrigen,
                                             borrarDestino)
            End Function

            ''' <summary>Envia todos los archivos de una carpeta a otra del servidor</summary>
            ''' <param name="rutaLocal">Carpeta que contiene los archivos a enviar. <para />
            ''' Ej: c:\carpeta1\ ... o bien   c:\carpeta1\*.txt   o bien  c:\carpeta1\archivo1.pdf </param>
            ''' <param name="uriDestino">Carpeta del servidor</param>
            ''' <param name="borrarOrigen">True para borrar el archivo origen tras enviarlo</param>
            ''' <param name="numeroArchivosOk">Nos informa del número de ficheros que se han transferido correctamente</param>
            ''' <param name="numeroArchivosKo">Nos informa del número de ficheros que NO se han transferido correctamente</param>
            Function EnviarArchivos(rutaLocal As String,
                                        uriDestino As String,
                                        Optional borrarOrigen As Boolean = False,
                                        Optional ByRef numeroArchivosOk As Integer = 0,
                                        Optional ByRef numeroArchivosKo As Integer = 0,
                                        Optional borrarDestino As Boolean = False) As Boolean
                numeroArchivosOk = 0
                numeroArchivosKo = 0
                If uriDestino.Substring(uriDestino.Length - 1) = "/" Then
                Else
                    uriDestino &= "/"
                End If
                For Each archivo As String In Sistema.Archivo.ListaArchivos(rutaLocal, False)
                    Dim nombreArchivo As String = IO.Path.GetFileName(archivo)
                    Dim uriArchivoDestino As String = uriDestino & nombreArchivo
                    Try
                        If EnviarArchivo(archivo,
                                         uriArchivoDestino,
                                         borrarOrigen,
                                         borrarDestino) Then
                            numeroArchivosOk += 1
                        Else
                            numeroArchivosKo += 1
                        End If
                    Catch ex As Exception
                        numeroArchivosKo += 1
                    End Try
                Next
                If numeroArchivosKo = 0 And numeroArchivosOk >= 0 Then Return True
                Return False
            End Function

            ''' <summary>Envía un archivo de la carga local a un servidor FTP</summary>
            ''' <param name="rutaCompletaArchivoOrigen">Ruta completa local del archivo origen</param>
            ''' <param name="uriDestinoConNombreArchivo">Uri del archivo destino</param>
            ''' <param name="borrarOrigen">Si desea borrar el archivo origen una vez cargado</param>
            ''' <param name="borrarDestinoAntes">si es True, borra el archivo antes de cargarlo</param>
            ''' <returns>True Si no hay error</returns>
            Function EnviarArchivo(rutaCompletaArchivoOrigen As String,
                               uriDestinoConNombreArchivo As String,
                               Optional borrarOrigen As Boolean = False,
                               Optional borrarDestinoAntes As Boolean = False) As Boolean
                Return sh_EnviarArchivo(rutaCompletaArchivoOrigen, uriDestinoConNombreArchivo, usuario, password, borrarOrigen, borrarDestinoAntes)
            End Function

            ''' <summary>Envía un archivo de la carga local a un servidor FTP</summary>
            ''' <param name="rutaCompletaArchivoOrigen">Ruta completa local del archivo origen</param>
            ''' <param name="uriDestino">Ruta completa remota del archivo destino</param>
            ''' <param name="borrarOrigen">Si desea borrar el archivo origen una vez cargado</param>
            ''' <param name="borrarDestino">si True, borra el archivo antes de cargarlo</param>
            ''' <returns>True Si no hay error</returns>
            Shared Function sh_EnviarArchivo(rutaCompletaArchivoOrigen As String,
                                            uriDestino As String,
                                            Optional usuario As String = "",
                                            Optional password As String = "",
                                            Optional borrarOrigen As Boolean = False,
                                            Optional borrarDestino As Boolean = False) As Boolean
                Return sh_EnviarArchivo(rutaCompletaArchivoOrigen,
                                        New Uri(uriDestino),
                                        usuario, password,
                                        borrarOrigen,
                                        borrarDestino)
            End Function


            ''' <summary>Envía un archivo de la carga local a un servidor FTP</summary>
            ''' <param name="rutaCompletaArchivoOrigen">Ruta completa local del archivo origen</param>
            ''' <param name="uriDestino">Ruta completa remota del archivo destino</param>
            ''' <param name="borrarOrigen">Si desea borrar el archivo origen una vez cargado</param>
            ''' <param name="borrarDestino">si True, borra el archivo antes de cargarlo</param>
            ''' <returns>True Si no hay error</returns>
            Shared Function sh_EnviarArchivo(rutaCompletaArchivoOrigen As String,
                                             uriDestino As Uri,
                                            Optional usuario As String = "",
                                            Optional password As String = "",
                                            Optional borrarOrigen As Boolean = False,
                                            Optional borrarDestino As Boolean = False) As Boolean
                If borrarDestino = True Then
                    Try
                        sh_BorrarArchivo(uriDestino, usuario, password)
                        Pausa(1000)
                    Catch ex As Exception

                    End Try
                End If
                Dim request As FtpWebRequest = sh_ObjetoFtp(uriDestino, usuario, password)
                request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                Dim bytes() As Byte = File.ReadAllBytes(rutaCompletaArchivoOrigen)
                ' Write request stream.
                Using requestStream As Stream = request.GetRequestStream()
                    requestStream.Write(bytes, 0, bytes.Length)
                    requestStream.Close()
                    requestStream.Dispose()
                End Using
                If borrarOrigen = True Then
                    File.Delete(rutaCompletaArchivoOrigen)
                End If
                Return True
            End Function


            ''' <summary>Devuelve una lista de todos los archivos de una carpeta del servidor FTP</summary>
            ''' <param name="ftpUri">Ruta completa de la carpeta del servidor. Ej: ftp://192.168.1.12/carpeta/</param>
            ''' <param name="usuario">Si el servidor requiere autenticación</param>
            ''' <param name="password">Si el servidor requiere autenticación</param>
            Shared Function sh_ListarArchivos(ftpUri As Uri,
                                            usuario As String,
                                            password As String,
                                    Optional ByRef respStatusCode As FtpStatusCode = FtpStatusCode.Undefined,
                                    Optional ByRef respStatusDescription As String = "",
                                    Optional ByRef archivos() As String = Nothing,
                                    Optional ByRef carpetas() As String = Nothing,
                                    Optional ByRef fechas() As DateTime = Nothing,
                                    Optional ByRef tamaBytes() As Integer = Nothing) As String()
                Dim requestDir = sh_ObjetoFtp(ftpUri, usuario, password)
                requestDir.Proxy = Nothing ' Esto para FTP publico
                If usuario <> "" Or password <> "" Then
                    requestDir.Credentials = New NetworkCredential(usuario, password)
                End If
                requestDir.Method = System.Net.WebRequestMethods.Ftp.ListDirectoryDetails
                Dim lista As String = ""
                Using response As FtpWebResponse = requestDir.GetResponse
                    Using responseStream As Stream = response.GetResponseStream()
                        Using sr As New StreamReader(responseStream)
                            lista = sr.ReadToEnd()
                            sr.Close()
                        End Using
                    End Using
                    lista = lista.Replace(vbCrLf, vbLf)
                    Dim res() As String = lista.Split(vbLf)
                    ReDim archivos(res.GetUpperBound(0))
                    ReDim carpetas(res.GetUpperBound(0))
                    ReDim fechas(res.GetUpperBound(0))
                    ReDim tamaBytes(res.GetUpperBound(0))
                    Dim N As Integer = -1
                    For Each R As String In res
                        N += 1
                        If R.Trim <> "" Then
                            Dim fecha As String = Datos.VCad(R) ' 04/06/2009
                            Dim hora As String = Datos.VCad(R) ' 08:35PM
                            Dim peso As String = Datos.VCad(R) ' 1635 o <DIR>
                            If fecha.Length = 10 AndAlso "-dl".Contains(fecha.Substring(0, 1)) Then
                                ' Listado tipo Unix: permisos enlaces propietario grupo tamaño mes día hora|año nombre
                                Datos.VCad(R)
                                peso = Datos.VCad(R)
                                If fecha.Substring(0, 1) = "d" Then peso = "<DIR>"
                                fecha = Datos.VCad(R) & " " & Datos.VCad(R)
                                hora = Datos.VCad(R)
                                If InStr(hora, ":") > 0 Then fecha &= " " & Today.Year Else fecha &= " " & hora : hora = "00:00"
                            End If
                            Dim fechaN As DateTime = DateTime.Parse(fecha & " " & hora,
                                                                System.Globalization.CultureInfo.CreateSpecificCulture("en-US"),
                                                                System.Globalization.DateTimeStyles.None)
                            If peso.ToUpper = "<DIR>" Then
                                carpetas(N) = R
                            Else
                                archivos(N) = R
                                tamaBytes(N) = CInt(Math.Min(CLng(peso), Integer.MaxValue))
                            End If
                            fechas(N) = fechaN
                        End If
                    Next
                    respStatusCode = response.StatusCode
                    respStatusDescription = response.StatusDescription
                    response.Close()
                    Return res
                End Using
            End Function

            ''' <summary>Descarga un archivo del servidor al disco local.</summary>
            ''' <param name="uriOrigen">Ruta completa del archivo del servidor</param>
            ''' <param name="rutaCompletaLocalDestino">Ruta completa local destino</param>
            ''' <param name="usuario">Si el servidor cliente requiere autenticación</param>
            ''' <param name="password">Si el servidor cliente requiere autenticación</param>
            ''' <param name="borrarOrigen">Si True borra el archivo origen del servidor
            ''' tras haberlo descargado con exito</param>
            ''' <param name="borrarDestinoAntes">Si True borra el archivo local antes de descargarlo</param>
            ''' <returns>True Si la descarga ha ido bien</returns>
            Public Shared Function sh_DescargarArchivo(uriOrigen As Uri,
                                                       rutaCompletaLocalDestino As String,
                                                       Optional usuario As String = "",
                                                       Optional password As String = "",
                                                       Optional borrarOrigen As Boolean = False,
                                                       Optional borrarDestinoAntes As Boolean = False) As Boolean
                'Borramos el archivo destino si lo hemos marcado
                If borrarDestinoAntes = True Then
                    If IO.File.Exists(rutaCompletaLocalDestino) Then
                        Kill(rutaCompletaLocalDestino)
                    End If
                End If

                'Creamos el objeto FTP
                Dim request As FtpWebRequest = sh_ObjetoFtp(uriOrigen, usuario, password)

                request.Proxy = Nothing ' Esto para FTP publico

                If usuario <> "" Or password <> "" Then
                    request.Credentials = New NetworkCredential(usuario, password)
                End If

                request.KeepAlive = False
                request.UseBinary = True
                request.Method = WebRequestMethods.Ftp.DownloadFile

                Using response As FtpWebResponse = request.GetResponse
                    Using responseStream As Stream = response.GetResponseStream()

                        Using fs As New FileStream(rutaCompletaLocalDestino, FileMode.Create)
                            Dim buffer(2047) As Byte, readCount As Integer
                            Do
                                readCount = responseStream.Read(buffer, 0, buffer.Length)
                                fs.Write(buffer, 0, readCount)
                            Loop While readCount <> 0
                            responseStream.Close()
                            fs.Flush()
                            fs.Close()
                            sh_DescargarArchivo = True
                        End Using
                        responseStream.Close()
                    End Using
                    response.Close()
                End Using
                If sh_DescargarArchivo = True And borrarOrigen = True Then
                    sh_BorrarArchivo(uriOrigen, usuario, password)
                End If
            End Function

            ''' <summary>Descarga un archivo del servidor al disco local</summary>
            ''' <param name="uriOrigen">Ruta completa del archivo del servidor "//ftp.mi.dominio.es/archivo1.ext"</param>
            ''' <param name="rutaCompletaArchivoDestino">Ruta completa local "C:\carpeta1\archivo1.ext". </param>
            ''' <param name="borrarOrigen">Si True borra el archivo origen del servidor
            ''' tras haberlo descargado con exito</param>
            ''' <param name="borrarDestinoAntes">Si True borra el archivo local antes de descargarlo</param>
            ''' <returns></returns>
            Function DescargarArchivo(uriOrigen As String,
                                      rutaCompletaArchivoDestino As String,
                                      Optional borrarOrigen As Boolean = False,
                                      Optional borrarDestinoAntes As Boolean = False) As Boolean
                Return sh_DescargarArchivo(New Uri(uriOrigen), rutaCompletaArchivoDestino, usuario, password, borrarOrigen, borrarDestinoAntes)
            End Function

            ''' <summary>Descarga un archivo del servidor al disco local</summary>
            ''' <param name="uriOrigen">Ruta completa del archivo del servidor "//ftp.mi.dominio.es/archivo1.ext"</param>
            ''' <param name="rutaCompletaArchivoDestino">Ruta completa local "C:\carpeta1\archivo1.ext". </param>
            ''' <param name="borrarOrigen">Si True borra el archivo origen del servidor
            ''' tras haberlo descargado con exito</param>
            ''' <returns></returns>
            Function DescargarArchivo(uriOrigen As Uri,
                                      rutaCompletaArchivoDestino As String,
                                Optional borrarOrigen As Boolean = False) As Boolean
                Return sh_DescargarArchivo(uriOrigen, rutaCompletaArchivoDestino, usuario, password, borrarOrigen, False)
            End Function


            ''' <summary>Descarga los archivos de una carpeta del servidor al disco local</summary>
            ''' <param name="uriCarpetaOrigen">Ruta completa de la carpeta del servidor sobre la cual trabajar. "//ftp.mi.dominio.es/carpeta"</param>
            ''' <param name="rutaCarpetaLocal">Ruta completa local "C:\carpeta2". 
            ''' Si se indica ruta1\archivo.ext no valdra ya que debe existir la carpeta ruta1</param>
            ''' <param name="borrarOrigen">Si True borra el archivo origen del servidor
            ''' tras haberlo descargado con exito</param>
            ''' <param name="numeroArchivosOk">Nos informa del número de ficheros que se han transferido correctamente</param>
            ''' <param name="numeroArchivosKo">Nos informa del número de ficheros que NO se han transferido correctamente</param>
            ''' <returns></returns>
            Function DescargarArchivos(uriCarpetaOrigen As String,
                                       rutaCarpetaLocal As String,
                                       Optional borrarOrigen As Boolean = False,
                                       Optional ByRef numeroArchivosOk As Integer = 0,
                                       Optional ByRef numeroArchivosKo As Integer = 0,
                                       Optional borrarDestinoAntes As Boolean = False) As Boolean
                numeroArchivosOk = 0
                numeroArchivosKo = 0
                If uriCarpetaOrigen.Substring(uriCarpetaOrigen.Length - 1) = "/" Then
                Else
                    uriCarpetaOrigen &= "/"
                End If
                If rutaCarpetaLocal.Substring(rutaCarpetaLocal.Length - 1) = IO.Path.DirectorySeparatorChar Then
                Else
                    rutaCarpetaLocal &= IO.Path.DirectorySeparatorChar
                End If

                Dim ficherosFTP() As String = Nothing
                Dim filaCodeOut As FtpStatusCode = FtpStatusCode.Undefined 'Nos devuelve el código del comando del servidor
                Dim filaStatusOut As String = "" 'Nos devuelve la descripción del mismo
                Dim carpetas() As String = Nothing
                Dim fechas() As DateTime = Nothing
                Dim pesos() As Integer = Nothing

                sh_ListarArchivos(New Uri(uriCarpetaOrigen), usuario, password,
                           filaCodeOut, filaStatusOut,
                           ficherosFTP, carpetas, fechas, pesos)

                Dim carpetaLocalCompleta As String = IO.Path.GetFullPath(rutaCarpetaLocal)
                For Each archivo As String In ficherosFTP
                    If archivo = "" Then
                    Else
                        Dim FicheroCompletoFTP As String = uriCarpetaOrigen & archivo
                        Dim rutaCompletaLocalArchivo As String = rutaCarpetaLocal & archivo
                        If Not IO.Path.GetFullPath(rutaCompletaLocalArchivo).StartsWith(carpetaLocalCompleta, StringComparison.OrdinalIgnoreCase) Then
                            numeroArchivosKo += 1
                            Continue For
                        End If
                        Try
                            If DescargarArchivo(FicheroCompletoFTP, rutaCompletaLocalArchivo, borrarOrigen, borrarDestinoAntes) Then
                                numeroArchivosOk += 1
                            Else
                                numeroArchivosKo += 1
                            End If
                        Catch ex As Exception
                            numeroArchivosKo += 1
                        End Try
                    End If
                Next
                If numeroArchivosKo = 0 And numeroArchivosOk >= 0 Then Return True
                Return False
            End Function

        End Class
    End Class
End Class
