''' <summary>Acceso desde las pruebas a los controles de una ventana, por su nombre, como los vería el usuario.</summary>
Friend Module Pantallas
    Friend Function Buscar(Of T As Control)(f As Form, nombre As String) As T
        Dim encontrados As Control() = f.Controls.Find(nombre, True)
        Assert.True(encontrados.Length = 1, "Control no encontrado: " & nombre)
        Return CType(encontrados(0), T)
    End Function

    ''' <summary>Escribe en una caja de texto.</summary>
    Friend Sub Escribir(f As Form, nombre As String, texto As String)
        Buscar(Of TextBox)(f, nombre).Text = texto
    End Sub

    ''' <summary>Pulsa un botón (visible y activo, como para el usuario) y atiende la cola de mensajes.</summary>
    Friend Sub Pulsar(f As Form, nombre As String)
        Dim b As Button = Buscar(Of Button)(f, nombre)
        Assert.True(b.Visible AndAlso b.Enabled, "Botón no disponible: " & nombre)
        b.PerformClick()
        Application.DoEvents()
    End Sub
End Module
