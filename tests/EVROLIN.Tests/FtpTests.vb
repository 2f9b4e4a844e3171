Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' Prueba de Sistema.Archivo.__FTP contra un servidor FTP local en 127.0.0.1 (python3-pyftpdlib de Debian)
Public Class FtpTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    ''' <summary>
    ''' Port 0 lets the system pick a free port. The listener is stopped at once so the server
    ''' process can bind that port.
    ''' </summary>
    Private Shared Function PuertoLibre() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim puerto As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return puerto
    End Function

    <Fact>
    Public Sub Ftp_EnviaListaDescargaYBorra()
        Dim raiz As String = Path.Combine(Path.GetTempPath(), "evrolin_ftp_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(raiz, "sub"))
        Dim puerto As Integer = PuertoLibre()
        ' Sin servidor escuchando la comprobación responde False
        Assert.False(Sistema.Archivo.__FTP.sh_HayConexion("127.0.0.1", puerto))
        ' pyftpdlib options: -i sets the address, -p the port, -w allows writing (uploads and
        ' deletes need it), and -d the served root, which already holds the "sub" folder expected
        ' in the listing.
        Dim servidor As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & puerto & " -w -d " & raiz) With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            ' The server process needs time to start. The check is retried every 100 ms, for up to
            ' 10 s, while it throws SocketException.
            Dim limite As Date = Now.AddSeconds(10)
            Do Until Now > limite
                Try
                    If Sistema.Archivo.__FTP.sh_HayConexion("127.0.0.1", puerto) Then Exit Do
                Catch ex As SocketException
                    Thread.Sleep(100)
                End Try
            Loop
            Dim url As String = "ftp://127.0.0.1:" & puerto & "/"
            Dim ftp As New Sistema.Archivo.__FTP(url, "anonymous", "str@prueba.es")

            ' Envío
            Dim local As String = Path.Combine(Path.GetTempPath(), "evrolin_ftp_local.txt")
            File.WriteAllText(local, "contenido ftp")
            Assert.True(ftp.EnviarArchivo(local, url & "subido.txt"))
            ' A short pause before reading the uploaded file directly from the server's root
            ' folder.
            Thread.Sleep(300)
            Assert.Equal("contenido ftp", File.ReadAllText(Path.Combine(raiz, "subido.txt")))

            ' Lista
            Dim archivos() As String = Nothing, carpetas() As String = Nothing, fechas() As Date = Nothing, tamas() As Integer = Nothing
            ' The skipped optional arguments keep their defaults. The four arrays run in parallel:
            ' a name's index in archivos also indexes its date and size.
            Sistema.Archivo.__FTP.sh_ListarArchivos(New Uri(url), "anonymous", "str@prueba.es", , , archivos, carpetas, fechas, tamas)
            Dim i As Integer = Array.IndexOf(archivos, "subido.txt")
            Assert.True(i >= 0)
            ' "contenido ftp" is 13 ASCII characters, so 13 bytes on disk.
            Assert.Equal(13, tamas(i))
            Assert.Equal(Today, fechas(i).Date)
            Assert.Contains("sub", carpetas)

            ' Descarga y borrado
            Dim bajado As String = Path.Combine(Path.GetTempPath(), "evrolin_ftp_bajado.txt")
            Assert.True(ftp.DescargarArchivo(url & "subido.txt", bajado, False, True))
            Assert.Equal("contenido ftp", File.ReadAllText(bajado))
            ' The delete is checked on the server's disk, not only by the return value.
            Assert.True(ftp.BorrarArchivo(url & "subido.txt"))
            Assert.False(File.Exists(Path.Combine(raiz, "subido.txt")))
            ' Borrar lo que ya no existe: False con el código 550 del servidor
            Dim codigo As FtpStatusCode
            ' codigo is passed by reference and receives the server's reply: 550 maps to
            ' ActionNotTakenFileUnavailable.
            Assert.False(ftp.BorrarArchivo(url & "subido.txt", codigo))
            Assert.Equal(FtpStatusCode.ActionNotTakenFileUnavailable, codigo)
        Finally
            ' Kill runs in Finally, so a failed assertion does not leave the server process
            ' running.
            servidor.Kill()
        End Try
    End Sub

End Class
