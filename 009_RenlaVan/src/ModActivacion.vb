''' <summary>
''' Activación del programa: el estado de la licencia de esta ejecución y el arranque de los
''' informes. El estado sale siempre de la comprobación de ZalmeLix (ClSesion.EstaActivado); sin
''' licencia queda en Demo, que es también el valor por defecto del enum, y EsDemo aplica entonces
''' los límites del modo demostración.
''' </summary>
Public Module ModActivacion

    ''' <summary>
    ''' Estados de activación. Demo (0) es el valor sin comprobar o sin licencia; SinActivar y
    ''' NoActivado son los nombres con los que STR lee ese mismo estado, y Correcta el de Registrada.
    ''' </summary>
    Public Enum TipoActivacion
        Demo = 0
        SinActivar = Demo
        NoActivado = Demo
        DemoTime_InPeriod = 1
        DemoTime_OutOfPeriod = 2
        Educacional = 3
        Registrada = 4
        Correcta = Registrada
        GestorLicencias = 5
    End Enum

    Public gl_Sesion As ZalmeLix.ClSesion
    Public gl_Activacion As TipoActivacion = TipoActivacion.Demo

    ''' <summary>
    ''' Pone en Activacion el estado de la licencia de Sesion. Se parte siempre de Demo: solo una
    ''' respuesta positiva de la comprobación de ZalmeLix lo cambia.
    ''' </summary>
    ''' <param name="Comprobar">True: consulta el registro del equipo (EstaActivado). False: solo lee el producto que la sesión ya tiene.</param>
    ''' <param name="MostrarPantallaRegistro">True: si no está activado, muestra la pantalla de acceso y vuelve a comprobar.</param>
    Public Function ComprobarActivacion(ByVal Sesion As ZalmeLix.ClSesion, ByRef Activacion As TipoActivacion,
                                        ByVal Comprobar As Boolean, ByVal MostrarPantallaRegistro As Boolean) As Boolean
        Activacion = TipoActivacion.Demo
        Try
            If Sesion Is Nothing Then Return False
            If Sesion.Programa = "" Then Sesion.Programa = "RenlaVan"

            If Comprobar Then
                If Not Sesion.EstaActivado(Not MostrarPantallaRegistro) AndAlso MostrarPantallaRegistro Then
                    Sesion.MostrarPantallaAcceso()
                    Sesion.EstaActivado(True)
                End If
            End If

            Select Case Sesion.Producto
                Case "PRO"
                    Activacion = TipoActivacion.Registrada
                Case "EDU"
                    Activacion = TipoActivacion.Educacional
                Case Else
                    Activacion = TipoActivacion.Demo
            End Select

            Return Activacion <> TipoActivacion.Demo
        Catch ex As Exception
            Activacion = TipoActivacion.Demo
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lanza el trabajo de impresión ya compuesto en Doc (impresora, vista previa o editor de
    ''' textos, según el dispositivo que se le haya iniciado).
    ''' </summary>
    Public Function IniciaImpresionDoc(ByVal Doc As StrPrint.StrPrint) As Boolean
        Try
            Dim RespError As String = ""
            If Doc.IniciaImpresion(RespError) Then Return True
            If RespError <> "" Then MsgBox(RespError, MsgBoxStyle.Exclamation)
            Return False
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Muestra el informe escrito en el editor de textos.
    ''' </summary>
    Public Function MostrarStrEd(ByVal Editor As SelraTra.ClassSelraTra) As Boolean
        Try
            Return Editor.MostrarEditor()
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

End Module
