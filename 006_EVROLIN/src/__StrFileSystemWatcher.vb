Imports System.IO


Public Class __StrFileSystemWatcher
    Inherits FileSystemWatcher

    Public Event FileReady(sender As Object, e As FileSystemEventArgs)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ruta As String)
        MyBase.New(ruta)
    End Sub


    ''' <summary>
    ''' Handing the wait to a pool thread lets this handler return at once, so a file still being
    ''' written does not hold up later notifications.
    ''' </summary>
    Private Sub CustomFileSystemWatcher_Created(sender As Object, e As FileSystemEventArgs) Handles MyBase.Created
        ' Esperar a que se escriban todos los datos en el archivo antes de generar el evento de archivo listo
        System.Threading.ThreadPool.QueueUserWorkItem(Sub() WaitFileReady(e))
    End Sub

    ''' <summary>
    ''' An exclusive open succeeds only once no other handle is open on the file. FileReady is then
    ''' raised on this pool thread.
    ''' </summary>
    Private Sub WaitFileReady(e As FileSystemEventArgs)

        ' Usar una técnica robusta para determinar si el archivo está listo, por ejemplo:
        Do
            Try
                ' Intentar abrir el archivo en modo lectura/escritura exclusivo
                Using stream As FileStream = File.Open(e.FullPath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                    ' Si se abre exitosamente, el archivo está listo
                    Exit Do
                End Using
            Catch ex As Exception
                ' Si el archivo ya no existe o es un directorio, dejar de esperar
                If Not File.Exists(e.FullPath) Then Return
                ' Si no se puede abrir el archivo, esperar un poco antes de volver a intentarlo
                Threading.Thread.Sleep(100)
            End Try
        Loop

        ' Generar el evento de archivo listo
        OnFileReady(e)

    End Sub

    Protected Friend Sub OnFileReady(e As FileSystemEventArgs)
        ' FileReady is skipped if raising was switched off while the wait was running.
        If EnableRaisingEvents Then
            RaiseEvent FileReady(Me, e)
        End If
    End Sub

End Class
