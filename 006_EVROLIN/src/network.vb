Imports System.IO
Imports System.Net

Partial Public Class Sistema
    ''' <summary>Funciones de red local y de navegación.</summary>
    Public Class Network
        ''' <summary>Devuelve la IP V4 de la intefaz de red.
        ''' Ej: "192.168.1.58"</summary>
        Public Shared Function IPv4() As String
            Dim host As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
            For Each ip As IPAddress In host.AddressList
                If ip.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                    If IsPrivateIP(ip.ToString) Then Return ip.ToString
                End If
            Next
            Return ""
        End Function


        ''' <summary>Indica si una IP v4 pertenece a un rango privado.
        ''' Ej: "192.168.1.58"</summary>
        Public Shared Function IsPrivateIP(CheckIP As String) As Boolean
            'TRUE IF A REFERENCE IP IS WITHIN A PRIVATE IP RANGE, FALSE OTHERWISE
            Dim primeraParte As Integer = CInt(CheckIP.Substring(0, CheckIP.IndexOf("."))) 'RETURNS 172 IN 172.10.10.10
            Dim segundaParte As Integer = CInt(CheckIP.Split("."c)(1)) 'RETURNS 10 IN 172.10.10.10
            Select Case primeraParte
                Case 10
                    Return True
                Case 172
                    If segundaParte >= 16 And segundaParte <= 31 Then
                        Return True
                    End If
                Case 192
                    If segundaParte = 168 Then
                        Return True
                    End If
                Case 60
                    If segundaParte = 50 Then
                        Return True
                    End If
            End Select
            Return False
        End Function

        ''' <summary>Comprueba si estamos conectados a internet.
        ''' Ej: If HayConexionInternet() Then ...</summary>
        Public Shared Function HayConexionInternet(Optional direccion As String = "www.google.es",
                                     Optional timeOut As Integer = 1000,
                                     Optional NumeroIntentos As Integer = 3) As Boolean
            Try
                If My.Computer.Network.IsAvailable Then
                    If NumeroIntentos < 1 Then NumeroIntentos = 1
                    For N As Integer = 1 To NumeroIntentos
                        If My.Computer.Network.Ping(direccion, timeOut) Then
                            Return True
                        End If
                    Next
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Retorna el código fuente de una página web</summary>
        ''' <param name="url">Dirección de la página ha analizar</param>
        Public Shared Function LeerHtmlPaginaWeb(url As String) As String
            Dim req As WebRequest = WebRequest.Create(url)
            Using resp As WebResponse = req.GetResponse()
                Using sr As New StreamReader(resp.GetResponseStream())
                    Dim respText As String = sr.ReadToEnd()
                    sr.Close()
                    resp.Close()
                    Return respText
                End Using
            End Using
        End Function


    End Class
End Class
