Option Compare Text
Imports System.Net.Mail
Imports TallaVik

<Serializable()>
Public Class __Email
    ''' <summary>
    ''' When a client is supplied or has been built, Enviar uses it as it stands, and the server,
    ''' port, credential and SSL properties below only matter when ClienteSmtp is still Nothing.
    ''' </summary>
    Public Property ClienteSmtp As SmtpClient
    Public Property SmtpServidor As String
    Public Property SmtpPuerto As Integer
    Public Property SmtpAnonimo As Boolean
    Public Property SmtpUsuario As String
    Public Property SmtpPassword As String
    Public Property SmtpSSL As Boolean
    Public Property De As String
    Dim _numeroEnvios As Integer
    Sub New()
        'Usar la configuración por defecto almacenada en el PC del usuario
        Call Me.LeerConfiguracion()
    End Sub
    ''' <summary>
    ''' The server and credential properties stay unset here, so sending relies entirely on the
    ''' supplied client, and the stored configuration is not read.
    ''' </summary>
    Sub New(clienteSmtp_ As SmtpClient, de_ As String)
        Me.ClienteSmtp = clienteSmtp_
        Me.De = de_
    End Sub
    ''' <summary>
    ''' Only stores the settings; the SmtpClient itself is built on the first call to Enviar.
    ''' </summary>
    Sub New(servidorSmtp_ As String,
            de_ As String,
            Optional smtpPuerto_ As Integer = 25,
            Optional smtpAnonimo_ As Boolean = False,
            Optional smtpUsuario_ As String = "",
            Optional smtpPassword_ As String = "",
            Optional smtpSSL_ As Boolean = False)

        Me.SmtpServidor = servidorSmtp_
        Me.De = de_
        Me.SmtpPuerto = smtpPuerto_
        Me.SmtpAnonimo = smtpAnonimo_
        Me.SmtpUsuario = smtpUsuario_
        Me.SmtpPassword = smtpPassword_
        Me.SmtpSSL = smtpSSL_
    End Sub
    ''' <summary>
    ''' Sends with the sender in De, and returns True or lets an exception from building or sending
    ''' the message propagate.
    ''' </summary>
    Function Enviar(para As String,
                    asunto As String,
                    cuerpo As String,
                    Optional CC As String = "",
                    Optional CCO As String = "",
                    Optional archivosAdjuntos As String = "",
                    Optional esHtml As Boolean = False,
                    Optional codificacion As System.Text.Encoding = Nothing,
                    Optional enviarUnCorreoACadaDestinatario As Boolean = False) As Boolean

        ' The client is built once and cached, so later changes to the Smtp properties have no
        ' effect until ClienteSmtp is set back to Nothing.
        If Me.ClienteSmtp Is Nothing Then
            Me.ClienteSmtp = __ClienteSmtp(Me.SmtpServidor,
                                      Me.SmtpPuerto,
                                      Me.SmtpAnonimo,
                                      Me.SmtpUsuario,
                                      Me.SmtpPassword,
                                      Me.SmtpSSL)

        End If
        Return __Enviar(Me.ClienteSmtp, Me.De, para, asunto, cuerpo, CC, CCO, archivosAdjuntos, esHtml, codificacion, enviarUnCorreoACadaDestinatario)
    End Function
    ''' <summary>
    ''' In per-recipient mode this recurses once per address with the flag off, so every actual send
    ''' goes through the single-message branch below.
    ''' </summary>
    Public Shared Function __Enviar(clienteSmtp As SmtpClient, de As String,
                   para As String,
                   asunto As String,
                   cuerpo As String,
                   Optional CC As String = "",
                   Optional CCO As String = "",
                   Optional archivosAdjuntos As String = "",
                   Optional esHtml As Boolean = False,
                   Optional codificacion As System.Text.Encoding = Nothing,
                   Optional enviarUnCorreoACadaDestinatario As Boolean = False) As Boolean

        'Se se pide un correo por destinatario... 
        If enviarUnCorreoACadaDestinatario Then
            'Extraer los destinatarios
            Dim destinatario As String
            Dim hayError As Boolean = False
            Dim para_original As String

            para = para.Replace(",", ";")
            para_original = para
            ' The loop ends only when para is empty, so it relies on VCad taking each extracted
            ' address off para; an empty para sends nothing and returns True.
            Do Until para = ""
                destinatario = Datos.VCad(para, ";")
                ' The single-message branch either returns True or throws, so a failing send stops
                ' the loop and later recipients are not mailed.
                If Not __Enviar(clienteSmtp, de, destinatario, asunto, cuerpo, CC, CCO, archivosAdjuntos, esHtml, codificacion, False) Then
                    hayError = True
                End If
                ' Las copias (CC y CCO) van solo en el primer correo, no una por destinatario
                CC = ""
                CCO = ""
            Loop

            If hayError Then
                Return False
            Else
                Return True
            End If
        Else
            Dim mensaje As MailMessage
            ' Las listas de direcciones van separadas por ";" o por "," (como en el envío de uno por destinatario)
            mensaje = New MailMessage(de, para.Replace(";", ","), asunto, cuerpo)
            ' CC and BCC take the same ";" or "," separated lists as the main recipients.
            If CC <> "" Then mensaje.CC.Add(CC.Replace(";", ","))
            If CCO <> "" Then mensaje.Bcc.Add(CCO.Replace(";", ","))
            If archivosAdjuntos <> "" Then
                Dim archivo As String
                Dim archivos() As String
                ' Attachment paths are split on commas only, so a list separated by ";" is treated
                ' as one file name; blank entries from a trailing comma are skipped.
                archivos = archivosAdjuntos.Split(","c)
                For Each archivo In archivos
                    If archivo.Trim <> "" Then
                        ' A missing file throws before anything is sent, so one bad path cancels
                        ' the whole message.
                        If IO.File.Exists(archivo) Then
                            mensaje.Attachments.Add(New Attachment(archivo))
                        Else
                            Throw New Exception("Archivo a adjuntar no encontrado: " & archivo)
                        End If
                    End If
                Next
            End If
            mensaje.IsBodyHtml = esHtml
            ' Without an explicit encoding the MailMessage default body encoding is kept.
            If codificacion IsNot Nothing Then
                mensaje.BodyEncoding = codificacion
            End If
            clienteSmtp.Send(mensaje)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Builds a client from raw settings and chooses one of three credential modes: anonymous, the
    ''' current process's network credentials, or an explicit user and password.
    ''' </summary>
    Public Shared Function __ClienteSmtp(servidorSmtp As String,
                                         Optional smtpPuerto As Integer = 25,
                                         Optional SmtpAnonimo As Boolean = False,
                                         Optional SmtpUsuario As String = "",
                                         Optional SmtpPassword As String = "",
                                         Optional SmtpUsarSSL As Boolean = False) As SmtpClient
        Dim servidor As SmtpClient
        servidor = New SmtpClient(servidorSmtp, smtpPuerto)
        servidor.EnableSsl = SmtpUsarSSL

        If SmtpAnonimo = True Then
            servidor.UseDefaultCredentials = False
        Else
            ' An empty user and Nothing both match here, because a VB string comparison treats
            ' Nothing as "".
            If SmtpUsuario = "" Then
                servidor.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
            Else
                ' UseDefaultCredentials is set before Credentials because in SmtpClient changing
                ' UseDefaultCredentials replaces Credentials, which would wipe the explicit user
                ' and password.
                servidor.UseDefaultCredentials = False
                servidor.Credentials = New Net.NetworkCredential(SmtpUsuario, SmtpPassword)
            End If
        End If
        Return servidor
    End Function
    ''' <summary>
    ''' Convenience overload that builds a new client on every call and does not cache it, unlike
    ''' the instance Enviar.
    ''' </summary>
    Public Shared Function __Enviar(servidorSmtp As String,
                   de As String,
                   para As String,
                   asunto As String,
                   cuerpo As String,
                   Optional CC As String = "",
                   Optional CCO As String = "",
                   Optional archivosAdjuntos As String = "",
                   Optional esHtml As Boolean = False,
                   Optional codificacion As System.Text.Encoding = Nothing,
                   Optional enviarUnCorreoACadaDestinatario As Boolean = False,
                   Optional smtpPuerto As Integer = 25,
                   Optional SmtpAnonimo As Boolean = False,
                   Optional SmtpUsuario As String = "",
                   Optional SmtpPassword As String = "",
                   Optional SmtpUsarSSL As Boolean = False) As Boolean

        Dim clienteSmtp As SmtpClient  'El cliente de correo
        clienteSmtp = __ClienteSmtp(servidorSmtp, smtpPuerto, SmtpAnonimo, SmtpUsuario, SmtpPassword, SmtpUsarSSL)

        Return __Enviar(clienteSmtp, de, para, asunto, cuerpo, CC, CCO, archivosAdjuntos, esHtml, codificacion, enviarUnCorreoACadaDestinatario)
    End Function
#Region "Configuración"

    ''' <summary>
    ''' Used both for saving and reading, so both sides work on the same file in the user data
    ''' folder.
    ''' </summary>
    Public Shared Function __ArchivoIni() As String
        Return IO.Path.Combine(Sistema.Carpeta.datosUsuario, "Smtp.ini")
    End Function
    Public Function ArchivoIni() As String
        Return __Email.__ArchivoIni
    End Function
    ''' <summary>Guarda la configuración del servidor Smtp en la carpeta de datos del usuario actual</summary>
    ''' <returns>True si almacenó la configuración</returns>
    Function GuardarConfiguracionSmtp() As Boolean
        Return __GuardarConfiguracionSmtp(De, SmtpServidor, SmtpPuerto, SmtpAnonimo, SmtpUsuario, SmtpPassword, SmtpSSL)
    End Function
    ''' <summary>Guarda la configuración del servidor Smtp en la carpeta de datos del usuario actual</summary>
    ''' <returns>True si almacenó la configuración</returns>
    Public Shared Function __GuardarConfiguracionSmtp(email As String, servidor As String, puerto As Integer, anonimo As Boolean, usuario As String, password As String, ssl As Boolean) As Boolean
        ' Writes the whole file anew, so any keys or sections not produced below are lost.
        Dim archivo As String
        archivo = __ArchivoIni()

        Dim ini As String
        ini = "[smtp]"
        ini += vbCrLf & "Email=" & email
        ini += vbCrLf & "Server=" & servidor
        ini += vbCrLf & "Port=" & puerto.ToString
        ' CInt(True) is -1 in VB, so Abs turns True into "1" and False into "0".
        ini += vbCrLf & "SSL=" & Math.Abs(CInt(ssl)).ToString

        ' Only one credential mode is written: Anonymous=1, Default_ID=1 for an empty user, or
        ' User plus an encrypted Password.
        If anonimo Then
            ini += vbCrLf & "Anonymous=1"
        Else
            If usuario = "" Then
                ini += vbCrLf & "Default_ID=1"
            Else
                ini += vbCrLf & "User=" & usuario
                ' The second argument here must match the one given to __DescifrarTexto in
                ' LeerConfiguracion, or the stored password will not read back.
                ini += vbCrLf & "Password=" & Datos.__Cifrado.__CifrarTexto(password, 7)
            End If
        End If

        Sistema.Archivo.GrabarTexto(archivo, ini, False, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Lee la configuración de las credenciales de Smtp de la carpeta de usuario
    ''' y las carga en las propiedades del objeto.
    ''' </summary>
    Public Function LeerConfiguracion() As Boolean
        Dim archivo As String
        archivo = Me.ArchivoIni

        ' With no file, the properties keep their current values and the method still returns
        ' True.
        If IO.File.Exists(archivo) Then
            Dim texto As String
            texto = Sistema.Archivo.LeerTodo(archivo, Nothing)

            ' CRLF is normalised to LF first so files with either line ending split into the same
            ' lines.
            texto = texto.Replace(vbCrLf, vbLf)

            Dim lineas() As String
            lineas = texto.Split(CChar(vbLf))

            Dim linea As String

            Dim linea_actual As String
            linea_actual = ""

            For Each linea In lineas
                linea = linea.Trim

                ' Keys and the section header are matched in upper case, so "[smtp]" and "Server="
                ' are recognised regardless of case.
                Select Case linea.ToUpper
                    Case "[SMTP]"
                        linea_actual = "SMTP"
                    Case Else
                        ' Lines before the [smtp] header are ignored.
                        If linea_actual = "SMTP" Then
                            If linea <> "" Then
                                Dim clave As String
                                Dim valor As String

                                ' Relies on VCad taking the key off linea, so whatever remains
                                ' after the first "=" becomes the value.
                                clave = Datos.VCad(linea, "=")
                                valor = linea
                                Select Case clave.ToUpper
                                    Case "EMAIL" : De = valor
                                    Case "SERVER" : SmtpServidor = valor
                                    Case "PORT" : SmtpPuerto = valor.A_Integer(False)
                                    Case "SSL" : SmtpSSL = valor.A_Boolean
                                    Case "ANONYMOUS" : SmtpAnonimo = valor.A_Boolean
                                    ' Default_ID only clears the anonymous flag; the user stays as
                                    ' it was, which for a file without a User line leads
                                    ' __ClienteSmtp to the process's network credentials.
                                    Case "DEFAULT_ID" : If valor.A_Boolean Then SmtpAnonimo = False
                                    Case "USER" : SmtpUsuario = valor
                                    ' The stored password is decrypted here, so SmtpPassword holds
                                    ' plain text in memory after reading.
                                    Case "PASSWORD" : SmtpPassword = Datos.__Cifrado.__DescifrarTexto(valor, 7)
                                End Select
                            End If
                        End If
                End Select
            Next
        End If

        ' Always returns True, whether or not a file was found or any key was read.
        Return True
    End Function
#End Region

End Class
