Imports System.IO
Imports System.Threading

' Enviar un correo desde la ventana de correo (FEMail, que se compila en MITEVEX como frmEmail):
' configuración SMTP guardada en Smtp.ini y envío a un servidor SMTP local en 127.0.0.1
Public Class CorreoTests

    Public Sub New()
        ' FijarCultura also sets lanzarExcepcion, so any error in the email window surfaces here
        ' as an exception instead of a window.
        FijarCultura()
    End Sub

    <Fact>
    Public Sub GuardaSmtpYEnviaConCopiasYAdjunto()
        ' The server is started first, so that its port can be typed into the SMTP configuration.
        Dim servidor As New ServidorSmtpPrueba
        servidor.Arrancar()
        ' The attachment's file name must later appear in the data the server receives.
        Dim adjunto As String = Path.Combine(Path.GetTempPath(), "pelvara_adjunto.txt")
        File.WriteAllText(adjunto, "adjunto")
        Try
            ' Primera ventana: configuración SMTP anónima guardada en Smtp.ini
            Using d As New Dialogos(Function(v)
                                        If v.GetType.Name <> "frmEmail" Then Return False
                                        ' Con un servidor ya guardado, la configuración se abre con un clic en "De"
                                        Dialogos.Manejador(v, "Lde_Click")
                                        ' Tab index 1 holds the SMTP fields filled below.
                                        DirectCast(Dialogos.Ctl(v, "TabC"), TabControl).SelectedIndex = 1
                                        Dialogos.Ctl(v, "TSmtpEmail").Text = "str@prueba.es"
                                        Dialogos.Ctl(v, "TSmtpServidor").Text = "127.0.0.1"
                                        Dialogos.Ctl(v, "TSmtpPuerto").Text = servidor.Puerto.ToString
                                        DirectCast(Dialogos.Ctl(v, "ChSmtpUsarSSL"), CheckBox).Checked = False
                                        DirectCast(Dialogos.Ctl(v, "ChSmtpIdAnonimo"), CheckBox).Checked = True
                                        ' BSmtpGuardar writes the settings. TSB_Cancelar then
                                        ' closes the window without sending, so the first call
                                        ' sends nothing.
                                        Dialogos.Pulsar(v, "BSmtpGuardar")
                                        Dialogos.Pulsar(v, "TSB_Cancelar")
                                        Return True
                                    End Function)
                Assert.True(MITEVEX.Util.FormEnviarEmail())
                ' Errores carries any failure from inside the handler; an empty value means every
                ' step ran.
                Assert.True(d.Errores = "", d.Errores)
            End Using
            ' Segunda ventana: lee Smtp.ini y envía
            Dim servidorLeido As String = "", enviado As DialogResult
            Using d As New Dialogos(Function(v)
                                        If v.GetType.Name <> "frmEmail" Then Return False
                                        ' The server fields are read as the window opens, before
                                        ' anything is typed. This shows they were loaded from the
                                        ' settings saved by the first window.
                                        servidorLeido = Dialogos.Ctl(v, "TSmtpServidor").Text & ":" & Dialogos.Ctl(v, "TSmtpPuerto").Text
                                        Dialogos.Pulsar(v, "TSB_Enviar")
                                        ' The window's DialogResult is read right after
                                        ' TSB_Enviar, and OK is expected.
                                        enviado = v.DialogResult
                                        Return True
                                    End Function)
                Assert.True(MITEVEX.Util.FormEnviarEmail(Para:="ana@prueba.es", CC:="copia@prueba.es", CCO:="oculta@prueba.es",
                                                         Asunto:="Listado de barras", Archivos:=adjunto, Cuerpo:="Adjunto el listado"))
                Assert.True(d.Errores = "", servidorLeido & " " & servidor.Puerto & d.Errores)
            End Using
            Assert.Equal("127.0.0.1:" & servidor.Puerto, servidorLeido)
            Assert.Equal(DialogResult.OK, enviado)
            ' The server may record the message after the form returns, so the test polls every 50
            ' ms for up to 10 seconds.
            Dim limite As Date = Now.AddSeconds(10)
            Do While servidor.Mensajes.Count < 1 AndAlso Now < limite
                Thread.Sleep(50)
            Loop
            Assert.Equal(1, servidor.Mensajes.Count)
            ' The envelope recipients include To, CC and BCC. They are sorted before comparing, so
            ' arrival order does not matter.
            Assert.Equal({"ana@prueba.es", "copia@prueba.es", "oculta@prueba.es"}, servidor.Mensajes(0).Key.OrderBy(Function(x) x).ToArray)
            Dim datos As String = servidor.Mensajes(0).Value
            Assert.Contains("Listado de barras", datos)
            Assert.Contains("pelvara_adjunto.txt", datos)
            Assert.Contains("str@prueba.es", datos)
            ' The BCC address appears among the recipients but must not appear in the message
            ' data.
            Assert.DoesNotContain("oculta@prueba.es", datos)
        Finally
            ' The listener is stopped in Finally, so it is stopped even when an assertion fails.
            servidor.Escucha.Stop()
        End Try
    End Sub

End Class
