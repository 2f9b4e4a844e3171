Imports System.Net
Imports System.Net.Sockets

' Registro del uso de la aplicación (Utils.RegistroUsoAplicacion) contra el sustituto del servicio web
' (stubs/WsStr, en 127.0.0.1), que lo rechaza: la llamada llega, devuelve False y el llamador sigue
Public Class RegistroUsoTests

    <Fact>
    Public Sub ServicioRechazaElRegistroYElLlamadorSigue()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim puerto As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim exe As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/WsStr/bin/Debug/net48/WsStr.exe"))
        Dim base As String = IO.Path.Combine(IO.Path.GetTempPath(), "pelvara_ws.sqlite")
        Dim inicio As New ProcessStartInfo("mono", """" & exe & """ """ & base & """ " & puerto) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Dim salida As New Text.StringBuilder
        Using servidor As Process = Process.Start(inicio)
            AddHandler servidor.OutputDataReceived, Sub(s, e)
                                                        SyncLock salida
                                                            salida.AppendLine(e.Data)
                                                        End SyncLock
                                                    End Sub
            servidor.BeginOutputReadLine()
            Try
                Dim fin As Date = Now.AddSeconds(20)
                While Not salida.ToString.Contains("escuchando") AndAlso Now < fin
                    Threading.Thread.Sleep(100)
                End While
                ' La dirección del servicio es el ajuste de EVROLIN que el programa lleva en su .config
                Dim ajustes = GetType(EVROLIN.__DB).Assembly.GetType("EVROLIN.My.MySettings").GetProperty("Default").GetValue(Nothing)
                ajustes.Item("StrLib_WS_STR_WS_StrDatos") = "http://127.0.0.1:" & puerto & "/ws/ws_strDatos.asmx"

                Assert.False(Utils.RegistroUsoAplicacion("STR", "Pórticos", 3, 2))
                Threading.Thread.Sleep(300)
                Assert.Contains("STRDB_RegistrarUsoAplicacion -> 200", salida.ToString)
            Finally
                servidor.Kill()
            End Try
        End Using
    End Sub

End Class
