' Static helpers that start desktop tools: calculator, Notepad, Explorer, a web page and the
' services console. Each one catches any exception, reports it through Util.MostrarError and
' returns False instead of throwing. The Shell-based launchers pass esperar and timeOut to Shell,
' so a caller can block until the process exits, and -1 sets no timeout.
Imports System.Windows.Forms

Public Class App
    Public Shared Function AbrirCalculadora(Optional esperar As Boolean = False, Optional timeOut As Integer = -1) As Boolean
        Try
            Shell("Calc.exe", vbNormalFocus, esperar, timeOut)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Shared Function AbrirBlocNotas(Optional archivoTexto As String = "", Optional esperar As Boolean = False, Optional timeOut As Integer = -1) As Boolean
        Try
            ' A path containing spaces is wrapped in quotes so Notepad receives one argument, e.g.
            ' C:\My Notes\a.txt becomes "C:\My Notes\a.txt". A path that already starts with a
            ' quote is left unchanged.
            If InStr(archivoTexto, " ") > 0 Then
                If archivoTexto.TrimStart.Substring(0, 1) <> """" Then archivoTexto = """" & archivoTexto & """"
            End If
            ' TrimEnd drops the trailing space left when no file is given, so the command is just
            ' Notepad.exe.
            Shell(("Notepad.exe " & archivoTexto).TrimEnd, vbNormalFocus, esperar, timeOut)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Shared Function AbrirExploradorWindows(Optional esperar As Boolean = False, Optional timeOut As Integer = -1) As Boolean
        Try
            Shell("Explorer.exe", vbNormalFocus, esperar, timeOut)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Shared Function AbrirNavegador(Optional Pagina As String = "", Optional NuevaVentana As Boolean = True) As Boolean
        Try
            ' The WebBrowser is used only to issue Navigate with the NuevaVentana flag, and is
            ' disposed right after.
            Using Nav As New WebBrowser()
                Nav.Navigate(Pagina, NuevaVentana)
            End Using
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Shared Function AbrirServicios() As Boolean
        Try
            Sistema.EjecutarArchivoNet("services.msc", "", "", ProcessWindowStyle.Normal, "", "")
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
