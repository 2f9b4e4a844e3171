' Gathers static helpers for a Windows Forms program: the signed-in user name and idle seconds,
' program and data paths, the primary screen, launching files, plain-text clipboard copy and
' paste, registry reads, serial-port messaging and terminal-session process and session lists.
' Serial traffic goes through PuertosSerie.__Enviar. It either drives the PuertoRs232 wrapper over
' the Win32 Rs232 handle class or drives PuertoSerieNet over SerialPort, and each call opens the
' port, writes, collects a reply and closes again. EjecutarArchivo falls back to
' EjecutarArchivoNet when shell32 cannot be loaded. __TerminalServer routes each list to a
' bitness-specific class chosen by EVROLIN.Sistema.Es32bits or, off Windows, to
' System.Diagnostics.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class Sistema
    Public Shared Function DimeNombreUsuario() As String
        If TypeOf My.User.CurrentPrincipal Is System.Security.Principal.WindowsPrincipal Then
            'Devuelve solo el nombre de usuario, sin el dominio
            Dim separado As String() = Split(My.User.Name, "\")
            Return separado(1)
        Else
            'The application is using custom authentication.
            Return My.User.Name
        End If
    End Function

    ''' <summary>
    ''' Mirrors the Win32 LASTINPUTINFO record: a size field followed by the tick count of the last
    ''' keyboard or mouse input. Sequential layout keeps the two Integers in that order, 8 bytes in
    ''' all.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure LASTINPUTINFO
        Public cbSize As Integer
        Public dwTime As Integer
    End Structure

    ''' <summary>
    ''' The record is passed ByRef so the API can write dwTime back into the caller's structure.
    ''' </summary>
    Private Declare Function GetLastInputInfo Lib "User32.dll" (ByRef lastInput As LASTINPUTINFO) As Boolean

    Public Shared Function SegundosInactividad() As Integer
        Dim info As New LASTINPUTINFO
        ' GetLastInputInfo only accepts the call when cbSize holds the structure size, 8 bytes
        ' here, so it must be set before the call.
        info.cbSize = Marshal.SizeOf(info)
        If GetLastInputInfo(info) Then
            ' Both values are milliseconds since system start. The difference divided by 1000 is a
            ' Double that CInt rounds to nearest with ties to even, so 125400 ms gives 125 and
            ' 2500 ms gives 2.
            Return CInt((Environment.TickCount - info.dwTime) / 1000)
        Else
            ' A failed API call reports zero idle seconds instead of throwing, so callers cannot
            ' tell a failure from input that has just happened.
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Application.UserAppDataPath sits under the user's roaming application data folder and ends
    ''' in the product version, and it is created if missing, so each version of the program gets
    ''' its own folder.
    ''' </summary>
    Public Shared ReadOnly Property CarpetaDatosUsuarioConVersion() As String
        Get
            Return Application.UserAppDataPath
        End Get
    End Property

    ''' <summary>
    ''' Full path of the running executable including its file name, not only its folder.
    ''' </summary>
    Public Shared ReadOnly Property RutaPrograma As String
        Get
            Return Application.ExecutablePath
        End Get
    End Property

    ''' <summary>
    ''' Devuelve la pantalla primaria
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property Pantalla As System.Windows.Forms.Screen
        Get
            ' Assigning to the property name sets the value the getter returns, the Visual Basic
            ' equivalent of Return.
            Pantalla = System.Windows.Forms.Screen.PrimaryScreen
        End Get
    End Property

    ''' <summary>
    ''' Devuelve el area de trabajo de la pantalla primaria.
    ''' En teoria excluye aquellas zonas de la pantalla ocupada por la barra de tareas fija
    ''' </summary>
    ''' <returns></returns>
    Public Shared ReadOnly Property Pantalla_rectangle As Rectangle
        Get
            ' WorkingArea leaves out docked bars such as the taskbar, so on a 1920x1080 screen
            ' with a 40-pixel taskbar at the bottom it gives a 1920x1040 rectangle starting at
            ' 0,0.
            Return System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        End Get
    End Property

    ''' <summary>
    ''' Ejecuta archivos .net con Process.Start, opcionalmente con otro usuario
    ''' </summary>
    ''' <param name="rutaArchivo"></param>
    ''' <param name="parametros"></param>
    ''' <param name="carpeta"></param>
    ''' <param name="estiloVentana"></param>
    Public Shared Function EjecutarArchivoNet(ByVal rutaArchivo As String, Optional ByVal parametros As String = "", Optional ByVal carpeta As String = "", Optional ByVal estiloVentana As ProcessWindowStyle = ProcessWindowStyle.Normal, Optional ByVal usuario As String = "", Optional ByVal password As String = "") As Boolean
        ' Builds a ProcessStartInfo from the arguments and starts it through the shell. The
        ' function returns True once Process.Start returns, and any exception Process.Start raises
        ' reaches the caller. An empty carpeta leaves the working directory at its default.
        Dim psi As New ProcessStartInfo

        psi.FileName = rutaArchivo
        psi.Arguments = parametros
        psi.WorkingDirectory = carpeta
        psi.WindowStyle = estiloVentana
        psi.UseShellExecute = True
        psi.CreateNoWindow = False

        ' Credentials are applied only when a user name is given. The password is moved character
        ' by character into a SecureString, which is sealed with MakeReadOnly before
        ' ProcessStartInfo receives it.
        If usuario <> "" Then
            psi.UserName = usuario
            Dim sSecurPwd As New Security.SecureString
            For Each c As Char In password
                sSecurPwd.AppendChar(c)
            Next
            sSecurPwd.MakeReadOnly()
            psi.Password = sSecurPwd
        End If
        System.Diagnostics.Process.Start(psi)

        Return True
    End Function


    ''' <summary>
    ''' ANSI entry point of the shell launch API. Its Integer result is interpreted by
    ''' EjecutarArchivo, where values above 32 mean success.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Show-window values passed as nShowCmd to ShellExecute. EjecutarArchivo's translation
    ''' produces only the first four.
    ''' </summary>
    Public Enum ShellShowWindowStyles As Integer
        SW_OCULTO = 0
        SW_NORMAL = 1
        SW_MINIMIZADO = 2
        SW_MAXIMIZADO = 3
        SW_SHOWNOACTIVATE = 4
        SW_SHOW = 5
        SW_MINIMIZE = 6
        SW_SHOWMINNOACTIVE = 7
        SW_SHOWNA = 8
        SW_RESTORE = 9
        SW_SHOWDEFAULT = 10
    End Enum

    ''' <summary>
    ''' Lanza el archivo con ShellExecute y devuelve true si se ha lanzado.
    ''' <remarks>
    ''' Si ShellExecute devuelve un código de error conocido, lanza una excepción con su descripción.
    ''' </remarks>
    ''' </summary>
    ''' <param name="rutaArchivo"></param>
    ''' <param name="parametros"></param>
    ''' <param name="carpeta"></param>
    ''' <param name="estiloVentana"></param>
    ''' <param name="operation"></param>
    ''' <param name="parentWindow_hWnd"></param>
    ''' <returns></returns>
    Public Shared Function EjecutarArchivo(ByVal rutaArchivo As String, Optional ByVal parametros As String = "", Optional ByVal carpeta As String = "", Optional ByVal estiloVentana As ProcessWindowStyle = ProcessWindowStyle.Normal, Optional ByVal operation As String = "open", Optional ByVal parentWindow_hWnd As Integer = 0) As Boolean
        Dim iResultado As Integer
        ' The ProcessWindowStyle argument is translated to a shell code so both launch routes
        ' accept the same style. Hidden, Maximized and Minimized map to 0, 3 and 2, and Normal or
        ' any other value becomes SW_NORMAL (1).
        Dim estilo As ShellShowWindowStyles


        'traduce el estilo de ventana al de ShellExecute
        Select Case estiloVentana
            Case ProcessWindowStyle.Hidden
                estilo = ShellShowWindowStyles.SW_OCULTO
            Case ProcessWindowStyle.Maximized
                estilo = ShellShowWindowStyles.SW_MAXIMIZADO
            Case ProcessWindowStyle.Minimized
                estilo = ShellShowWindowStyles.SW_MINIMIZADO
            Case Else
                estilo = ShellShowWindowStyles.SW_NORMAL
        End Select

        Try
            ' With parentWindow_hWnd 0 the launch has no owner window. operation is the shell
            ' verb, open by default. Only a missing library or entry point leads to the
            ' Process.Start fallback, and that fallback is called without user credentials.
            iResultado = ShellExecute(parentWindow_hWnd, operation, rutaArchivo, parametros, carpeta, estilo)
        Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException
            ' Without shell32 (Mono) the file or link is opened through Process.Start.
            Return EjecutarArchivoNet(rutaArchivo, parametros, carpeta, estiloVentana)
        End Try

        ' Results above 32 are successes, and negative values are treated the same way. The known
        ' codes 0, 2, 3, 5, 11 and 27 throw an Exception whose message holds the reason and, on a
        ' second line, the path; a missing file returns 2 and gives Archivo no encontrado. Any
        ' other value from 1 to 32 falls to Case Else and is reported as success.
        Select Case iResultado
            Case Is < 0
                Return True
            Case Is > 32
                Return True
            Case 0
                Throw New Exception("Error: Out of memory" + vbCrLf + rutaArchivo)
            Case 2
                Throw New Exception("Archivo no encontrado" + vbCrLf + rutaArchivo)
            Case 3
                Throw New Exception("Ruta no encontrada" + vbCrLf + rutaArchivo)
            Case 5
                Throw New Exception("Acceso denegado" + vbCrLf + rutaArchivo)
            Case 11
                Throw New Exception("Archivo con formato incorrecto" + vbCrLf + rutaArchivo)
            Case 27
                Throw New Exception("El archivo no está asociado a ninguna aplicación" + vbCrLf + rutaArchivo)
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' An empty string returns False and leaves the clipboard untouched. Otherwise the text is
    ''' wrapped in a DataObject with autoconvert on, so readers asking for other text formats also
    ''' receive it, and the object is placed on the clipboard.
    ''' </summary>
    Public Shared Function CopiarTexto(ByVal TextoACopiar As String) As Boolean
        If TextoACopiar <> "" Then
            Dim DATA As New DataObject
            DATA.SetData(DataFormats.Text, True, TextoACopiar)
            Clipboard.SetDataObject(DATA)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copia en el portapapeles el datatable dado
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <returns></returns>
    Public Shared Function CopiarTexto(ByVal DT As DataTable, Optional ByVal IncluirEncabezamiento As Boolean = False) As Boolean
        Dim texto As String
        ' Turns the table into one string through EVROLIN.Datos.A_Texto, passing the header flag
        ' with vbTab and vbCrLf as separators. The return value comes from the string overload, so
        ' empty text gives False.
        texto = EVROLIN.Datos.A_Texto(DT, IncluirEncabezamiento, vbTab, vbCrLf, False, "__", "<CrLf>")
        Return CopiarTexto(texto)
    End Function

    ''' <summary>
    ''' Reads the current clipboard object and returns its text, or an empty string when no text
    ''' format is present.
    ''' </summary>
    Public Shared Function PegarTexto() As String
        Dim iData As IDataObject = Clipboard.GetDataObject
        If iData.GetDataPresent(DataFormats.Text) Then
            Return CType(iData.GetData(DataFormats.Text), String)
        Else
            Return ""
        End If
    End Function

#Region "REGISTRO"
    ''' <summary>
    ''' Thin wrappers over My.Computer.Registry that return the stored object as is, leaving
    ''' conversion to the caller.
    ''' </summary>
    Public Class Registro
        Public Shared Function LeerClave(ByVal Clave As String, ByVal Valor As String, ByVal ValorPorDefecto As String) As Object
            ' Clave must be a full key path beginning with a root name such as HKEY_CURRENT_USER.
            ' When the key exists but the value does not, ValorPorDefecto comes back; when the key
            ' itself is missing, the result is Nothing.
            Return My.Computer.Registry.GetValue(Clave, Valor, ValorPorDefecto)
        End Function

        Public Shared Function LeerClaveLocalMachine(ByVal Clave As String) As Object
            ' Reads a value named Clave directly on the HKEY_LOCAL_MACHINE root key, not a subkey
            ' path. A missing value gives Nothing.
            Return My.Computer.Registry.LocalMachine.GetValue(Clave)
        End Function
    End Class

#End Region


#Region "PUERTOS SERIE"

    Public Class PuertosSerie

        ''' <summary>
        ''' Genera una conexión RS232, la abre, la cierra y dependiendo de si hay que esperar la respuesta
        ''' la devuelve en el parametro respuesta.
        ''' Si está definido el parametro controlInfo, mete la informacion de la cominicación con él
        ''' Si se pide Grabar log añade al archivo Log\LOG_RS232.txt la información de lo enviado y
        ''' la respuesta obtenida si la hubiera
        ''' </summary>
        ''' <param name="puertoSerie"></param>
        ''' <param name="configuracion"></param>
        ''' <param name="mensaje"></param>
        ''' <param name="esperarRespuesta"></param>
        ''' <param name="respuesta"></param>
        ''' <param name="timeOut_ms"></param>
        ''' <param name="grabarLog"></param>
        ''' <param name="controlInfo"></param>
        ''' <param name="usarFuncionRs232">Solo para versiones de sistema menores a 2.0 y compatibilidad con versiones anteriores</param>
        ''' <returns></returns>
        Public Shared Function __Enviar(ByVal puertoSerie As Integer, ByVal configuracion As String, ByVal mensaje As String, ByVal esperarRespuesta As Boolean, Optional ByRef respuesta As String = "", Optional ByVal timeOut_ms As Integer = 10000, Optional ByVal grabarLog As Boolean = False, Optional controlInfo As Control = Nothing, Optional usarFuncionRs232 As Boolean = False, Optional numeroBytesLecturas As Integer = 0) As Boolean
            ' Turns a port number into its name, so 3 becomes COM3, and forwards every argument.
            ' Callers of this overload get a 10000 ms default timeout, because it passes its own
            ' value explicitly instead of the string overload's 3000 ms default.
            Return __Enviar("COM" & puertoSerie, configuracion, mensaje, esperarRespuesta, respuesta, timeOut_ms, grabarLog, controlInfo, usarFuncionRs232, numeroBytesLecturas)
        End Function

        ''' <summary>
        ''' Normal usar esta funcion cuando se usan más de 2 puertos para mantener la compatibilidad.
        ''' Está diseñada para cuando se conocen todos los puertos. Solo hay un puerto: Com1,Com2,Com3,Com4,Com5
        ''' </summary>
        ''' <param name="puertoSerie"></param>
        ''' <param name="configuracion"></param>
        ''' <param name="mensaje"></param>
        ''' <param name="esperarRespuesta"></param>
        ''' <param name="respuesta"></param>
        ''' <param name="timeOut_ms"></param>
        ''' <param name="grabarLog"></param>
        ''' <param name="controlInfo"></param>
        ''' <param name="usarFuncionRs232">Solo para versiones de sistema menores a 2.0 y compatibilidad con versiones anteriores</param>
        ''' <param name="numeroBytesLecturas">Solo para la funcion nueva .NET. Cuando llega este número de bytes rompe la espera de lectura</param>
        ''' <returns></returns>
        Public Shared Function __Enviar(ByVal puertoSerie As String, ByVal configuracion As String, ByVal mensaje As String, ByVal esperarRespuesta As Boolean, Optional ByRef respuesta As String = "", Optional ByVal timeOut_ms As Integer = 3000, Optional ByVal grabarLog As Boolean = False, Optional controlInfo As Control = Nothing, Optional usarFuncionRs232 As Boolean = False, Optional numeroBytesLecturas As Integer = 0) As Boolean
            Dim informacion As String

            ' The outgoing half of the log entry is built before sending: timestamp, port, route
            ' (RS232 or .NET), configuration, the message, its length and the code of each
            ' character. For AB followed by a carriage return the tail reads L=3 Ascii:65-66-13-,
            ' and the raw carriage return inside the message itself is then shown as <CR>.
            If grabarLog Then

                Dim textoFuncion As String
                If usarFuncionRs232 Then
                    textoFuncion = "RS232"
                Else
                    textoFuncion = ".NET"
                End If

                informacion = Format(Now, "G") & " " & puertoSerie & ":" & textoFuncion & "(" & configuracion & ") -> " & mensaje & " L=" & mensaje.Length & " Ascii:"
                For n As Integer = 0 To mensaje.Length - 1
                    informacion &= Asc(mensaje.Substring(n, 1)) & "-"
                Next
                informacion = informacion.Replace(vbCr, "<CR>")
                informacion = informacion.Replace(vbLf, "<LF>")
            Else
                informacion = ""
            End If

            ' usarFuncionRs232 selects the Win32 wrapper, whose EnviarTexto opens, writes, polls
            ' for a reply and closes. Its NoEsperarRespuesta flag is the negation of
            ' esperarRespuesta, and the reply is written back through the ByRef respuesta. Error
            ' dialogs stay on because OmitirMensajeDeError is passed as False.
            If usarFuncionRs232 Then
                Using puertoCom As New MITEVEX.Sistema.PuertosSerie.PuertoRs232(puertoSerie, configuracion)
                    puertoCom.EnviarTexto(mensaje, respuesta, False, Not esperarRespuesta, controlInfo)
                    ' EnviarTexto has already closed the port in its Finally block. Rs232.Close
                    ' skips an invalid handle, so this second call only finds nothing left to
                    ' close.
                    puertoCom.CerrarPuerto()
                End Using
            Else
                ' The .NET route uses a 500 ms write timeout and timeOut_ms as the reply wait.
                ' Enviar opens, writes, waits for vbCr or the deadline and closes. respuesta is
                ' replaced only when a reply is wanted; otherwise the caller's value is kept and
                ' logged.
                Using puertoCom As New PuertoSerieNet(puertoSerie, configuracion, 500, timeOut_ms, numeroBytesLecturas, controlInfo_:=controlInfo)
                    puertoCom.Enviar(mensaje)
                    If esperarRespuesta Then respuesta = puertoCom.DatosRecibidos
                End Using
            End If

            ' The reply half is added to the same entry only after the exchange, in the same
            ' code-per-character form. Any failure while creating the Log folder, reading the
            ' reply or writing the file is swallowed, so logging does not change the result.
            If grabarLog Then
                Try
                    Dim carpeta As String = My.Application.Info.DirectoryPath & "\Log"
                    If Directory.Exists(carpeta) = False Then
                        Directory.CreateDirectory(carpeta)
                    End If
                    Dim informacion2 As String
                    informacion2 = Format(Now, "G") & " <- " & respuesta & " L=" & respuesta.Length & " Ascii:"
                    For n As Integer = 0 To respuesta.Length - 1
                        informacion2 &= Asc(respuesta.Substring(n, 1)) & "-"
                    Next
                    informacion2 = informacion2.Replace(vbCr, "<CR>")
                    informacion2 = informacion2.Replace(vbLf, "<LF>")
                    informacion &= vbCrLf & informacion2 & vbCrLf

                    Dim fichero As String = My.Application.Info.DirectoryPath & "\Log\LOG_RS232.txt"
                    ' The entry goes to Log\LOG_RS232.txt beside the executable through
                    ' EVROLIN.Sistema.Archivo.InsertarTexto. The folder was created just above if
                    ' it was absent.
                    EVROLIN.Sistema.Archivo.InsertarTexto(fichero, informacion, 2000, Nothing)

                Catch ex As Exception

                End Try
            End If

            ' True whenever no exception escapes. Port errors from either route propagate to the
            ' caller instead of producing False.
            Return True
        End Function

        ''' <summary>
        ''' Clears the combo and then adds each serial port name the system reports. On any
        ''' exception it returns False, and the combo may then hold only the names added before the
        ''' failure.
        ''' </summary>
        Public Shared Function RellenaComboPuertosDisponibles(ByVal Combo As ComboBox) As Boolean
            Try
                Combo.Items.Clear()
                For Each sp As String In My.Computer.Ports.SerialPortNames
                    Combo.Items.Add(sp)
                Next
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Desglosa un puerto serie compuesto por coma separando baudios,paridad,databit,stopbit
        ''' </summary>
        ''' <param name="ConfiguracionCompleta"></param>
        ''' <param name="BaudRate"></param>
        ''' <param name="Paridad"></param>
        ''' <param name="DataBits"></param>
        ''' <param name="SB"></param>
        ''' <returns></returns>
        Public Shared Function DesglosaConfiguracion(ByVal ConfiguracionCompleta As String, ByRef BaudRate As Integer, ByRef Paridad As System.IO.Ports.Parity, ByRef DataBits As Integer, ByRef SB As System.IO.Ports.StopBits) As Boolean
            Dim MatConfig() As String

            ' The string is split on commas, and four fields are read by index without a length
            ' check, so a configuration with fewer than four fields throws
            ' IndexOutOfRangeException. For 19200,e,7,1.5 the outputs are 19200 baud, Even parity,
            ' 7 data bits and OnePointFive stop bits.
            MatConfig = ConfiguracionCompleta.Split(",")

            BaudRate = 9600 'por defecto
            ' A non-numeric first field keeps 9600. A numeric one is converted implicitly from
            ' String to Integer.
            If IsNumeric(MatConfig(0)) Then BaudRate = MatConfig(0)

            Paridad = System.IO.Ports.Parity.None 'por defecto
            ' The parity letter is upper-cased but not trimmed, so a field such as ' E' matches no
            ' case and keeps None. Any unknown letter also keeps None.
            Select Case MatConfig(1).ToUpper
                Case "N" : Paridad = System.IO.Ports.Parity.None
                Case "O" : Paridad = System.IO.Ports.Parity.Odd
                Case "S" : Paridad = System.IO.Ports.Parity.Space
                Case "E" : Paridad = System.IO.Ports.Parity.Even
                Case "M" : Paridad = System.IO.Ports.Parity.Mark
            End Select

            DataBits = 8 'por defecto
            If IsNumeric(MatConfig(2)) Then DataBits = MatConfig(2)

            SB = System.IO.Ports.StopBits.One 'por defecto
            ' Stop bits are trimmed before matching. Anything other than 1, 2, 1.5 or N keeps One.
            Select Case MatConfig(3).Trim.ToUpper
                Case "1" : SB = System.IO.Ports.StopBits.One
                Case "2" : SB = System.IO.Ports.StopBits.Two
                Case "1.5" : SB = System.IO.Ports.StopBits.OnePointFive
                Case "N" : SB = System.IO.Ports.StopBits.None
            End Select

            ' The result is True whenever the method returns, because each parse problem either
            ' falls back to a default or throws; the Boolean carries no information.
            Return True
        End Function


        ''' <summary>
        ''' Clase que controla un puerto RS232 de cualquier Windows
        ''' </summary>
        ''' <remarks>
        ''' Esta funcionalidad se encuentra perfectamente recogida en el espacio de nombres de .net SerialPort
        ''' Se mantiene esta clase para poder mantener la compatibilidad con las aplicaciones bajo sistema de 1.1
        ''' </remarks>
        Public Class PuertoRs232
            Implements IDisposable

            ''' <summary>
            ''' The Win32 port object this wrapper opens and closes for each exchange. TicReloj
            ''' reads replies from its receive buffer.
            ''' </summary>
            Private _Puerto As New Rs232
            ''' <summary>
            ''' Interval timer whose Tick handler, TicReloj, drains incoming bytes into Respuesta
            ''' while EnviarTexto waits.
            ''' </summary>
            Friend WithEvents TmrRead As New Timer
            ''' <summary>
            ''' Rewritten by AbrirPuerto on every attempt: cleared at the start and set when opening
            ''' throws.
            ''' </summary>
            Dim mvarHayErrorAbriendo As Boolean
            ''' <summary>
            ''' Reflects the last AbrirPuerto or CerrarPuerto outcome of this wrapper, not the
            ''' handle state inside Rs232.
            ''' </summary>
            Private _EstaAbierto As Boolean

            <DllImport("Kernel32", EntryPoint:="CloseHandle")>
            Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
            End Function

            ReadOnly Property HayErrorAbriendo() As Boolean
                Get
                    Return mvarHayErrorAbriendo
                End Get
            End Property

            ReadOnly Property EstaAbierto() As Boolean
                Get
                    Return _EstaAbierto
                End Get
            End Property

            ''' <summary>
            ''' Collects received characters during an EnviarTexto call. It is cleared before each
            ''' write and copied out in the Finally block.
            ''' </summary>
            Property Respuesta() As String

            ''' <summary>
            ''' Ejemplo de esta propiedad CON1
            ''' </summary>
            ''' <value></value>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Property NombrePuerto As String

            ''' <summary>
            ''' Ejemplo de esta propiedad 1 (si es COM1)
            ''' </summary>
            ''' <value></value>
            ''' <returns></returns>
            ''' <remarks></remarks>
            ReadOnly Property NumeroPuerto As Integer
                Get
                    ' Returns the number after a COM prefix in any letter case: COM12 gives 12 and
                    ' com3 gives 3. A three-character name, another prefix or a non-numeric tail
                    ' reaches Return Nothing, which for an Integer property is 0.
                    If NombrePuerto <> "" Then
                        If NombrePuerto.Length > 3 Then
                            If NombrePuerto.Substring(0, 3).ToUpper = "COM" Then
                                Dim mipuerto As String = NombrePuerto.Substring(3)
                                If IsNumeric(mipuerto) Then
                                    Return CType(mipuerto, Integer)
                                End If
                            End If
                        End If
                    End If
                    Return Nothing
                End Get
            End Property

            ''' <summary>
            ''' Ejemplo de esta propiedad 19200,N,8,1
            ''' </summary>
            ''' <value></value>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Property ConfiguracionPuerto As String

            ''' <summary>
            ''' Devuelve true si el puerto indicado en la propiedad NombrePuerto existe
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function ExistePuerto() As Boolean
                ' A port counts as existing when it opens with the current configuration; it is
                ' then closed at once. An empty name reports False, and so does a port held by
                ' another process, since the open is exclusive. AbrirPuerto is called without a
                ' message box.
                Dim existe As Boolean
                Try
                    If NombrePuerto = "" Then
                        Return False
                    End If

                    If AbrirPuerto Then
                        CerrarPuerto()
                        Return True
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    existe = False
                End Try
                Return existe
            End Function

            ''' <summary>
            ''' Devuelve true si es un puerto modem
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function EsUnModem() As Boolean
                ' Opens with the error dialog enabled, sends AT with a carriage return and waits
                ' 200 ms. The one-byte read then waits at most the Rs232 read timeout, 70 ms by
                ' default. Any byte counts as a modem answer, while a timeout makes Read throw and
                ' is reported as not a modem. The port is closed on both paths.
                If AbrirPuerto(True) Then
                    'envía una instrucción al módem y espera 200 milisegundos
                    _Puerto.Write(System.Text.ASCIIEncoding.ASCII.GetBytes("AT" & vbCr))
                    System.Threading.Thread.Sleep(200)
                    Application.DoEvents()
                    Try
                        'si el módem no responde, la lectura lanza una excepción
                        _Puerto.Read(1)
                        _Puerto.ClearInputBuffer()
                        CerrarPuerto()
                        Return True
                    Catch ex As Exception
                        CerrarPuerto()
                        Return False
                    End Try
                Else
                    Return False
                End If
            End Function

            ''' <summary>
            ''' Abre el puerto segun la configuración establecida en NombrePuerto y ConfiguracionPuerto
            ''' Indica si ha sido abierto correctamente
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function AbrirPuerto(Optional ByVal DarMensajeError As Boolean = False) As Boolean
                Try
                    ' Defaults apply field by field when ConfiguracionPuerto leaves a field out:
                    ' 115200 baud, no parity, 8 data bits, 1 stop bit and a 4096-byte queue.
                    Dim _BaudRate As Integer = 115200
                    Dim Config As String = ConfiguracionPuerto
                    Dim mInfo As String
                    Dim _Parity As Rs232.DataParity = Rs232.DataParity.Parity_None
                    Dim _DataBit As Integer = 8
                    Dim _StopBit As Rs232.DataStopBit = Rs232.DataStopBit.StopBit_1
                    Dim _BufferSize As Integer = 4096

                    mvarHayErrorAbriendo = False

                    ' The successive EVROLIN.Datos.VCad results from Config are taken in turn as
                    ' baud rate, parity letter, data bits, stop bits and buffer size. Each numeric
                    ' field goes through CType to Integer, so a non-numeric value throws into the
                    ' Catch, which marks HayErrorAbriendo and returns False. Zero or negative
                    ' numbers keep the default.
                    mInfo = EVROLIN.Datos.VCad(Config, ",")
                    If mInfo <> "" Then
                        If (CType(mInfo, Integer)) > 0 Then
                            'Si la velocidad es numérica y mayor que 0, la ponemos
                            _BaudRate = CType(mInfo, Integer)
                        End If
                        mInfo = EVROLIN.Datos.VCad(Config, ",")
                        ' Only N, O, E and M are recognised. S has no counterpart in
                        ' Rs232.DataParity and, like any other letter, keeps no parity.
                        Select Case UCase(mInfo)
                            Case "N" : _Parity = Rs232.DataParity.Parity_None
                            Case "O" : _Parity = Rs232.DataParity.Pariti_Odd
                            Case "E" : _Parity = Rs232.DataParity.Parity_Even
                            Case "M" : _Parity = Rs232.DataParity.Parity_Mark
                        End Select

                        mInfo = EVROLIN.Datos.VCad(Config, ",")
                        If mInfo <> "" Then
                            If (CType(mInfo, Integer)) > 0 Then
                                'Tamaño de bits
                                _DataBit = CType(mInfo, Integer)
                            End If
                            mInfo = EVROLIN.Datos.VCad(Config, ",")
                            ' Only 1 and 2 are recognised. 1.5 keeps the single stop bit because
                            ' DataStopBit has no such member.
                            Select Case Trim(mInfo)
                                Case "1" : _StopBit = Rs232.DataStopBit.StopBit_1
                                Case "2" : _StopBit = Rs232.DataStopBit.StopBit_2
                            End Select

                            ' An optional fifth field sets both Win32 queue sizes, so
                            ' 19200,N,8,1,1024 opens with 1024-byte input and output queues.
                            mInfo = EVROLIN.Datos.VCad(Config, ",")
                            If mInfo <> "" Then
                                If CType(mInfo, Integer) > 0 Then
                                    'Tamaño Buffer lectura
                                    _BufferSize = CType(mInfo, Integer)
                                End If
                            End If
                        End If
                    End If

                    ' Rs232.Open raises CIOChannelException on failure. The Catch below turns that
                    ' into a False return instead of an exception.
                    _Puerto.Open(NombrePuerto, _BaudRate, _DataBit, _Parity, _StopBit, _BufferSize)
                    _EstaAbierto = True
                    Return True

                Catch ex As Exception
                    mvarHayErrorAbriendo = True
                    ' With DarMensajeError the full exception text is shown in a message box,
                    ' together with the port name and configuration, before returning.
                    If DarMensajeError Then MsgBox("Error al abrir el puerto " & NombrePuerto & "(" & ConfiguracionPuerto & ")" & vbCrLf & ex.ToString)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Cierra el puerto
            ''' </summary>
            ''' <remarks></remarks>
            Function CerrarPuerto() As Boolean
                'Cerramos la conexión
                Try
                    ' Rs232.Close skips an already invalid handle, so CerrarPuerto can be called
                    ' repeatedly. _EstaAbierto is cleared only when Close returns normally.
                    _Puerto.Close()
                    _EstaAbierto = False
                    Return True

                Catch ex As Exception
                    Return False

                End Try
            End Function

            ''' <summary>
            ''' Forma definitva de enviar datos por el puerto serie
            ''' </summary>
            ''' <param name="Texto"></param>
            ''' <returns></returns>
            Function EnviarTexto(ByVal Texto As String, Optional ByRef textoRespuesta As String = "", Optional ByVal OmitirMensajeDeError As Boolean = False, Optional ByVal NoEsperarRespuesta As Boolean = False, Optional LInfo As Control = Nothing) As Boolean
                ' Runs one exchange: open, start polling, write, give the reply 200 ms, let queued
                ' events run, then close in Finally. The open result is not checked. When the port
                ' fails to open, the following Write throws because the handle is invalid, and
                ' that exception reaches the caller after Finally has run.
                Dim EstadoFinal As Boolean = False
                Dim usarLinfo As Boolean = False
                Try
                    If LInfo IsNot Nothing Then usarLinfo = True

                    If usarLinfo Then
                        LInfo.Text = "Abriendo " & NombrePuerto
                        LInfo.Refresh()
                    End If
                    ' OmitirMensajeDeError False becomes DarMensajeError True, so a failed open
                    ' shows a dialog unless the caller asked to omit it.
                    AbrirPuerto(OmitirMensajeDeError = False)
                    'Llamamos al Timer para que vaya leyendo los datos del buffer de recepcion
                    Respuesta = ""
                    ' The timer starts before the write so that bytes arriving right after it are
                    ' picked up. With NoEsperarRespuesta it stays off and Respuesta remains empty.
                    If NoEsperarRespuesta = False Then
                        TmrRead.Interval = 100
                        TmrRead.Enabled = True
                    End If

                    If usarLinfo Then
                        LInfo.Text = NombrePuerto & " enviando"
                        LInfo.Refresh()
                    End If
                    ' The text goes out as ASCII, so characters above code 127 are sent as
                    ' question marks.
                    _Puerto.Write(System.Text.ASCIIEncoding.ASCII.GetBytes(Texto))
                    If NoEsperarRespuesta = False Then
                        If usarLinfo Then
                            LInfo.Text = NombrePuerto & " recibiendo"
                            LInfo.Refresh()
                        End If
                        ' The timer Tick is raised on this same thread, so nothing is read during
                        ' the sleep; incoming bytes wait in the driver queue.
                        System.Threading.Thread.Sleep(200)  ' para el proceso durante un tiempo
                    End If

                    ' DoEvents lets the pending Tick run TicReloj. At that point the bytes queued
                    ' during the sleep are moved into Respuesta.
                    Application.DoEvents() 'para mover la interfaz durante el proceso

                    If usarLinfo Then
                        LInfo.Text = "Cerrando " & NombrePuerto
                        LInfo.Refresh()
                    End If

                Catch ex As Exception
                    Throw ex
                Finally
                    ' Whatever happened, the collected text is handed back, the timer stopped and
                    ' the port closed. EstadoFinal is set only here, so a normal return is always
                    ' True.
                    textoRespuesta = Respuesta
                    TmrRead.Enabled = False
                    EstadoFinal = True
                    If usarLinfo = True Then
                        LInfo.Text = ""
                        LInfo.Refresh()
                    End If

                    CerrarPuerto()
                End Try
                Return EstadoFinal
            End Function

            Private Sub TicReloj(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrRead.Tick
                'Actualizar los datos recibidos
                Try
                    Dim sWord As String
                    ' Reads one byte at a time and appends it to Respuesta. Read either returns
                    ' the count read or throws when fewer bytes arrive within the Rs232 read
                    ' timeout. The loop therefore ends through the Catch, which also stops the
                    ' timer, so a reply is taken in one drain.
                    Do Until _Puerto.Read(1) = -1
                        ' Chr turns the byte code into a character, 65 giving A.
                        sWord = Chr(_Puerto.InputStream(0))
                        Respuesta += sWord
                    Loop
                Catch ex As Exception
                    TmrRead.Enabled = False
                End Try

            End Sub


            ''' <summary>
            ''' Only stores name and configuration. The port is opened later by AbrirPuerto, so
            ''' construction does not touch the device.
            ''' </summary>
            Sub New(ByVal nombrePuerto_ As String, ByVal configuracionPuerto_ As String)
                _NombrePuerto = nombrePuerto_
                _ConfiguracionPuerto = configuracionPuerto_
            End Sub

            Private disposedValue As Boolean = False        ' To detect redundant calls

            ' This code added by Visual Basic to correctly implement the disposable pattern.
            Public Sub Dispose() Implements IDisposable.Dispose
                Dispose(True)
                GC.SuppressFinalize(Me)
            End Sub

            ''' <summary>
            ''' Dispose only records that it ran. The handle is released through CerrarPuerto, which
            ''' EnviarTexto calls in its Finally and __Enviar calls again before its Using block
            ''' ends.
            ''' </summary>
            Protected Overridable Sub Dispose(ByVal disposing As Boolean)
                If Not Me.disposedValue Then
                    If disposing Then
                    End If
                End If
                Me.disposedValue = True
            End Sub


#Region "CLASE RS232"

            'Clase para la utilización del puerto serie en Windows
            'Reemplaza al control MSComm de VB6

            '  Puerto de comunicaciones RS-232 a alto nivel
            '    Orientado a sesión: lectura síncrona
            '                        escritura asíncrona
            '                        eventos de línea y del puerto
            '    Buffers de almacenamento en memoria configurables

            '==============================================================================================

            Private Class Rs232

#Region " Variable locales y constantes "

                ''' <summary>
                ''' PurgeComm flags: the abort flags cancel pending operations and the clear flags
                ''' empty the driver queues. They combine with Or.
                ''' </summary>
                Private Const PURGE_RXABORT As Integer = &H2
                Private Const PURGE_RXCLEAR As Integer = &H8
                Private Const PURGE_TXABORT As Integer = &H1
                Private Const PURGE_TXCLEAR As Integer = &H4

                ''' <summary>
                ''' Access, creation and overlapped flags for CreateFile. GENERIC_READ Or
                ''' GENERIC_WRITE opens the port for both directions.
                ''' </summary>
                Private Const GENERIC_READ As Integer = &H80000000
                Private Const GENERIC_WRITE As Integer = &H40000000
                Private Const OPEN_EXISTING As Integer = &H3
                ''' <summary>
                ''' Marks a closed port in mhRS. IsOpen, Close and every I/O method test against it.
                ''' </summary>
                Private Const INVALID_HANDLE_VALUE As Integer = -1
                Private Const IO_BUFFER_SIZE As Integer = 1024
                Private Const FILE_FLAG_OVERLAPPED As Integer = &H40000000
                ''' <summary>
                ''' ERROR_IO_PENDING means an overlapped call was queued. WAIT_OBJECT_0 and
                ''' WAIT_TIMEOUT are what WaitForSingleObject returns when the event fires or the
                ''' wait expires.
                ''' </summary>
                Private Const ERROR_IO_PENDING As Integer = 997
                Private Const WAIT_OBJECT_0 As Integer = 0
                Private Const ERROR_IO_INCOMPLETE As Integer = 996
                Private Const WAIT_TIMEOUT As Integer = &H102
                ''' <summary>
                ''' &amp;HFFFFFFFF is -1 as an Integer, the value WaitForSingleObject treats as a
                ''' wait without limit.
                ''' </summary>
                Private Const INFINITE As Integer = &HFFFFFFFF

                ''' <summary>
                ''' Win32 handle of the open port, held as an Integer. It is INVALID_HANDLE_VALUE
                ''' whenever the port is closed.
                ''' </summary>
                Private mhRS As Integer = INVALID_HANDLE_VALUE
                Private msPort As String = "COM1"
                ''' <summary>
                ''' Read timeout in milliseconds, applied through pSetTimeout. It is also the wait
                ''' limit for an overlapped read.
                ''' </summary>
                Private miTimeout As Integer = 70
                Private miBaudRate As Integer = 9600
                Private meParity As DataParity = DataParity.Parity_None
                ''' <summary>
                ''' Starts at 0, which names no DataStopBit member. AbrirPuerto passes 1 or 2 before
                ''' every Open.
                ''' </summary>
                Private meStopBit As DataStopBit = 0
                Private miDataBit As Integer = 8
                Private miBufferSize As Integer = 512
                ''' <summary>
                ''' Receive buffer, reallocated to the requested size on every read. InputStream
                ''' exposes it directly.
                ''' </summary>
                Private mabtRxBuf() As Byte

                ''' <summary>
                ''' NonOverlapped (0) unless WorkingMode is set. It chooses between synchronous and
                ''' event-based I/O in Open, Read and Write.
                ''' </summary>
                Private meMode As Mode
                ''' <summary>
                ''' mbWaitOnRead marks an overlapped read still pending, so the next read waits on
                ''' it instead of issuing another. mbWaitOnWrite makes AsyncWrite refuse while a
                ''' write is in flight.
                ''' </summary>
                Private mbWaitOnRead As Boolean
                Private mbWaitOnWrite As Boolean
                Private mbWriteErr As Boolean
                ''' <summary>
                ''' Separate OVERLAPPED records. muOverlapped keeps its event across reads, and
                ''' Close frees it. muOverlappedW gets a new event for each write.
                ''' </summary>
                Private muOverlapped As OVERLAPPED
                Private muOverlappedW As OVERLAPPED
                Private muOverlappedE As OVERLAPPED
                ''' <summary>
                ''' Arguments handed from AsyncRead and AsyncWrite to the parameterless thread entry
                ''' points _R and _W.
                ''' </summary>
                Private mabtTmpTxBuf() As Byte
                Private moThreadTx As Threading.Thread
                Private moThreadRx As Threading.Thread
                Private miTmpBytes2Read As Integer
                Private meMask As EventMasks

#End Region

#Region "Structures "

                ''' <summary>
                ''' Mirrors the Win32 COMMCONFIG layout, byte-packed, with an embedded DCB.
                ''' </summary>
                <StructLayout(LayoutKind.Sequential, Pack:=1)> _
                Private Structure COMMCONFIG
                    Public dwSize As Integer
                    Public wVersion As Short
                    Public wReserved As Short
                    Public dcbx As DCB
                    Public dwProviderSubType As Integer
                    Public dwProviderOffset As Integer
                    Public dwProviderSize As Integer
                    Public wcProviderData As Byte
                End Structure

                ''' <summary>
                ''' Five millisecond limits passed to SetCommTimeouts; pSetTimeout fills them.
                ''' </summary>
                <StructLayout(LayoutKind.Sequential, Pack:=1)> _
                Private Structure COMMTIMEOUTS
                    Public ReadIntervalTimeout As Integer
                    Public ReadTotalTimeoutMultiplier As Integer
                    Public ReadTotalTimeoutConstant As Integer
                    Public WriteTotalTimeoutMultiplier As Integer
                    Public WriteTotalTimeoutConstant As Integer
                End Structure

                ''' <summary>
                ''' Byte-packed Win32 DCB: three Integers, three Shorts, eight single bytes and a
                ''' final Short add up to 28 bytes. Bits1 carries the packed flag bits, which
                ''' BuildCommDCB sets from the mode string rather than this code.
                ''' </summary>
                <StructLayout(LayoutKind.Sequential, Pack:=1)> _
                Private Structure DCB
                    Public DCBlength As Integer
                    Public BaudRate As Integer
                    Public Bits1 As Integer
                    Public wReserved As Short
                    Public XonLim As Short
                    Public XoffLim As Short
                    Public ByteSize As Byte
                    Public Parity As Byte
                    Public StopBits As Byte
                    Public XonChar As Byte
                    Public XoffChar As Byte
                    Public ErrorChar As Byte
                    Public EofChar As Byte
                    Public EvtChar As Byte
                    Public wReserved2 As Short
                End Structure

                ''' <summary>
                ''' Win32 OVERLAPPED as five Integers, 20 bytes. hEvent holds the event handle the
                ''' overlapped helpers wait on.
                ''' </summary>
                <StructLayout(LayoutKind.Sequential, Pack:=1)> _
                Structure OVERLAPPED
                    Public Internal As Integer
                    Public InternalHigh As Integer
                    Public Offset As Integer
                    Public OffsetHigh As Integer
                    Public hEvent As Integer
                End Structure

#End Region

#Region "Enumerations"

                ''' <summary>
                ''' The values are the stop-bit counts written into the BuildCommDCB mode string.
                ''' </summary>
                Enum DataStopBit
                    StopBit_1 = 1
                    StopBit_2 = 2
                End Enum

                ''' <summary>
                ''' The numeric value indexes the letter string NOEM in Open, so Parity_Even (2)
                ''' becomes E.
                ''' </summary>
                Enum DataParity
                    Parity_None = 0
                    Pariti_Odd = 1
                    Parity_Even = 2
                    Parity_Mark = 3
                End Enum

                Enum Mode
                    NonOverlapped = 0
                    Overlapped = 1
                End Enum

                ''' <summary>
                ''' Function codes passed to EscapeCommFunction by the Dtr and Rts setters.
                ''' </summary>
                Private Enum Lines
                    SetRts = 3
                    ClearRts = 4
                    SetDtr = 5
                    ClearDtr = 6
                    ResetDev = 7
                    SetBreak = 8
                    ClearBreak = 9
                End Enum

                ''' <summary>
                ''' Bits of the value returned by GetCommModemStatus; several may be set at once.
                ''' </summary>
                <Flags()> _
                Enum ModemStatusBits
                    ClearToSendOn = &H10
                    DataSetReadyOn = &H20
                    RingIndicatorOn = &H40
                    CarrierDetect = &H80
                End Enum

                ''' <summary>
                ''' Event bits meant for SetCommMask and WaitCommEvent and carried by the CommEvent
                ''' event.
                ''' </summary>
                <Flags()> _
                Enum EventMasks
                    RxChar = &H1
                    RXFlag = &H2
                    TxBufferEmpty = &H4
                    ClearToSend = &H8
                    DataSetReady = &H10
                    ReceiveLine = &H20
                    [Break] = &H40
                    StatusError = &H80
                    Ring = &H100
                End Enum

                ''' <summary>
                ''' Named wrappers over the PURGE constants so Open and the write paths can combine
                ''' them with Or.
                ''' </summary>
                Private Enum PurgeBuffers
                    RXAbort = PURGE_RXABORT
                    RXClear = PURGE_RXCLEAR
                    TxAbort = PURGE_TXABORT
                    TxClear = PURGE_TXCLEAR
                End Enum

#End Region

#Region "DLL imports"

                <DllImport("kernel32.dll", EntryPoint:="BuildCommDCB")> _
                Private Shared Function BuildCommDCB(ByVal lpDef As String, _
                                                     ByRef lpDCB As DCB) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="ClearCommError")> _
                Private Shared Function ClearCommError(ByVal hFile As Integer, _
                                                       ByVal lpErrors As Integer, _
                                                       ByVal l As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="CloseHandle")> _
                Private Shared Function CloseHandle(ByVal hObject As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="CreateEvent")> _
                Private Shared Function CreateEvent(ByVal lpEventAttributes As Integer, _
                                                    ByVal bManualReset As Integer, _
                                                    ByVal bInitialState As Integer, _
                                <MarshalAs(UnmanagedType.LPStr)> _
                                                    ByVal lpName As String) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="CreateFile")> _
                Private Shared Function CreateFile(<MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String, _
                                                   ByVal dwDesiredAccess As Integer, _
                                                   ByVal dwShareMode As Integer, _
                                                   ByVal lpSecurityAttributes As Integer, _
                                                   ByVal dwCreationDisposition As Integer, _
                                                   ByVal dwFlagsAndAttributes As Integer, _
                                                   ByVal hTemplateFile As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="EscapeCommFunction")> _
                Private Shared Function EscapeCommFunction(ByVal hFile As Integer, _
                                                           ByVal ifunc As Integer) As Boolean
                End Function

                ''' <summary>
                ''' Two FormatMessage declarations exist. pErr2Text passes a StringBuilder, so
                ''' overload resolution picks the FormatMessageA declaration, which can write into
                ''' the buffer.
                ''' </summary>
                <DllImport("kernel32.dll", EntryPoint:="FormatMessage")> _
                Private Shared Function FormatMessage(ByVal dwFlags As Integer, _
                                                      ByVal lpSource As Integer, _
                                                      ByVal dwMessageId As Integer, _
                                                      ByVal dwLanguageId As Integer, _
                                <MarshalAs(UnmanagedType.LPStr)> ByVal lpBuffer As String, _
                                                      ByVal nSize As Integer, _
                                                      ByVal Arguments As Integer) As Integer
                End Function

                Private Declare Function FormatMessage Lib "kernel32" Alias "FormatMessageA" (ByVal dwFlags As Integer, ByVal lpSource As Integer, ByVal dwMessageId As Integer, ByVal dwLanguageId As Integer, ByVal lpBuffer As System.Text.StringBuilder, ByVal nSize As Integer, ByVal Arguments As Integer) As Integer

                <DllImport("kernel32.dll", EntryPoint:="GetCommState")> _
                Private Shared Function GetCommState(ByVal hCommDev As Integer, _
                                                     ByRef lpDCB As DCB) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="GetCommTimeouts")> _
                Private Shared Function GetCommTimeouts(ByVal hFile As Integer, _
                                                        ByRef lpCommTimeouts As COMMTIMEOUTS) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="GetLastError")> _
                Private Shared Function GetLastError() As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="GetOverlappedResult")> _
                Private Shared Function GetOverlappedResult(ByVal hFile As Integer, _
                                                            ByRef lpOverlapped As OVERLAPPED, _
                                                            ByRef lpNumberOfBytesTransferred As Integer, _
                                                            ByVal bWait As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="PurgeComm")> _
                Private Shared Function PurgeComm(ByVal hFile As Integer, _
                                                  ByVal dwFlags As Integer) As Integer
                End Function

                ''' <summary>
                ''' ReadFile fills Buffer and reports the count read. In synchronous mode a fresh
                ''' empty OVERLAPPED is passed by reference.
                ''' </summary>
                <DllImport("kernel32.dll", EntryPoint:="ReadFile")> _
                Private Shared Function ReadFile(ByVal hFile As Integer, _
                                                 ByVal Buffer() As Byte, _
                                                 ByVal nNumberOfBytesToRead As Integer, _
                                                 ByRef lpNumberOfBytesRead As Integer, _
                                                 ByRef lpOverlapped As OVERLAPPED) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="SetCommTimeouts")> _
                Private Shared Function SetCommTimeouts(ByVal hFile As Integer, _
                                                        ByRef lpCommTimeouts As COMMTIMEOUTS) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="SetCommState")> _
                Private Shared Function SetCommState(ByVal hCommDev As Integer, _
                                                     ByRef lpDCB As DCB) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="SetupComm")> _
                Private Shared Function SetupComm(ByVal hFile As Integer, _
                                                  ByVal dwInQueue As Integer, _
                                                  ByVal dwOutQueue As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="GetCommModemStatus")> _
                Public Shared Function GetCommModemStatus(ByVal hFile As Integer, _
                                                          ByRef lpModemStatus As Integer) As Boolean
                End Function

                <DllImport("kernel32.dll", EntryPoint:="SetCommMask")> _
                Private Shared Function SetCommMask(ByVal hFile As Integer, _
                                                    ByVal lpEvtMask As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="WaitCommEvent")> _
                Private Shared Function WaitCommEvent(ByVal hFile As Integer, _
                                                      ByRef Mask As EventMasks, _
                                                      ByRef lpOverlap As OVERLAPPED) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="WaitForSingleObject")> _
                Private Shared Function WaitForSingleObject(ByVal hHandle As Integer, _
                                                            ByVal dwMilliseconds As Integer) As Integer
                End Function

                <DllImport("kernel32.dll", EntryPoint:="WriteFile")> _
                Private Shared Function WriteFile(ByVal hFile As Integer, _
                                                  ByVal Buffer() As Byte, _
                                                  ByVal nNumberOfBytesToWrite As Integer, _
                                                  ByRef lpNumberOfBytesWritten As Integer, _
                                                  ByRef lpOverlapped As OVERLAPPED) As Integer
                End Function


#End Region

#Region "Exceptions"

                ''' <summary>
                ''' Base exception for channel failures. Open wraps every error in it and keeps the
                ''' original as InnerException.
                ''' </summary>
                Public Class CIOChannelException : Inherits ApplicationException
                    Public Sub New(ByVal Message As String)
                        MyBase.New(Message)
                    End Sub
                    Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
                        MyBase.New(Message, InnerException)
                    End Sub
                End Class

                ''' <summary>
                ''' Raised for read timeouts, both overlapped and synchronous. Read re-wraps it in
                ''' an ApplicationException, so callers see it as the InnerException.
                ''' </summary>
                Public Class IOTimeoutException : Inherits CIOChannelException
                    Public Sub New(ByVal Message As String)
                        MyBase.New(Message)
                    End Sub
                    Public Sub New(ByVal Message As String, ByVal InnerException As Exception)
                        MyBase.New(Message, InnerException)
                    End Sub

                End Class

#End Region

#Region "Events"

                ''' <summary>
                ''' DataReceived passes the whole receive buffer, sized to the request, once an
                ''' overlapped read completes. TxCompleted follows a confirmed overlapped write.
                ''' </summary>
                Public Event DataReceived(ByVal Source As Rs232, ByVal DataBuffer() As Byte)
                Public Event TxCompleted(ByVal Source As Rs232)
                Public Event CommEvent(ByVal Source As Rs232, ByVal Mask As EventMasks)

#End Region

#Region "properties"

                ''' <summary>
                ''' BaudRate, BufferSize, DataBit, Parity, Port and StopBit are plain settings read
                ''' by Open. Changing them on an open port has no effect until the next Open.
                ''' </summary>
                Public Property BaudRate() As Integer
                    Get
                        Return Me.miBaudRate
                    End Get
                    Set(ByVal Value As Integer)
                        Me.miBaudRate = Value
                    End Set
                End Property

                Public Property BufferSize() As Integer
                    Get
                        Return Me.miBufferSize
                    End Get
                    Set(ByVal Value As Integer)
                        Me.miBufferSize = Value
                    End Set
                End Property

                Public Property DataBit() As Integer
                    Get
                        Return Me.miDataBit
                    End Get
                    Set(ByVal Value As Integer)
                        Me.miDataBit = Value
                    End Set
                End Property

                ''' <summary>
                ''' Drives the DTR line only while the port is open; on a closed port the assignment
                ''' is ignored. Rts below works the same way.
                ''' </summary>
                Public WriteOnly Property Dtr() As Boolean
                    Set(ByVal Value As Boolean)
                        If Me.mhRS <> INVALID_HANDLE_VALUE Then
                            If Value = True Then
                                EscapeCommFunction(Me.mhRS, Lines.SetDtr)
                            Else
                                EscapeCommFunction(Me.mhRS, Lines.ClearDtr)
                            End If
                        End If
                    End Set
                End Property

                ''' <summary>
                ''' Returns the array itself, so later reads overwrite what the caller holds.
                ''' TicReloj reads element 0 after each one-byte Read.
                ''' </summary>
                Public Overridable ReadOnly Property [InputStream]() As Byte()
                    Get
                        Return (mabtRxBuf)
                    End Get
                End Property

                ''' <summary>
                ''' Decodes the whole receive buffer as ASCII.
                ''' </summary>
                Public Overridable ReadOnly Property [InputStreamString]() As String
                    Get
                        Dim oAscii As New System.Text.ASCIIEncoding
                        Return oAscii.GetString(InputStream)
                    End Get
                End Property

                Public ReadOnly Property IsOpen() As Boolean
                    Get
                        Return (Me.mhRS <> INVALID_HANDLE_VALUE)
                    End Get
                End Property

                ''' <summary>
                ''' Throws when the port is closed or the status query fails. The raw Integer is
                ''' cast to the flag enum, so bits outside the four named ones are kept too.
                ''' </summary>
                Public ReadOnly Property ModemStatus() As ModemStatusBits
                    Get
                        If Me.mhRS = INVALID_HANDLE_VALUE Then
                            Throw New ApplicationException("Please initialize and open port before using this method")
                        End If

                        Dim iStatus As Integer
                        If GetCommModemStatus(Me.mhRS, iStatus) = False Then
                            Throw New ApplicationException("Unable to get modem status")
                        End If

                        Return CType(iStatus, ModemStatusBits)
                    End Get
                End Property

                Public Property Parity() As DataParity
                    Get
                        Return Me.meParity
                    End Get
                    Set(ByVal Value As DataParity)
                        Me.meParity = Value
                    End Set
                End Property

                Public Property Port() As String
                    Get
                        Return Me.msPort
                    End Get
                    Set(ByVal Value As String)
                        Me.msPort = Value
                    End Set
                End Property
                Public WriteOnly Property Rts() As Boolean
                    Set(ByVal Value As Boolean)
                        If Me.mhRS <> INVALID_HANDLE_VALUE Then
                            If Value = True Then
                                EscapeCommFunction(Me.mhRS, Lines.SetRts)
                            Else
                                EscapeCommFunction(Me.mhRS, Lines.ClearRts)
                            End If
                        End If
                    End Set
                End Property

                Public Property StopBit() As DataStopBit
                    Get
                        Return Me.meStopBit
                    End Get
                    Set(ByVal Value As DataStopBit)
                        Me.meStopBit = Value
                    End Set
                End Property

                ''' <summary>
                ''' Zero is replaced by 500 ms. The new value reaches the driver at once when the
                ''' port is open, otherwise at Open.
                ''' </summary>
                Public Overridable Property Timeout() As Integer
                    Get
                        Return Me.miTimeout
                    End Get
                    Set(ByVal Value As Integer)
                        Me.miTimeout = IIf(Value = 0, 500, Value)
                        Me.pSetTimeout()
                    End Set
                End Property

                ''' <summary>
                ''' Must be set before Open, because the overlapped flag is chosen when the handle
                ''' is created.
                ''' </summary>
                Public Property WorkingMode() As Mode
                    Get
                        Return Me.meMode
                    End Get
                    Set(ByVal Value As Mode)
                        Me.meMode = Value
                    End Set
                End Property

#End Region

#Region "Public Methods"

                ''' <summary>
                ''' _R and _W are parameterless thread entry points that take their arguments from
                ''' miTmpBytes2Read and mabtTmpTxBuf. The read count is discarded.
                ''' </summary>
                Public Sub _R()
                    Dim lR As Integer = Me.Read(Me.miTmpBytes2Read)
                End Sub

                Public Sub _W()
                    Me.Write(Me.mabtTmpTxBuf)
                End Sub


                'AsyncRead: starts thread to read for specified number of bytes
                Public Sub AsyncRead(ByVal Bytes2Read As Integer)
                    ' Allowed only in overlapped mode. Stores the count and starts a thread
                    ' running _R, so data comes back through DataReceived, and exceptions are
                    ' raised on that thread.
                    If meMode <> Mode.Overlapped Then
                        Throw New ApplicationException("Async Methods allowed only when WorkingMode=Overlapped")
                    End If
                    Me.miTmpBytes2Read = Bytes2Read
                    moThreadTx = New Threading.Thread(AddressOf Me._R)
                    moThreadTx.Start()
                End Sub

                'AsyncWrite: starts thread to write on COM port
                Public Overloads Sub AsyncWrite(ByVal Buffer() As Byte)

                    If Me.meMode <> Mode.Overlapped Then
                        Throw New ApplicationException("Async Methods allowed only when WorkingMode=Overlapped")
                    End If

                    ' Refuses a new write while mbWaitOnWrite shows one in progress. Otherwise the
                    ' buffer is stored and a thread runs _W.
                    If Me.mbWaitOnWrite = True Then
                        Throw New ApplicationException("Unable to send message because of pending transmission.")
                    End If
                    Me.mabtTmpTxBuf = Buffer
                    moThreadTx = New Threading.Thread(AddressOf Me._W)
                    moThreadTx.Start()

                End Sub

                'AsyncWrite: starts thread in order to send a string to the COM port
                Public Overloads Sub AsyncWrite(ByVal Buffer As String)
                    ' Encodes as ASCII and forwards to the byte overload, which applies the same
                    ' mode and pending checks.
                    Dim oAscii As New System.Text.ASCIIEncoding
                    Dim abtBuffer() As Byte
                    abtBuffer = oAscii.GetBytes(Buffer)
                    Me.AsyncWrite(abtBuffer)
                End Sub

                ''' <summary>
                ''' ANDs the modem status with the requested bit. With status &amp;H30 (CTS and DSR
                ''' on), DataSetReadyOn &amp;H20 yields &amp;H20 and True, while RingIndicatorOn
                ''' &amp;H40 yields 0 and False.
                ''' </summary>
                Public Function CheckLineStatus(ByVal Line As ModemStatusBits) As Boolean
                    Return Convert.ToBoolean(CInt(Me.ModemStatus) And CInt(Line))
                End Function

                ''' <summary>
                ''' Drops unread input in the driver queue; on a closed port it does nothing.
                ''' </summary>
                Public Sub ClearInputBuffer()
                    If Me.mhRS <> INVALID_HANDLE_VALUE Then
                        PurgeComm(Me.mhRS, PURGE_RXCLEAR)
                    End If
                End Sub


                ''' <summary>
                ''' Each handle is closed only when set and is then reset, so repeated calls do
                ''' nothing. Closing also frees the read event kept in muOverlapped.
                ''' </summary>
                Public Sub Close()
                    If Not Me.mhRS = INVALID_HANDLE_VALUE Then
                        CloseHandle(Me.mhRS)
                        Me.mhRS = INVALID_HANDLE_VALUE
                    End If
                    If muOverlapped.hEvent <> 0 Then
                        CloseHandle(muOverlapped.hEvent)
                        muOverlapped.hEvent = 0
                    End If
                End Sub


                Public Sub Open()
                    Dim oDCB As DCB
                    Dim lResult As Integer
                    Dim lFlags As Integer

                    Dim iErrors As Integer


                    ' FILE_FLAG_OVERLAPPED is requested only in overlapped mode, and it cannot
                    ' change without reopening the handle.
                    lFlags = Convert.ToInt32(IIf(Me.meMode = Mode.Overlapped, FILE_FLAG_OVERLAPPED, 0))

                    If msPort <> "" Then
                        Try
                            ' Share mode 0 opens the port exclusively, so this fails if another
                            ' process holds the port. CreateFile
                            ' accepts names from COM10 upward only in the \\.\COM10 form.
                            Me.mhRS = CreateFile(Me.msPort, GENERIC_READ Or _
                                                            GENERIC_WRITE, _
                                                            0, 0, OPEN_EXISTING, lFlags, 0)

                            If Me.mhRS <> INVALID_HANDLE_VALUE Then
                                ' After opening, pending line errors are cleared and both queues
                                ' emptied so nothing from an earlier session is read. The current
                                ' DCB is then fetched as the base for BuildCommDCB.
                                lResult = ClearCommError(Me.mhRS, iErrors, 0)
                                lResult = PurgeComm(Me.mhRS, PurgeBuffers.RXClear Or PurgeBuffers.TxClear)
                                lResult = GetCommState(Me.mhRS, oDCB)
                                Dim sParity As String = "NOEM"
                                ' The parity value indexes NOEM, and the settings become a mode
                                ' string such as baud=19200 parity=E data=7 stop=2. BuildCommDCB
                                ' rewrites the matching DCB fields and SetCommState applies them.
                                ' Only SetCommState's failure is checked, and the system error
                                ' text is appended to its exception.
                                sParity = sParity.Substring(CType(Me.meParity, Integer), 1)

                                Dim sParams As String = String.Format("baud={0} parity={1} data={2} stop={3}", Me.miBaudRate, sParity, Me.miDataBit, CType(Me.meStopBit, Integer))

                                lResult = BuildCommDCB(sParams, oDCB)

                                lResult = SetCommState(Me.mhRS, oDCB)
                                If lResult = 0 Then
                                    Dim errText As String = Me.pErr2Text(GetLastError())
                                    Throw New CIOChannelException("Unable to set COM state0" & errText)
                                End If

                                ' Requests miBufferSize bytes for both the input and the output
                                ' queue, then applies the read and write timeouts now that the
                                ' handle is valid.
                                lResult = SetupComm(Me.mhRS, Me.miBufferSize, Me.miBufferSize)

                                Me.pSetTimeout()
                            Else
                                Throw New CIOChannelException("Unable to open " & Me.msPort)
                            End If
                        Catch ex As Exception
                            ' Any failure closes whatever was opened, so mhRS returns to
                            ' INVALID_HANDLE_VALUE, then rethrows as CIOChannelException with the
                            ' original as InnerException.
                            Me.Close()
                            Throw New CIOChannelException(ex.Message, ex)

                        End Try
                    Else
                        Throw New ApplicationException("COM Port not defined, use Port property to set it before invoking InitPort")
                    End If
                End Sub


                ''' <summary>
                ''' Stores all six settings through the properties, then opens. AbrirPuerto opens
                ''' the port only through this overload.
                ''' </summary>
                Public Sub Open(ByVal Port As String, ByVal BaudRate As Integer, ByVal DataBit As Integer, ByVal Parity As DataParity, ByVal StopBit As DataStopBit, ByVal BufferSize As Integer)
                    Me.Port = Port
                    Me.BaudRate = BaudRate
                    Me.DataBit = DataBit
                    Me.Parity = Parity
                    Me.StopBit = StopBit
                    Me.BufferSize = BufferSize
                    Me.Open()
                End Sub

#End Region

#Region "Private Methods"

                Private Function pErr2Text(ByVal lCode As Integer) As String
                    Dim sText As New System.Text.StringBuilder(256)
                    Dim lResult As Integer

                    ' Asks for the system text of the error code in a 256-character buffer. A
                    ' return of 0 characters means no text was found, and the fallback message is
                    ' used.
                    lResult = FormatMessage(&H1000, 0, lCode, 0, sText, 256, 0)
                    If lResult > 0 Then
                        Return sText.ToString
                    Else
                        Return "Error not found."
                    End If
                End Function

                Private Sub pHandleOverlappedRead(ByVal Bytes2Read As Integer)
                    Dim lResult As Integer
                    Dim lBytesRead As Integer
                    Dim lErr As Integer


                    ' The read event is created once, manual-reset and unsignalled, and reused
                    ' until Close frees it.
                    If muOverlapped.hEvent = 0 Then
                        muOverlapped.hEvent = CreateEvent(0, 1, 0, vbNullString)
                    End If

                    If muOverlapped.hEvent = 0 Then
                        Throw New ApplicationException("Error creating event for overlapped read.")
                    End If

                    ' A new ReadFile is issued only when no earlier one is pending. Immediate
                    ' completion raises DataReceived at once, ERROR_IO_PENDING marks the read as
                    ' pending, and any other error throws.
                    If Me.mbWaitOnRead = False Then
                        ReDim mabtRxBuf(Bytes2Read - 1)
                        lResult = ReadFile(Me.mhRS, mabtRxBuf, Bytes2Read, lBytesRead, muOverlapped)

                        If lResult = 0 Then
                            lErr = GetLastError()
                            If lErr <> ERROR_IO_PENDING Then
                                Throw New ArgumentException("Overlapped Read Error: " & Me.pErr2Text(lErr))
                            Else
                                mbWaitOnRead = True
                            End If
                        Else
                            RaiseEvent DataReceived(Me, mabtRxBuf)
                        End If
                    End If

                    If Me.mbWaitOnRead = True Then

                        ' Waits up to miTimeout ms for the event. On completion
                        ' GetOverlappedResult is asked without waiting and the pending flag is
                        ' cleared. On timeout the flag stays True, so the next call skips ReadFile
                        ' and waits again on the same outstanding read.
                        Select Case WaitForSingleObject(muOverlapped.hEvent, Me.miTimeout)
                            Case WAIT_OBJECT_0
                                If GetOverlappedResult(Me.mhRS, muOverlapped, lBytesRead, 0) = 0 Then
                                    lErr = GetLastError()
                                    If lErr = ERROR_IO_INCOMPLETE Then
                                        Throw New ApplicationException("Read operation incomplete")
                                    Else
                                        Throw New ApplicationException("Read operation error " & lErr.ToString)
                                    End If
                                Else
                                    RaiseEvent DataReceived(Me, mabtRxBuf)
                                    Me.mbWaitOnRead = False
                                End If
                            Case WAIT_TIMEOUT
                                Throw New IOTimeoutException("Timeout error")
                            Case Else
                                Throw New ApplicationException("Overlapped read error")
                        End Select
                    End If
                End Sub

                Private Function pHandleOverlappedWrite(ByVal Buffer() As Byte) As Boolean
                    Dim lResult As Integer
                    Dim lBytesWritten As Integer
                    Dim lErr As Integer
                    Dim WaitRes As Integer
                    Dim lRes As Boolean


                    ' Returns True when the completed write is reported as failed, which Write
                    ' turns into an exception, and False otherwise. Each call creates its own
                    ' event and closes it at the end.
                    Me.muOverlappedW.hEvent = CreateEvent(0, 1, 0, vbNullString)

                    If muOverlappedW.hEvent = 0 Then
                        Throw New ApplicationException("Error creating event for overlapped write.")
                    End If

                    ' Both queues are purged before writing, so unread input is discarded with
                    ' each write, as in the synchronous path.
                    lResult = PurgeComm(Me.mhRS, PurgeBuffers.RXClear Or PurgeBuffers.TxClear)

                    Me.mbWaitOnWrite = True

                    lResult = WriteFile(Me.mhRS, Buffer, Buffer.Length, lBytesWritten, muOverlappedW)

                    If lResult = 0 Then
                        lErr = GetLastError()
                        If lErr <> ERROR_IO_PENDING Then
                            Me.mbWaitOnWrite = False
                            Throw New ArgumentException("Overlapped Read Error: " & Me.pErr2Text(lErr))
                        End If

                        ' With the write queued, this waits without limit for completion.
                        ' TxCompleted is raised only when GetOverlappedResult confirms the write.
                        WaitRes = WaitForSingleObject(muOverlappedW.hEvent, INFINITE)

                        If WaitRes <> WAIT_OBJECT_0 Then
                        Else
                            If GetOverlappedResult(Me.mhRS, muOverlappedW, lBytesWritten, 0) = 0 Then
                                lRes = True
                            Else
                                Me.mbWaitOnWrite = False

                                RaiseEvent TxCompleted(Me)
                            End If
                        End If
                    Else
                        lRes = False
                    End If

                    ' mbWaitOnWrite is cleared on every path that reaches here, which lets
                    ' AsyncWrite accept the next write.
                    Me.mbWaitOnWrite = False
                    CloseHandle(muOverlappedW.hEvent)


                    Return lRes

                End Function

                Private Sub pSetTimeout()
                    Dim tTimeouts As COMMTIMEOUTS

                    ' Before Open there is no handle to configure; Open calls this again once the
                    ' handle exists.
                    If Me.mhRS = INVALID_HANDLE_VALUE Then
                        Exit Sub
                    End If

                    ' Read interval and per-byte limits of 0 with a constant of miTimeout make a
                    ' read return after at most miTimeout ms with whatever has arrived. Writes may
                    ' take 10 ms per byte plus 100 ms, so a 20-byte buffer gets 300 ms.
                    tTimeouts.ReadIntervalTimeout = 0
                    tTimeouts.ReadTotalTimeoutMultiplier = 0
                    tTimeouts.ReadTotalTimeoutConstant = Me.miTimeout
                    tTimeouts.WriteTotalTimeoutMultiplier = 10
                    tTimeouts.WriteTotalTimeoutConstant = 100

                    SetCommTimeouts(Me.mhRS, tTimeouts)
                End Sub


                Public Function Read(ByVal Bytes2Read As Integer) As Integer
                    Dim lBytesRead As Integer
                    Dim lResult As Integer

                    ' A count of 0 means a full buffer of miBufferSize bytes.
                    If Bytes2Read = 0 Then Bytes2Read = Me.miBufferSize

                    If Me.mhRS = INVALID_HANDLE_VALUE Then
                        Throw New ApplicationException("Please initialize and open port before using this method")
                    End If

                    Try
                        If Me.WorkingMode = Mode.Overlapped Then
                            Me.pHandleOverlappedRead(Bytes2Read)
                        Else


                            ' In synchronous mode the buffer is resized to exactly the request and
                            ' filled by a blocking ReadFile bounded by the read timeout. Fewer
                            ' bytes than asked counts as a timeout. Every exception is rewrapped
                            ' as an ApplicationException whose message starts with Read Error.
                            ' Overlapped reads return 0 here, and their data arrives through
                            ' DataReceived.
                            ReDim mabtRxBuf(Bytes2Read - 1)
                            lResult = ReadFile(Me.mhRS, Me.mabtRxBuf, Bytes2Read, lBytesRead, New OVERLAPPED)

                            If lResult = 0 Then
                                Throw New ApplicationException("ReadFile error " & lResult.ToString)
                            Else
                                If lBytesRead < Bytes2Read Then
                                    Throw New IOTimeoutException("Timeout error")
                                End If
                                Me.mbWaitOnRead = True
                                Return lBytesRead
                            End If
                        End If
                        Return 0
                    Catch ex As Exception
                        Throw New ApplicationException("Read Error: " & ex.Message, ex)
                    End Try
                End Function

                Public Overloads Sub Write(ByVal Buffer() As Byte)
                    Dim lResult As Integer
                    Dim lBytesWritten As Integer

                    If Me.mhRS = INVALID_HANDLE_VALUE Then
                        Throw New ApplicationException("Please initialize and open port before using this method")
                    End If

                    Try

                        If meMode = Mode.Overlapped Then
                            If Me.pHandleOverlappedWrite(Buffer) Then
                                Throw New ApplicationException("Error in overllapped write")
                            End If
                        Else
                            ' Synchronous writes purge both queues, then block in WriteFile until
                            ' done or the write timeout expires. A zero result throws with the
                            ' number of bytes written so far.
                            lResult = PurgeComm(Me.mhRS, PurgeBuffers.RXClear Or PurgeBuffers.TxClear)
                            lResult = WriteFile(Me.mhRS, Buffer, Buffer.Length, lBytesWritten, New OVERLAPPED)
                            If lResult = 0 Then
                                Throw New ApplicationException("Write Error - Bytes Written " & lBytesWritten.ToString & " of " & Buffer.Length.ToString)
                            End If
                        End If

                    Catch ex As Exception
                        Throw

                    End Try

                End Sub

                Public Overloads Sub Write(ByVal Buffer As String)
                    Dim oAscii As New System.Text.ASCIIEncoding
                    Dim abtBuffer() As Byte

                    ' Encodes as ASCII, with non-ASCII characters becoming question marks, and
                    ' sends through the byte overload.
                    abtBuffer = oAscii.GetBytes(Buffer)
                    Me.Write(abtBuffer)
                End Sub

#End Region

            End Class

#End Region

        End Class
    End Class

    ''' <summary>
    ''' Clase de comunicación por puertos serie utilizando funcionalidades .NET
    ''' </summary>
    ''' <remarks></remarks>
    Public Class PuertoSerieNet
        Implements IDisposable
        ''' <summary>
        ''' One SerialPort created by the first Setup and reused afterwards; each Setup closes and
        ''' reconfigures it.
        ''' </summary>
        Private _puertoCom As IO.Ports.SerialPort
        Private _nombrePuerto As String
        Private _baudRate As Integer
        Private _paridad As IO.Ports.Parity
        Private _dataBits As Integer
        Private _stopBits As IO.Ports.StopBits
        Private _checkForIllegalCrossThreadCalls As Boolean
        Private _readTimeOut As Integer
        Private _writeTimeOut As Integer
        ''' <summary>
        ''' Text stored by the DataReceived handler, which runs on a SerialPort worker thread while
        ''' Enviar polls this field.
        ''' </summary>
        Private _datosRecibidos As String
        Private _controlInfo As Control
        Private _fechaEnvio As Date
        ''' <summary>
        ''' Reply terminator: Enviar stops waiting once it appears, and an empty value means stop
        ''' right after writing.
        ''' </summary>
        Private _caracterFin As String
        ''' <summary>
        ''' When above 0, it sets ReceivedBytesThreshold, and each DataReceived then replaces the
        ''' stored text instead of appending to it.
        ''' </summary>
        Private _numeroBytesLectura As Integer

        ''' <summary>
        ''' Carries only the chunk just read, not the accumulated text, and is raised on the
        ''' SerialPort event thread.
        ''' </summary>
        Public Event Datos_Recibidos(ByVal datos As String)

        Public ReadOnly Property DatosRecibidos As String
            Get
                Return _datosRecibidos
            End Get
        End Property

        ''' <summary>
        ''' Parses a comma configuration such as 9600,N,8,1 through DesglosaConfiguracion into the
        ''' fields, so it needs at least four fields. It then configures the port without opening
        ''' it.
        ''' </summary>
        Sub New(ByVal nombrePuerto_ As String, ByVal configuracion As String, Optional writeTimeOut_ As Integer = 500, Optional readTimeOut_ As Integer = 2000, Optional numeroBytesLectura_ As Integer = 0, Optional ByVal caracterFin_ As String = vbCr, Optional controlInfo_ As Control = Nothing)
            _nombrePuerto = nombrePuerto_
            PuertosSerie.DesglosaConfiguracion(configuracion, _baudRate, _paridad, _dataBits, _stopBits)
            _readTimeOut = readTimeOut_
            _writeTimeOut = writeTimeOut_
            _controlInfo = controlInfo_
            _caracterFin = caracterFin_
            _checkForIllegalCrossThreadCalls = False
            _numeroBytesLectura = numeroBytesLectura_

            Setup(False) 'configura el puerto pero no lo abre

        End Sub

        ''' <summary>
        ''' Same as the other constructor, with the settings given directly and no parsing.
        ''' </summary>
        Sub New(ByVal nombrePuerto_ As String, ByVal baudRate_ As Integer, ByVal paridad_ As IO.Ports.Parity, ByVal dataBits_ As Integer, ByVal stopBits_ As IO.Ports.StopBits, Optional writeTimeOut_ As Integer = 500, Optional readTimeOut_ As Integer = 2000, Optional numeroBytesLectura_ As Integer = 0, Optional ByVal caracterFin_ As String = vbCr, Optional controlInfo_ As Control = Nothing)
            _nombrePuerto = nombrePuerto_
            _baudRate = baudRate_
            _paridad = paridad_
            _dataBits = dataBits_
            _stopBits = stopBits_
            _readTimeOut = readTimeOut_
            _writeTimeOut = writeTimeOut_
            _caracterFin = caracterFin_
            _controlInfo = controlInfo_
            _checkForIllegalCrossThreadCalls = False
            _numeroBytesLectura = numeroBytesLectura_

            Setup(False) 'configura el puerto pero no lo abre

        End Sub

        ''' <summary>
        ''' Configura el puerto y, si se indica, lo deja abierto
        ''' </summary>
        ''' <returns></returns>
        Function Setup(ByVal abrirPuerto As Boolean) As Boolean
            ' Shows progress on the optional info control. Setup runs on the caller's thread, so
            ' the control is set directly.
            If _controlInfo IsNot Nothing Then
                _controlInfo.Text = "··Abriendo " & _nombrePuerto
                _controlInfo.Refresh()
            End If

            ' The SerialPort and its DataReceived handler are created once. Later Setup calls
            ' reuse both, so the handler is attached only once.
            If _puertoCom Is Nothing Then
                _puertoCom = New IO.Ports.SerialPort()
                AddHandler _puertoCom.DataReceived, AddressOf SerialPort1_DataReceived
            End If

            With _puertoCom
                ' Settings are applied to a closed port, so an open one is closed first. Each
                ' Enviar therefore reopens with the current fields.
                If .IsOpen = True Then .Close()
                .PortName = _nombrePuerto                   ' puerto serial
                .BaudRate = _baudRate
                .DataBits = _dataBits
                .StopBits = _stopBits
                .Parity = _paridad
                .DtrEnable = False
                .Handshake = IO.Ports.Handshake.None        ' protocolo de comunicaciones
                .ReadBufferSize = 2048
                .WriteBufferSize = 1024
                ' With a byte count, DataReceived fires only once that many bytes are waiting, and
                ' RTS is raised. Without it the SerialPort defaults stand.
                If _numeroBytesLectura > 0 Then
                    .ReceivedBytesThreshold = _numeroBytesLectura
                    .RtsEnable = True
                End If

                ' Zero bytes are kept in the received text: DiscardNull keeps its default, False
                ' (setting it throws NotImplementedException under Mono).
                .WriteTimeout = _writeTimeOut
                .ReadTimeout = _readTimeOut
                ' System.Text.Encoding.Default converts strings both for Write and for
                ' ReadExisting.
                .Encoding = System.Text.Encoding.Default    ' codificación

                If abrirPuerto Then Abrir()
            End With

            Return True
        End Function

        Function Enviar(ByVal texto As String) As Boolean
            _datosRecibidos = ""
            Dim fechaCorrecta As Date
            ' Setup(True) reconfigures and opens. Open exceptions, such as a port in use,
            ' propagate instead of producing False.
            If Setup(True) Then
                _puertoCom.Write(texto)
                If _controlInfo IsNot Nothing Then
                    _controlInfo.Text = "->" & texto
                    _controlInfo.Refresh()
                End If

                _fechaEnvio = Now
                ' The deadline is the send time plus _readTimeOut in seconds, so 3000 ms becomes 3
                ' seconds after the write.
                fechaCorrecta = DateAdd(DateInterval.Second, _readTimeOut / 1000, _fechaEnvio)
                ' Spins on this thread, checking on each pass whether the handler has stored text
                ' containing the terminator. It leaves at once when the terminator is empty,
                ' otherwise at the terminator or the deadline. The port is then closed either way
                ' and True returned.
                While (DateTime.Compare(Now(), fechaCorrecta) < 0)
                    If _caracterFin = "" OrElse _datosRecibidos.Contains(_caracterFin) Then
                        Exit While
                    End If
                End While
                Cerrar()
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Opens only when not already open and reports the resulting state. With no SerialPort yet
        ''' it returns False.
        ''' </summary>
        Function Abrir() As Boolean
            If _puertoCom IsNot Nothing Then
                If _puertoCom.IsOpen = False Then
                    _puertoCom.Open()
                End If

                Return _puertoCom.IsOpen
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Closes the port if it is open; the result is True in every case.
        ''' </summary>
        Function Cerrar() As Boolean
            If _puertoCom IsNot Nothing Then
                If _puertoCom.IsOpen Then _puertoCom.Close()
            End If
            Return True
        End Function


        Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
            Dim incomingData As String
            ' Runs on a SerialPort worker thread, and ReadExisting takes everything buffered. With
            ' a byte threshold the newest chunk replaces the stored text; otherwise it is
            ' appended, so Enviar can find the terminator across several chunks.
            incomingData = _puertoCom.ReadExisting()

            If _numeroBytesLectura > 0 Then
                _datosRecibidos = incomingData
            Else
                _datosRecibidos &= incomingData
            End If


            ' The display text and target control are captured in locals and applied through
            ' BeginInvoke. The update is queued on the control's UI thread without blocking this
            ' handler.
            If _controlInfo IsNot Nothing Then
                Dim textoInfo As String = "<-" & _datosRecibidos
                Dim controlDestino As Control = _controlInfo
                controlDestino.BeginInvoke(New MethodInvoker(Sub()
                                                                 controlDestino.Text = textoInfo
                                                                 controlDestino.Refresh()
                                                             End Sub))
            End If
            RaiseEvent Datos_Recibidos(incomingData)
        End Sub

        Private disposedValue As Boolean ' Para detectar llamadas redundantes

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Disposing releases the SerialPort, which also closes it. The reference is dropped in
            ' either case, and a second Dispose does nothing.
            If Not Me.disposedValue Then
                If disposing Then
                    'aquí se puede liberar recursos (objetos manejados) explícitamente
                    If _puertoCom IsNot Nothing Then _puertoCom.Dispose()
                End If

                'se libera la referencia al puerto
                _puertoCom = Nothing
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)

        End Sub


    End Class
#End Region

#Region "TERMINAL SERVICE"

    ''' <summary>
    ''' Process and session queries for terminal sessions, with the records shared by the
    ''' bitness-specific classes and by the System.Diagnostics fallback.
    ''' </summary>
    Public Class __TerminalServer
        ''' <summary>
        ''' States numbered 0 to 9 in declaration order, matching the state codes in the session
        ''' records read from wtsapi32.
        ''' </summary>
        Public Enum WTS_CONNECTSTATE_CLASS As Integer
            WTSActive
            WTSConnected
            WTSConnectQuery
            WTSShadow
            WTSDisconnected
            WTSIdle
            WTSListen
            WTSReset
            WTSDown
            WTSInit
        End Enum

        ''' <summary>
        ''' Record read from the WTSEnumerateSessions array: session id, the station name marshalled
        ''' from its pointer, and the state.
        ''' </summary>
        Friend Structure WTS_SESSION_INFO
            Dim SessionID As Integer
            Dim pWinStationName As String
            Dim state As WTS_CONNECTSTATE_CLASS
        End Structure

        ''' <summary>
        ''' Process record read from WTSEnumerateProcesses with 32-bit Integer fields. pProcessName
        ''' and UserSid are pointers, and four Integers make 16 bytes per entry.
        ''' </summary>
        Private Structure WTS_PROCESS_INFO
            Dim SessionID As Integer
            Dim ProcessID As Integer
            Dim pProcessName As Integer
            Dim UserSid As Integer
        End Structure

        ''' <summary>
        ''' Result record returned to callers: session id, process id, process name and the user SID
        ''' as text.
        ''' </summary>
        Structure Procesos
            Dim IdSesion As Integer
            Dim IdProceso As Integer
            Dim NombreProceso As String
            Dim sIdUsuario As String
        End Structure

        ''' <summary>
        ''' SID del usuario en forma de texto, leído antes de liberar la tabla de procesos; "0" sin SID.
        ''' </summary>
        Friend Shared Function TextoSid(ByVal puntero As Long) As String
            ' A non-zero pointer is read as a binary SID and returned in its S-1-... text form.
            If puntero = 0 Then Return "0"
            Return New System.Security.Principal.SecurityIdentifier(New IntPtr(puntero)).Value
        End Function

        Structure Sesiones
            Dim IdSesion As Integer
            Dim Estado As WTS_CONNECTSTATE_CLASS
            Dim NombreEstacion As String
        End Structure

        ''' <summary>
        ''' Handle 0 targets the local server in the enumeration calls.
        ''' </summary>
        Friend Const WTS_CURRENT_SERVER_HANDLE As Long = 0&

        Dim arrWTSSessions() As WTS_SESSION_INFO

        Private Declare Auto Function WTSEnumerateProcesses Lib "wtsapi32.dll" (ByVal hServer As Integer, ByVal Reserved As Integer, ByVal Version As Integer, ByRef ppProcessInfo As IntPtr, ByRef pCount As Integer) As Int32

        Friend Declare Auto Sub WTSFreeMemory Lib "wtsapi32.dll" (ByVal pMemory As IntPtr)


        Private Declare Function WTSEnumerateSessions Lib "wtsapi32.dll" Alias "WTSEnumerateSessionsA" (ByVal hServer As Int32, ByVal Reserved As Int32, ByVal Version As Int32, ByRef ppSessionInfo As Int32, ByRef pCount As Int32) As Int32

        Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByVal Destination As Object, ByVal Source As Object, ByVal length As Long)

        ''' <summary>
        ''' Devuelve el numero a partir de un proceso dado sin tener en cuenta diferentes sesiones o sesion actual
        ''' </summary>
        ''' <param name="proceso">solo el nombre del proceso. Ejm GoogleDesktop.exe. No incluir ninguna ruta</param>
        ''' <returns></returns>
        Public Shared Function __NumeroProcesos(ByVal proceso As String, Optional ByVal ExcluirSesionActual As Boolean = True, Optional ByVal contarSoloUnoPorSesion As Boolean = True) As Integer
            ' The choice between __TerminalServer32 and __TerminalServer64 rests on
            ' SL.Sistema.Es32bits. Without wtsapi32 (Mono) the count comes from __ListaProcesos.
            If Not __HayWtsApi() Then Return __NumeroProcesos_old(proceso, ExcluirSesionActual, contarSoloUnoPorSesion)
            If EVROLIN.Sistema.Es32bits Then
                Return __TerminalServer32.__NumeroProcesos(proceso, ExcluirSesionActual, contarSoloUnoPorSesion)
            Else
                Return __TerminalServer64.__NumeroProcesos(proceso, ExcluirSesionActual, contarSoloUnoPorSesion)
            End If
        End Function
        ''' <summary>
        ''' Counts matches of Proceso, leaving out the current session when ExcluirSesionActual is
        ''' set. With ContarSoloUnoPorSesion it counts the sessions running the process rather than
        ''' its instances. A Nothing list, meaning no match, gives 0.
        ''' </summary>
        Public Shared Function __NumeroProcesos_old(ByVal Proceso As String, Optional ByVal ExcluirSesionActual As Boolean = True, Optional ByVal ContarSoloUnoPorSesion As Boolean = True) As Integer
            Dim idSesionAux As Integer = -1
            If ExcluirSesionActual Then
                idSesionAux = __IdSesion()
            End If
            Dim listaProcesos As List(Of Procesos) = __ListaProcesos(Proceso, , idSesionAux)
            If listaProcesos Is Nothing Then
                Return 0
            Else
                If ContarSoloUnoPorSesion Then
                    ' Removes one duplicate per pass and restarts the scan until a pass finds
                    ' none. Sessions 1,1,2,1 become 1,2,1, then 1,2, so the count is 2, the number
                    ' of distinct sessions.
                    Do
                        Dim sinCambios As Boolean = True
                        For n As Integer = 0 To listaProcesos.Count - 2
                            For m As Integer = n + 1 To listaProcesos.Count - 1
                                If listaProcesos(n).IdSesion = listaProcesos(m).IdSesion Then
                                    sinCambios = False
                                    listaProcesos.Remove(listaProcesos(m))
                                    Exit For
                                End If
                            Next
                            If sinCambios = False Then
                                Exit For
                            End If
                        Next
                        If sinCambios Then
                            Exit Do
                        End If
                    Loop
                    Return listaProcesos.Count
                Else
                    Return listaProcesos.Count
                End If
            End If
        End Function

        ''' <summary>
        ''' Devuelve la listas de procesos actualmente en ejecución, se puede filtrar por IDSesion OK
        ''' </summary>
        ''' <param name="Proceso"></param>
        ''' <param name="IdSesionIncluir"></param>
        ''' <param name="IdSesionExcluir"></param>
        ''' <returns></returns>
        Public Shared Function __ListaProcesos(Optional ByVal proceso As String = "", Optional ByVal idSesionIncluir As Integer = -1, Optional ByVal idSesionExcluir As Integer = -1) As List(Of Procesos)
            ' Off Windows the list comes from System.Diagnostics; on Windows it is routed by
            ' EVROLIN.Sistema.Es32bits. The System.Diagnostics and 32-bit routes return Nothing
            ' rather than an empty list when nothing matches.
            If Not __HayWtsApi() Then Return __ListaProcesosNet(proceso, idSesionIncluir, idSesionExcluir)
            If EVROLIN.Sistema.Es32bits Then
                Return __TerminalServer32.ListaProcesos(proceso, idSesionIncluir, idSesionExcluir)
            Else
                Return __TerminalServer64.ListaProcesos(proceso, idSesionIncluir, idSesionExcluir)
            End If
        End Function
        ''' <summary>
        ''' Enumerates every process on the local server and keeps those passing the session and
        ''' name filters. The result is Nothing when no record is kept.
        ''' </summary>
        Public Shared Function __ListaProcesos_old(Optional ByVal Proceso As String = "", Optional ByVal IdSesionIncluir As Integer = -1, Optional ByVal IdSesionExcluir As Integer = -1) As List(Of Procesos)

            Try
                Dim TempArrPtr As IntPtr
                Dim Count As Integer
                Dim StepRef As Long
                Dim WTSPinfo As New WTS_PROCESS_INFO
                Dim retorno As Integer
                'enumerating processes
                retorno = WTSEnumerateProcesses(WTS_CURRENT_SERVER_HANDLE, Reserved:=CInt(0), Version:=CInt(1), ppProcessInfo:=TempArrPtr, pCount:=Count)
                'check the result, should be nonzero
                'sometimes the call is successfull, but the count is 0 (don't know why)

                If Count > 0 Then

                    ' StepRef walks the unmanaged array as a 32-bit address. Each record is copied
                    ' with PtrToStructure, and the address then advances by the record's Len of 16
                    ' bytes.
                    Dim listaProcesos As New List(Of Procesos)

                    'put the pointer to a starting var
                    StepRef = TempArrPtr.ToInt32
                    Dim numProcesosValidos As Integer = -1
                    'loop through the instance
                    For i As Integer = 0 To Count - 1
                        'the difference between an WTS_PROCESS_INFO and a pointer to one is the SizeOf
                        'so we can use this to create an array of the structure
                        WTSPinfo = CType(Marshal.PtrToStructure(New IntPtr(StepRef), WTSPinfo.GetType), WTS_PROCESS_INFO)
                        'reading the name
                        Dim sProcesso As String = Marshal.PtrToStringAuto(New IntPtr(WTSPinfo.pProcessName))
                        Dim insertar As Boolean = False
                        ' Filters in order: an include id keeps only that session, an exclude id
                        ' then drops its session, and a non-empty name must equal the process name
                        ' ignoring case. With include -1 and exclude 1, processes in session 1 are
                        ' dropped and all others kept.
                        If IdSesionIncluir >= 0 Then
                            If IdSesionIncluir = WTSPinfo.SessionID Then
                                insertar = True
                            End If
                        Else
                            insertar = True
                        End If

                        If IdSesionExcluir >= 0 Then
                            If IdSesionExcluir = WTSPinfo.SessionID Then
                                insertar = False
                            End If
                        End If

                        If insertar Then
                            If Proceso <> "" Then
                                If sProcesso = "" Then
                                    insertar = False
                                Else
                                    If Proceso.ToUpper = sProcesso.ToUpper Then

                                    Else
                                        insertar = False
                                    End If
                                End If
                            End If
                        End If

                        If insertar Then
                            ' numProcesosValidos starts at -1, so after the loop a value of 0 or
                            ' more means at least one record was added.
                            numProcesosValidos += 1
                            Dim datos As Procesos
                            datos.NombreProceso = sProcesso
                            datos.IdProceso = WTSPinfo.ProcessID
                            datos.IdSesion = WTSPinfo.SessionID
                            ' This stores the SID in its string form, read before the array is freed.
                            datos.sIdUsuario = TextoSid(WTSPinfo.UserSid)
                            listaProcesos.Add(datos)
                        End If
                        'increasing the step var with the size of a single struct, to enable the loop step by step
                        StepRef = StepRef + Len(WTSPinfo)
                    Next
                    'freeing the memory.. yeah really important ;-)
                    WTSFreeMemory(TempArrPtr)
                    ' No match returns Nothing, which callers test for instead of Count.
                    If numProcesosValidos >= 0 Then
                        Return listaProcesos
                    Else
                        Return Nothing
                    End If
                Else
                    ' The array is released even when the enumeration returned no records.
                    WTSFreeMemory(TempArrPtr)
                    Return Nothing
                End If
            Catch ex As Exception
                ' Rethrows unchanged; the Try only passes errors through.
                Throw
            End Try

        End Function


        ''' <summary>
        ''' Each read returns a new Process object for the running process.
        ''' </summary>
        Public Shared ReadOnly Property __ProcesoActual() As Process
            Get
                Return Process.GetCurrentProcess
            End Get
        End Property


        Public Shared ReadOnly Property __ProcesoActual_Nombre() As String
            Get
                Return Process.GetCurrentProcess.ProcessName
            End Get
        End Property


        ''' <summary>
        ''' Terminal session id of the current process, used by the counters to leave their own
        ''' session out.
        ''' </summary>
        Public Shared Function __IdSesion() As Integer
            Return Process.GetCurrentProcess.SessionId
        End Function

        ''' <summary>
        ''' wtsapi32 exists only on Windows.
        ''' </summary>
        Private Shared Function __HayWtsApi() As Boolean
            ' Unix and MacOSX report other platforms and take the System.Diagnostics fallbacks.
            Return Environment.OSVersion.Platform = PlatformID.Win32NT
        End Function

        ''' <summary>
        ''' The processes of this machine through System.Diagnostics, with the same filters as the
        ''' wtsapi32 lists. A name is matched with or without its ".exe".
        ''' </summary>
        Private Shared Function __ListaProcesosNet(proceso As String, idSesionIncluir As Integer, idSesionExcluir As Integer) As List(Of Procesos)
            Dim lista As New List(Of Procesos)
            ' Filters by session first, then by name. Appending .exe to p.ProcessName lets
            ' notepad.exe match a process named notepad. SIDs are not read here, so sIdUsuario is
            ' empty rather than the 0 that TextoSid gives.
            For Each p As Process In Process.GetProcesses()
                Try
                    If idSesionIncluir >= 0 AndAlso p.SessionId <> idSesionIncluir Then Continue For
                    If idSesionExcluir >= 0 AndAlso p.SessionId = idSesionExcluir Then Continue For
                    If proceso <> "" AndAlso Not (String.Equals(proceso, p.ProcessName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(proceso, p.ProcessName & ".exe", StringComparison.OrdinalIgnoreCase)) Then Continue For
                    Dim datos As Procesos
                    datos.IdSesion = p.SessionId
                    datos.IdProceso = p.Id
                    datos.NombreProceso = p.ProcessName
                    datos.sIdUsuario = ""
                    lista.Add(datos)
                Catch ex As Exception
                    ' A process that ends while the list is read is left out.
                End Try
            Next
            ' An empty result becomes Nothing, as in the wtsapi32 lists.
            If lista.Count = 0 Then Return Nothing
            Return lista
        End Function

        Public Shared Function __ListaSesiones() As List(Of Sesiones)
            If Not __HayWtsApi() Then
                ' Without wtsapi32 (Mono) only this machine's own session is known.
                Dim ses As New Sesiones
                ' The single entry reports this process's session as active, with the machine name
                ' as station.
                ses.IdSesion = __IdSesion()
                ses.Estado = WTS_CONNECTSTATE_CLASS.WTSActive
                ses.NombreEstacion = Environment.MachineName
                Return New List(Of Sesiones) From {ses}
            End If
            If EVROLIN.Sistema.Es32bits Then
                Return __TerminalServer32.ListaSesiones
            Else
                Return __TerminalServer64.ListaSesiones
            End If
        End Function
        Public Shared Function __ListaSesiones_old() As List(Of Sesiones)
            ' With records, each session is copied from the array as in the process list, the
            ' memory is freed and the list returned. Otherwise the memory is still freed and
            ' Nothing returned, because retorno stays False. Errors are shown in a message box and
            ' also give Nothing.
            Try
                Dim TempArrPtr As Int32
                Dim EnumReturn As Int32
                Dim Count As Int32
                Dim StepRef As Int32
                Dim wts_csi As New WTS_SESSION_INFO
                Dim listaSesiones As New List(Of Sesiones)
                Dim retorno As Boolean = False
                'enumerating sessions
                EnumReturn = WTSEnumerateSessions(WTS_CURRENT_SERVER_HANDLE, Reserved:=0, Version:=1, ppSessionInfo:=TempArrPtr, pCount:=Count)
                'check the result, should be nonzero
                'sometimes the call is successfull, but the count is 0 (don't know why)
                If Count > 0 Then
                    'put the pointer to a starting var
                    StepRef = TempArrPtr
                    'loop through the instance
                    For i As Integer = 0 To Count - 1
                        'the difference between an WTS_SESSION_INFO and a pointer to one is the SizeOf
                        'so we can use this to create an array of the structure
                        wts_csi = CType(Marshal.PtrToStructure(New IntPtr(StepRef), wts_csi.GetType), WTS_SESSION_INFO)
                        'reading the name
                        Dim NombreEstacion As String = wts_csi.pWinStationName
                        Dim ses As New Sesiones
                        ses.IdSesion = wts_csi.SessionID
                        ses.Estado = wts_csi.state
                        ses.NombreEstacion = NombreEstacion
                        listaSesiones.Add(ses)
                        retorno = True
                        'increasing the step var with the size of a single struct, to enable the loop step by step
                        StepRef = StepRef + Len(wts_csi)
                    Next
                    WTSFreeMemory(TempArrPtr)
                    Return listaSesiones
                End If
                WTSFreeMemory(TempArrPtr)
                If retorno Then
                    Return listaSesiones
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Without a parent the FrmTerminalServer window opens as a modal dialog with no minimize
        ''' button. With a parent it becomes an MDI child tagged WTS, and the call returns at once.
        ''' Any exception, such as a parent that is not an MDI container, goes to Util.MostrarError
        ''' and gives False.
        ''' </summary>
        Public Shared Function __WinPantalla(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
            Try

                Dim f As New FrmTerminalServer
                If FormPadre Is Nothing Then
                    f.MinimizeBox = False
                    f.ShowDialog()
                Else
                    f.Tag = "WTS"
                    f.MdiParent = FormPadre
                    f.Show()
                End If

                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try

        End Function

    End Class
#End Region
End Class
