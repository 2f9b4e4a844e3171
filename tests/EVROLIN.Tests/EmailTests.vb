Imports System.Globalization
Imports System.IO
Imports System.Threading

' Prueba de __Email contra un servidor SMTP local en 127.0.0.1 que recibe los mensajes
Public Class EmailTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    <Fact>
    Public Sub Enviar_UnCorreoPorDestinatarioConCopiasHtmlYAdjunto()
        Dim servidor As New ServidorSmtpPrueba
        servidor.Arrancar()
        Try
            ' La configuración se guarda en Smtp.ini y se lee al crear el objeto
            Assert.True(__Email.__GuardarConfiguracionSmtp("str@prueba.es", "127.0.0.1", servidor.Puerto, False, "usuario", "clave1", False))
            Dim leido As New __Email()
            Assert.Equal("usuario", leido.SmtpUsuario)
            Assert.Equal("clave1", leido.SmtpPassword)
            Assert.True(__Email.__GuardarConfiguracionSmtp("str@prueba.es", "127.0.0.1", servidor.Puerto, True, "", "", False))
            Dim correo As New __Email()
            Assert.Equal("127.0.0.1", correo.SmtpServidor)
            Assert.Equal(servidor.Puerto, correo.SmtpPuerto)
            Assert.True(correo.SmtpAnonimo)

            Dim adjunto As String = Path.Combine(Path.GetTempPath(), "evrolin_adjunto.txt")
            File.WriteAllText(adjunto, "adjunto")
            Assert.True(correo.Enviar("ana@prueba.es;luis@prueba.es", "Asunto de prueba", "<b>Hola</b>",
                                      CC:="copia@prueba.es", CCO:="oculta@prueba.es", archivosAdjuntos:=adjunto,
                                      esHtml:=True, enviarUnCorreoACadaDestinatario:=True))

            Dim limite As Date = Now.AddSeconds(10)
            Do While servidor.Mensajes.Count < 2 AndAlso Now < limite
                Thread.Sleep(50)
            Loop
            Assert.Equal(2, servidor.Mensajes.Count)
            Assert.Equal({"ana@prueba.es", "copia@prueba.es", "oculta@prueba.es"}, servidor.Mensajes(0).Key.OrderBy(Function(d) d).ToArray)
            ' Copia y copia oculta reciben un solo correo, no uno por destinatario
            Assert.Equal({"luis@prueba.es"}, servidor.Mensajes(1).Key.ToArray)
            Dim datos As String = servidor.Mensajes(0).Value
            Assert.Contains("text/html", datos)
            Assert.Contains("evrolin_adjunto.txt", datos)
            Assert.DoesNotContain("oculta@prueba.es", datos)
        Finally
            servidor.Escucha.Stop()
        End Try
    End Sub

    ' Un solo correo a varios destinatarios separados por ";", con copia y copia oculta: les llega a todos
    <Fact>
    Public Sub Enviar_VariosDestinatariosSeparadosPorPuntoYComa()
        Dim servidor As New ServidorSmtpPrueba
        servidor.Arrancar()
        Try
            Assert.True(__Email.__Enviar(__Email.__ClienteSmtp("127.0.0.1", servidor.Puerto, True), "str@prueba.es",
                                         "ana@prueba.es;luis@prueba.es", "Asunto", "Hola", "copia@prueba.es", "oculta@prueba.es"))
            Assert.Equal({"ana@prueba.es", "copia@prueba.es", "luis@prueba.es", "oculta@prueba.es"},
                         servidor.Mensajes.Single.Key.OrderBy(Function(d) d).ToArray)
        Finally
            servidor.Escucha.Stop()
        End Try
    End Sub

End Class
