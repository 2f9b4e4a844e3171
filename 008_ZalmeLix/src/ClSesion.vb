''' <summary>
''' Works out how the running program is identified and which licence mode it runs in, ending the
''' process when a rule is broken. Programa and NombreArchivoEjecutable should be set before
''' EstaActivado is called: the first is passed to the registration check, the second drives the
''' executable name check. EstaActivado counts sessions through
''' DimeNumeroSesionesConInstanciaIniciada, which depends on DimeNombreProceso, and then asks the
''' shared Registro object whether this machine holds licences. Producto reports the outcome: "PRO"
''' only after a successful licence check, otherwise "DEMO".
''' </summary>
Public Class ClSesion
    Private _Programa As String
    Private _NoComprobarNombreInstancia As Boolean
    Private _Producto As String
    Private _NombreArchivoEjecutable As String
    Private _registro As __Registro

    ''' <summary>
    ''' Created on first access, so every later caller shares one registration object.
    ''' </summary>
    Public ReadOnly Property Registro() As __Registro
        Get
            If _registro Is Nothing Then
                _registro = New __Registro("mail.example", "no-responder@empresa.example",
                                       "info@empresa.example")
            End If
            Return _registro
        End Get
    End Property
    Public Property NombreArchivoEjecutable() As String
        Get
            Return _NombreArchivoEjecutable
        End Get
        Set(ByVal value As String)
            ' Normalised so DimeNombreProceso can compare it with the upper-cased module name,
            ' e.g. "App.exe" becomes "APP". Replace removes every ".EXE" in the text, not just a
            ' trailing one.
            If value <> "" Then
                value = value.ToUpper
                If InStr(value, ".EXE") > 0 Then value = value.Replace(".EXE", "")
            End If
            _NombreArchivoEjecutable = value
        End Set
    End Property
    Public Property Programa() As String
        Get
            Return _Programa
        End Get
        Set(ByVal value As String)
            _Programa = value
        End Set
    End Property
    Public Property NoComprobarNombreInstancia() As Boolean
        Get
            Return _NoComprobarNombreInstancia
        End Get
        Set(ByVal value As Boolean)
            _NoComprobarNombreInstancia = value
        End Set
    End Property
    Public ReadOnly Property Producto() As String
        Get
            Return _Producto
        End Get
    End Property

    Public Function DimeNumeroSesionesConInstanciaIniciada() As Integer
        Try
            Dim N As String = DimeNombreProceso()
            ' Any failure counts as 0 sessions, which EstaActivado treats as no other session
            ' running the program.
            Return MITEVEX.Sistema.__TerminalServer.__NumeroProcesos(N, True, True)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function DimeNombreProceso() As String
        Try
            Dim RespNombrePrograma As String
            RespNombrePrograma = System.Diagnostics.Process.GetCurrentProcess().MainModule.ModuleName

            ' Checked only when the check is enabled and an expected name was set. Only "NAME.EXE"
            ' or the debugger host "NAME.VSHOST.EXE" is accepted; any other name shows a message
            ' and ends the process with exit code 0.
            If Not _NoComprobarNombreInstancia And _NombreArchivoEjecutable <> "" Then
                Dim Nombre As String = RespNombrePrograma.ToUpper
                If Nombre = _NombreArchivoEjecutable & ".VSHOST.EXE" Then
                Else
                    If Nombre = _NombreArchivoEjecutable & ".EXE" Then
                    Else
                        MsgBox("Nombre de instancia incorrecto: -" & RespNombrePrograma & "-")
                        Environment.Exit(0)
                    End If
                End If
            End If

            ' Strips the extension, e.g. "APP.EXE" gives "APP", which is the form expected by
            ' process lookups by name.
            Return System.IO.Path.GetFileNameWithoutExtension(RespNombrePrograma)
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    Public Function DimeNumeroInstancias() As Integer
        Try
            Dim N As String = Me.DimeNombreProceso
            ' The count includes this process. If an exception occurs, the function ends without a
            ' Return and yields the Integer default 0.
            Dim Instancias As Process() = Process.GetProcessesByName(N)
            Return Instancias.Length
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function
    Function MostrarPantallaAcceso() As Boolean
        Return Registro.MostrarPantallaAcceso
    End Function
    Public Function EstaActivado(Optional ByVal NoMostrarPantallaRegistro As Boolean = False) As Boolean
        Try
            ' Reset on every call so a failed check never leaves "PRO" behind from an earlier
            ' call.
            _Producto = "DEMO"
            Dim NSesiones As Integer = DimeNumeroSesionesConInstanciaIniciada()

            ' Si el ordenador ya esta activado, se carga directamente
            Dim licencialeida As Integer
            ' licencialeida is read afterwards as the number of licences activated on this
            ' machine.
            If Registro.EstaRegistradoEquipo(_Programa, My.Application.Info.Version.Major,
                                        Date.MinValue, licencialeida, 0, "", "") Then
                ' The licence count must be strictly greater than the number of other sessions.
                ' For example, 3 licences and 2 sessions gives PRO, while 2 and 2 ends the
                ' program.
                If licencialeida > 0 And licencialeida > NSesiones Then
                    _Producto = "PRO"
                    Return True
                Else
                    Dim msg As String

                    msg = "Se ha superado el número de licencias de " & _Programa & " en este equipo"
                    msg &= vbCrLf
                    msg &= vbCrLf & " · Nº de licencias activadas en el equipo: " & licencialeida
                    msg &= vbCrLf & " · Nº de sesiones con instancias de " & Programa & " ejecutándose: " & NSesiones
                    msg &= vbCrLf & "   (sin contar esta sesión)"
                    msg &= vbCrLf
                    msg &= vbCrLf
                    msg &= "(Para iniciar se debe cerrar alguna de las sesiones de TerminalServer en las que se está ejecutando el programa)"
                    MsgBox(msg)
                    Environment.Exit(0)
                End If
            Else
                ' An unregistered copy may run only when no other session has it running. Both
                ' branches below return False.
                If NSesiones < 1 Then
                Else
                    MsgBox("No se pueden ejecutar varias instancias de " & _Programa & " en modo DEMO")
                    Environment.Exit(0)
                End If
                If NoMostrarPantallaRegistro Then
                    Return False
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Public Sub New()
        Try
            _Producto = "DEMO"
        Catch ex As Exception
        End Try
    End Sub
End Class
