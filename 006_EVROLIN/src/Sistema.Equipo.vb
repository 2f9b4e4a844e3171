Option Compare Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports TallaVik
<Serializable()>
 Partial Public Class Sistema

    ''' <summary> Sub que bloquea el equipo hasta que introduzcamos la contraseña</summary>
    <DllImport("user32", SetLastError:=True)>
    Private Shared Function LockWorkStation() As Boolean

    End Function

    ''' <summary>BLoquea el Pc como si pulsáramos Win+L
    ''' Ej: If Sistema.BloquearEquipo() then MsgBox("Equipo Bloqueado")</summary>
    Public Shared Function BloquearEquipo() As Boolean
        Return LockWorkStation()
    End Function

    ''' <summary>
    ''' Sistema.ApagarEquipo_W98() 
    ''' </summary>
    ''' <remarks>Funciona con Windows 98 y superiores</remarks>
    Public Shared Function ApagarEquipo_W98() As Boolean
        '1 = salir (termina sesión, no limpia memoria)
        '2 = reiniciar y salir (termina sesión sin apagado, limpia ram…)
        '4 = apaga el Pc
        Shell("rundll32.exe Shell32,SHExitWindowsEx 1", 2)
        Return True
    End Function

    ''' <summary>Apaga el equipo.<para />
    ''' Sistema.ApagarEquipo(reiniciar:=True, tiempoEsperaSegundos:=20)</summary>
    ''' <param name="reiniciar">Si VERDADERO, introduce un parámetro más "r"</param>
    ''' <param name="tiempoEsperaSegundos">Que se tiene para cerrar los programas</param>
    ''' <returns></returns>
    ''' <remarks>Funciona con Windows 2000 y superiores.
    ''' </remarks>
    Public Shared Function ApagarEquipo(Optional reiniciar As Boolean = False, Optional tiempoEsperaSegundos As Integer = 0) As Boolean
        Dim cmd As String = "shutdown "
        If reiniciar Then
            cmd &= " -r"
        Else
            cmd &= " -s"
        End If
        cmd &= " -t " & Format(tiempoEsperaSegundos, "00")
        cmd &= " -c ""Apagando el sistema    ..Acme Sistemas.."""
        Shell(cmd, 2)
        Return True
    End Function


    ''' <summary>Devuelve el caracter separador decimal. Ej: coma (,) o punto (.)</summary>
    Public Shared ReadOnly Property SeparadorDecimal As String
        Get
            Return SYS_SeparadorDecimal
        End Get
    End Property


    ''' <summary>Nos da la fecha y hora de la última actualización del PC,
    ''' cuando se accedió o creó la última carpeta de la unidad donde
    ''' está la aplicación. Nunca es anterior a la fecha y hora actual.</summary>
    Public Shared ReadOnly Property ultimaFechaPC() As Date
        Get
            Dim curr As String = My.Application.Info.DirectoryPath
            Dim p As Integer = InStr(curr, ":\", CompareMethod.Text)
            Dim fechaRet, fechaCompa As Date
            If p > 0 Then
                ' Tomamos la raíz de la unidad de la aplicación
                Dim cami As String = curr.Substring(0, p + 1)
                Dim subcarpeta As String
                Dim primero As Boolean = False
                For Each subcarpeta In Directory.GetDirectories(cami)
                    Dim x As Date = Directory.GetLastAccessTime(subcarpeta)
                    Dim y As Date = Directory.GetCreationTime(subcarpeta)
                    If x > y Then  ' Tomamos la fecha más grande.
                        fechaCompa = x
                    Else
                        fechaCompa = y
                    End If
                    If primero = True Then
                        ' Si no es la primera carpeta evaluada nos quedamos con la más reciente.
                        If fechaCompa > fechaRet Then fechaRet = fechaCompa
                    Else
                        ' La primera carpeta evaluada da la fecha inicial.
                        fechaRet = fechaCompa
                        primero = True
                    End If
                Next
                If primero Then
                    If Now > fechaRet Then fechaRet = Now
                    Return fechaRet
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property


    ''' <summary>Clave del equipo. Al estar basada en el nombre del procesador
    ''' y en el nombre del equipo siempre devuelve el mismo código para el 
    ''' mismo ordenador. <para />
    ''' Ej: "301000198567"</summary>
    Public Shared ReadOnly Property ClaveEquipo() As String
        Get
            Try
                Return STR_Hash(Registro.NombreProcesador, My.Computer.Name, 20)
            Catch ex As Exception
                Return "000125164433"
            End Try
        End Get
    End Property

    ''' <summary>Retorna VERDADERO si el SO es de 64 bit </summary>
    Public Shared ReadOnly Property Es64bits() As Boolean
        Get
            If Bits = 64 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>Retorna verdadero si es un Sistema Operativo de 32 bits</summary>
    Public Shared ReadOnly Property Es32bits() As Boolean
        Get
            If Bits = 32 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>Devuelve un número indicando si el SO es de 32 o 64 bits</summary>
    Public Shared ReadOnly Property Bits() As Integer
        Get
            If IntPtr.Size = 8 Then
                Return 64
            ElseIf IntPtr.Size = 4 Then
                Return 32
            ElseIf IntPtr.Size = 16 Then
                Return 128
            ElseIf IntPtr.Size = 2 Then
                Return 16
            ElseIf IntPtr.Size = 1 Then
                Return 8
            Else
                Return 0
            End If
        End Get
    End Property


    Public Shared Function Pausa(miliSegundos As Integer) As Boolean
        Try
            If miliSegundos > 0 Then Threading.Thread.Sleep(miliSegundos)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>Gestión de configuración de Windows almacenada en el regitro</summary>
    Public Class Registro
        ''' <summary>Nombre del microprocesador<para />
        ''' Sistema.Registro.NombreProcesador <para />
        ''' Ej: "Intel(R)Core(TM)i5-2320CPU@3.00GHz"</summary>
        Public Shared ReadOnly Property NombreProcesador() As String
            Get
                Dim ProcN As String = ""
                Dim key As Microsoft.Win32.RegistryKey = Nothing
                Try
                    key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE")
                    key = AbrirSubClave(key, "DESCRIPTION")
                    key = AbrirSubClave(key, "SYSTEM")
                    key = AbrirSubClave(key, "CentralProcessor")
                    key = AbrirSubClave(key, "0")
                    ProcN = key.GetValue("ProcessorNameString").ToString()
                    If ProcN = "" Then ProcN = "DFEx345"
                Catch ex As Exception
                    If ProcN = "" Then ProcN = "DFEx346"
                Finally
                    If key IsNot Nothing Then key.Close()
                End Try
                Return ProcN
            End Get
        End Property

        Private Shared Function AbrirSubClave(padre As Microsoft.Win32.RegistryKey, nombre As String) As Microsoft.Win32.RegistryKey
            Try
                Return padre.OpenSubKey(nombre)
            Finally
                padre.Close()
            End Try
        End Function


    End Class


    ''' <summary>
    ''' Cumprueba y devuelve los valores del ususario de Windows. <para />
    ''' Hay que importar  System.Security.Principal  mediante: Imports System.Security.Principal
    ''' </summary>
    Public Class Usuario

        ''' <summary>
        ''' Si necesitamos obtener datos del ususario desde windows en los shares. No funciona la propiedad My.User
        ''' En modo anónimo siempre devuelve el mmismo usuario. Ej:"DOMAIN\MACHINE$"
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Hay que importar  System.Security.Principal  mediante: Imports System.Security.Principal</remarks>
        Public Shared Function GetWindowsUser() As WindowsIdentity
            Return WindowsIdentity.GetCurrent()
        End Function

        ''' <summary>
        ''' Retorna el HOSTNAME del usuario. En modo anónimo siempre devuelve un usuario distinto
        ''' de windows. Ej: "DOMAIN\MACHINE$"
        ''' </summary>
        Public Shared Function GetWindowsUserName() As String
            Using identidad As WindowsIdentity = GetWindowsUser()
                Return identidad.Name
            End Using
        End Function

        ''' <summary>
        ''' Retorna verdadero si es un usuario del tipo GUEST en windows.
        ''' En modo anónimo siempre devuelve FALSE.
        ''' </summary>
        Public Shared Function GetWindowsUserIsGuest() As Boolean
            Using identidad As WindowsIdentity = GetWindowsUser()
                Return identidad.IsGuest
            End Using
        End Function

        ''' <summary>
        ''' Retorna nombre de acceso del usuario. En modo anónimo tiempre
        ''' devuelve el mismo identificador. Ej:"DOMAIN\MACHINE$"
        ''' </summary>
        Public Shared ReadOnly Property Nombre() As String
            Get
                My.User.InitializeWithWindowsUser()
                Return My.User.Name
            End Get
        End Property

        ''' <summary>
        ''' Indica si el usuario actual tiene derechos de administración.
        ''' </summary>
        Public Shared ReadOnly Property esAdministrador() As Boolean
            Get
                My.User.InitializeWithWindowsUser()
                Return My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
            End Get
        End Property

        ''' <summary>
        ''' Indica si el usaurio está autenticado.
        ''' En Lan manager devuelve siempre TRUE
        ''' </summary>
        Public Shared ReadOnly Property estaAutenticado() As Boolean
            Get
                Return My.User.IsAuthenticated
            End Get
        End Property

    End Class

    ''' <summary>Derechos de acceso del usuario a la aplicación.
    ''' Directorios del programa.</summary>
    Public Class Programa
        ''' <summary>La carpeta donde está el exe de la aplicación como 
        ''' Sistema.Programa.carpeta <para />
        ''' Ej: Carpeta: C:\myApp</summary>
        Public Shared ReadOnly Property carpeta() As String
            Get
                Return My.Application.Info.DirectoryPath
            End Get
        End Property

        ''' <summary>
        ''' Datos del programa para todos los usuarios (Independientemente del que inicie), de la marca del
        ''' producto (Empresa) y del programa (Nombre). <para />
        ''' Dependen del parámetro CompanyName y ProductName del proyecto.
        ''' Ej: Carpeta: "C:\ProgramData\Empresa\Producto" 
        ''' </summary>
        ''' <remarks>
        ''' (Empresa)    C:\ProgramData\Empresa\SetupSL  (Vista, W7, 2008, W8, ...)<para />
        ''' (Datos del programa)   C:\Documents and Settings\All Users\Datos de programa\Empresa\SetupSL  (Anteriores)<para />
        ''' </remarks>
        Public Shared ReadOnly Property carpetaDatos() As String
            Get
                Return Sistema.Carpeta.datosPrograma(True)
            End Get
        End Property

        ''' <summary>
        ''' Datos del programa particulares del usuario actual y de la marca del
        ''' producto (Empresa) y del programa (Nombre). <para />
        ''' Dependen del parámetro CompanyName y ProductName del proyecto.
        ''' </summary>
        ''' <remarks>
        ''' Carpeta de datos de usuario: Sistema.Programa.carpetaDatosUsuario <para />
        ''' Datos de aplicación particular del usuario
        ''' </remarks>
        Public Shared ReadOnly Property carpetaDatosUsuario() As String
            Get
                Return Sistema.Carpeta.datosUsuario
            End Get
        End Property

        ''' <summary>
        ''' Ej: 2.0.3.0
        ''' </summary>
        Public Shared Function version(Optional archivo As String = "", Optional niveles As Integer = 4) As String
            If archivo = "" Then archivo = ruta
            Dim myFI As FileVersionInfo = FileVersionInfo.GetVersionInfo(archivo)
            Select Case niveles
                Case 1
                    Return myFI.FileMajorPart.ToString
                Case 2
                    Return myFI.FileMajorPart.ToString & "." & myFI.FileMinorPart.ToString
                Case 3
                    Return myFI.FileMajorPart.ToString & "." & myFI.FileMinorPart.ToString & "." & myFI.FileBuildPart.ToString
                Case Else ' 4 niveles...
                    Return myFI.FileVersion.ToString
            End Select
        End Function

        ''' <summary>Ruta del Programa ( <br />
        ''' Sistema.Programa.ruta <br />
        ''' C:\myApps\miApp.exe<br />
        ''' )</summary>
        Public Shared ReadOnly Property ruta() As String
            Get
                Return Reflection.Assembly.GetEntryAssembly.Location
            End Get
        End Property

        ''' <summary>Ruta del Ensamblado del Framework SL<para />
        ''' Sistema.Programa.rutaEnsambladoStrLibrary <br />
        ''' C:\Windows\System32\SL_Library.dll<para />
        ''' </summary>
        Public Shared ReadOnly Property rutaEnsambladoStrLibrary() As String
            Get
                Return Reflection.Assembly.GetExecutingAssembly.Location
            End Get
        End Property

    End Class


End Class
