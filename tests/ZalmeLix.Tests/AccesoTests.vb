' El usuario entra con su usuario y clave en FAcceso, contra el sustituto del servicio web STR, que rechaza toda petición de
' licencias: el usuario no se encuentra y el programa lo dice con su propio mensaje.
Public Class AccesoTests

    Public Sub New()
        ' Un error capturado por el código (MostrarError) llega a la prueba en vez de quedar oculto: así una
        ' negativa viene de la respuesta del servicio y no de un fallo
        MITEVEX.Util.lanzarExcepcion = True
        Assert.StartsWith("http://127.0.0.1:", ServicioPrueba.Direccion)
    End Sub

    <Fact>
    Public Sub FAcceso_ElServicioRechazaElUsuario()
        Using cerrador As New CerradorDialogos, frm As New FAcceso(New EVROLIN.WS_STR.WS_StrDatos)
            frm.Show()
            Application.DoEvents()
            Escribir(frm, "TCif", "X0000000T")
            Escribir(frm, "TClave", "clave")
            Pulsar(frm, "BAceptar")
            Assert.Contains("CIF o contraseña incorrectos", cerrador.Todo)
            Assert.True(frm.Visible)
            Assert.Equal(DialogResult.None, frm.DialogResult)
            Pulsar(frm, "BCancelar")
            Assert.Equal(DialogResult.Cancel, frm.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub FAcceso_DatosVaciosYEnvioDeClave()
        Using cerrador As New CerradorDialogos, frm As New FAcceso(New EVROLIN.WS_STR.WS_StrDatos)
            frm.Show()
            Application.DoEvents()
            ' Sin CIF ni contraseña no se pregunta al servicio
            Pulsar(frm, "BAceptar")
            Assert.Contains("Introduzca el CIF y la contraseña", cerrador.Todo)
            Pulsar(frm, "BEnviarClave")
            Assert.Contains("Introduzca el CIF", cerrador.Dialogos.Last)
            ' El envío de la contraseña por correo: el servicio no da los datos del usuario
            Escribir(frm, "TCif", "X0000000T")
            Pulsar(frm, "BEnviarClave")
            Assert.Contains("No se pudo enviar el correo electrónico. Datos incorrectos.", cerrador.Dialogos.Last)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MostrarPantallaAcceso_AbreFAccesoDesdeLaSesion()
        Dim intentado As Boolean
        Using cerrador As New CerradorDialogos With {.Respuesta = DialogResult.Cancel}
            ' El usuario escribe sus datos y acepta una vez; después cierra la pantalla
            cerrador.AlAbrir = Function(f As Form)
                                   If TypeOf f Is FAcceso AndAlso Not intentado Then
                                       intentado = True
                                       Escribir(f, "TCif", "X0000000T")
                                       Escribir(f, "TClave", "clave")
                                       f.BeginInvoke(New Action(Sub() Buscar(Of Button)(f, "BAceptar").PerformClick()))
                                       Return True
                                   End If
                                   Return False
                               End Function
            Dim sesion As New ClSesion With {.Programa = "PRUEBA_ZALMELIX"}
            Assert.False(sesion.MostrarPantallaAcceso())
            Assert.True(intentado)
            Assert.StartsWith("FAcceso", cerrador.Dialogos.First)
            Assert.Contains("CIF o contraseña incorrectos", cerrador.Todo)
            Assert.DoesNotContain("FLicencias", cerrador.Todo)
        End Using
    End Sub

End Class
