''' <summary>
''' An about/splash window for a structure object. Load creates a ClEstructura only when the caller
''' has not assigned Estr, and records that it did so. Shown then fills in the version, the
''' activation state and the licence holder, and opens the first command-line argument as a file
''' unless NoCargarFormularioPrincipal is set. Moving the mouse or pressing a key reveals the OK
''' button, which closes the form. Closing releases Estr only when this form created it. The other
''' labels and buttons open the licence, the activation check, the browser, a mail client, the
''' terminal-server sessions or a system-information report.
''' </summary>
Public Class FPresentacion

    ''' <summary>Para llevar una referencia a la estructura</summary>
    Public Estr As ClEstructura

    ''' <summary>Para poder crear invisible y cargar la estructura (al estar en pausa)</summary>
    Public NoCargarFormularioPrincipal As Boolean

    ''' <summary>Indica que la estructura ha sido creada en esta ventana</summary>
    Private _EstrRecienCreado As Boolean

    '''<summary>Constructor</summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Runs once, when the form is first shown (Mono without a window manager never activates the
    ''' splash, and a second activation would read the command-line file again).
    ''' </summary>
    Private Sub FPresentacion_Activated(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Every failure in this handler is reported through MostrarError instead of escaping the
        ' event.
        Try
            '-Versión
            l_version.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & " revisión " & My.Application.Info.Version.Revision
            ' Repaints at once, so the version text is visible before the possibly slow file read
            ' further down.
            Me.Refresh()

            '-Activación
            Select Case Estr.Sesion.Activacion
                ' Any activation value not listed here leaves LActivacion with its designer text.
                Case RenlaVan.ModActivacion.TipoActivacion.SinActivar
                    LActivacion.Text = "No activado (DEMO)"
                Case RenlaVan.ModActivacion.TipoActivacion.Educacional
                    LActivacion.Text = "Activación EDUCACIONAL"
                Case RenlaVan.ModActivacion.TipoActivacion.Correcta
                    LActivacion.Text = "Activación correcta"
            End Select

            '-Nombre de la persona de contacto
            If Estr IsNot Nothing Then
                p_nombre.Text = Estr.Sesion.LicenciaNombre
                p_empresa.Text = Estr.Sesion.LicenciaEmpresa
            End If

            '... abrir archivo si viene en argumento
            If Not NoCargarFormularioPrincipal AndAlso My.Application.CommandLineArgs.Count > 0 Then
                ' Only the first argument is used, and an empty one is skipped.
                Dim rutaArchivo = My.Application.CommandLineArgs(0)
                If rutaArchivo <> "" Then
                    ClEstructura.Archivo.Leer(Estr, rutaArchivo, Nothing, Nothing)
                End If
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Al cerrar, pasar la referencia a nula por si está abierto en el sistema</summary>
    Private Sub FPresentacion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            '---------------------------------------
            '-evitar referenciar este objeto a
            'la estructura 
            If _EstrRecienCreado Then
                Estr = Nothing
            End If
            '---------------------------------------

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FPresentacion_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Any key press reveals the OK button, and nothing in this form hides it again.
        b_ok.Visible = True
    End Sub

    Private Sub FPresentacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Load runs before Shown, so Estr is not Nothing by the time Shown reads Estr.Sesion.
            If Estr Is Nothing Then
                Estr = New ClEstructura()
                _EstrRecienCreado = True
            End If

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub b_ok_Click(sender As Object, e As EventArgs) Handles b_ok.Click
        Me.Close()
    End Sub

    Private Sub FPresentacion_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' Any mouse movement over the form reveals the OK button, the same as a key press.
        b_ok.Visible = True
    End Sub

    Private Sub p_aviso_Click(sender As Object, e As EventArgs) Handles p_aviso.Click
        Try
            If Estr Is Nothing Then Exit Sub

            ' Each click appends another date suffix, so repeated clicks keep lengthening the
            ' notice text.
            Dim umodif = EVROLIN.Sistema.ultimaFechaPC
            p_aviso.Text = p_aviso.Text & "-Fecha actual:" & Format(umodif, "dd/MM/yyyy")
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub Lwww_Click(sender As Object, e As EventArgs) Handles Lwww.Click
        Try

            ' A failure to open the browser is silently ignored.
            MITEVEX.App.AbrirNavegador(Lwww.Text, True)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Panel3D5_Click(sender As Object, e As EventArgs) Handles Panel3D5.Click
        ClEstructura.MostrarLicencia(True)
    End Sub

    Private Sub LMail_Click(sender As Object, e As EventArgs) Handles LMail.Click
        Try
            ' The doubled quotes produce cmd /C "start mailto:" with the label text appended right
            ' after the closing quote, so the address is passed to start as part of the mailto
            ' target.
            Dim mi_comando As String = "cmd /C ""start mailto:"""
            ' Errors from launching the shell are swallowed without any message.
            Shell(mi_comando & LMail.Text, AppWinStyle.NormalFocus)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LActivacion_Click(sender As Object, e As EventArgs) Handles LActivacion.Click
        ' Relies on Estr being set, which Load guarantees once the form has loaded.
        Estr.Sesion.ComprobarActivacion(True, True)
    End Sub

    Private Sub BSesiones_Click(sender As Object, e As EventArgs) Handles BSesiones.Click
        Try
            MITEVEX.Sistema.__TerminalServer.__WinPantalla(Nothing)
        Catch ex As Exception
            ' Any exception, whatever its cause, is reported as the feature being unavailable on
            ' this operating system.
            MsgBox("No disponible en este sistema operativo")
        End Try
    End Sub

    Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfo.Click
        Try
            ' The report is built one line at a time into a single string and shown at the end in
            ' one message box.
            Dim s As String = "Clave de equipo: " & EVROLIN.Sistema.ClaveEquipo

            '-INFO AMBIENTE--------
            s &= vbCrLf & "Equipo: " & My.Computer.Name
            s &= vbCrLf & "Programa: " & My.Application.Info.ProductName
            s &= vbCrLf & "Sistema operativo: " & My.Computer.Info.OSFullName
            s &= vbCrLf & "SO Plataforma: " & My.Computer.Info.OSPlatform
            s &= vbCrLf & "SO Versión: " & My.Computer.Info.OSVersion
            s &= vbCrLf & "UI cultura: " & My.Computer.Info.InstalledUICulture.ToString
            ' My.Computer.Info reports these memory figures as raw byte counts, with no unit
            ' conversion.
            s &= vbCrLf & "Memoria física total: " & My.Computer.Info.TotalPhysicalMemory
            s &= vbCrLf & "Memoria física disponible: " & My.Computer.Info.AvailablePhysicalMemory
            s &= vbCrLf & "Memoria virtual total: " & My.Computer.Info.TotalVirtualMemory
            s &= vbCrLf & "Memoria virtual disponible: " & My.Computer.Info.AvailableVirtualMemory
            s &= vbCrLf & "Red disponible: " & My.Computer.Network.IsAvailable.ToString
            ' The connectivity check runs synchronously, so the message box appears only after it
            ' returns.
            s &= vbCrLf & "Acceso a internet: " & EVROLIN.Sistema.Network.HayConexionInternet("www.google.es", 1000, 3).ToString
            s &= vbCrLf & "ID sesión actual Terminal Server: " & MITEVEX.Sistema.__TerminalServer.__IdSesion()
            ' The empty line separates the environment block from the folder block.
            s &= vbCrLf

            '-Carpetas
            s &= vbCrLf & "Carpeta Windows: " & EVROLIN.Sistema.Carpeta.windows
            s &= vbCrLf & "Carpeta Sistema: " & EVROLIN.Sistema.Carpeta.sistema
            s &= vbCrLf & "Carpeta Datos de Programa: " & EVROLIN.Sistema.Carpeta.datosPrograma(False)
            s &= vbCrLf & "Carpeta Datos de Programa Raiz: " & EVROLIN.Sistema.Carpeta.datosProgramaRaiz
            s &= vbCrLf & "Carpeta Datos de Usuario: " & EVROLIN.Sistema.Carpeta.datosUsuario(False)
            s &= vbCrLf & "Carpeta Documentos: " & EVROLIN.Sistema.Carpeta.documentos
            ' Unlike the date shown on the notice label, this one includes the time in 24-hour
            ' form.
            s &= vbCrLf & "Última fecha de uso del sistema: " & Format(EVROLIN.Sistema.ultimaFechaPC, "dd/MM/yyyy HH:mm:ss")

            '-Extensiones
            s &= vbCrLf & "Separador decimal número: " & TallaVik.Extensiones.SYS_SeparadorDecimalNumero
            s &= vbCrLf & "Separador decimal moneda: " & TallaVik.Extensiones.SYS_SeparadorDecimalMoneda

            ' Nothing is shown if any earlier line throws; the error goes to MostrarError instead.
            MsgBox(s)

        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Sub

End Class
