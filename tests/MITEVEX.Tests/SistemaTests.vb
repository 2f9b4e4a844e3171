' Envío por puerto serie (PuertosSerie.__Enviar con la clase .NET): sin dispositivo, el envío llega a abrir el puerto
Public Class SistemaTests

    ' Un puerto que no existe: falla al abrirlo (IOException), no antes al configurarlo
    <Fact>
    Public Sub PuertoSerie_EnviarLlegaAAbrirElPuerto()
        Assert.Throws(Of IO.IOException)(Function() Sistema.PuertosSerie.__Enviar("/dev/ttyNOEXISTE", "9600,N,8,1", "HOLA" & vbCr, False))
    End Sub

End Class
