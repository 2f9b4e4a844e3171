Option Compare Text
Partial Public Class Sistema
    ''' <summary>Sonidos del sistema</summary>
    Public Class Sonido
        ''' <summary>Reproduce en el sistema un sonido</summary>
        ''' <param name="archivoSonido">Sonido a reproducir, Ej: myComputer.FileSystem.CurrentDirectory & "\sonido.wav"</param>
        Public Shared Function Reproducir(ByVal archivoSonido As String) As Boolean
            If System.IO.File.Exists(archivoSonido) Then
                'load the sound
                Dim player As New System.Media.SoundPlayer
                player.SoundLocation = archivoSonido
                'play it
                player.Play()
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>Reproduce un sonido del sistema<para />
        ''' Sistema.Sonido.SonidoSistema( <para />
        ''' Media.SystemSounds.Asterisk <para />
        ''' Media.SystemSounds.Beep <para />
        ''' Media.SystemSounds.Exclamation <para />
        ''' Media.SystemSounds.Hand <para />
        ''' Media.SystemSounds.Question <para />
        ''' )</summary>
        ''' <param name="sonido">Sonido de windows a reproducir.</param>
        Public Shared Function SonidoSistema(ByVal sonido As System.Media.SystemSound) As Boolean
            My.Computer.Audio.PlaySystemSound(sonido)
            Return True
        End Function

        ''' <summary>Reproduce el sonido que da windows cuando
        ''' aparece un error.</summary>
        ''' <returns>Verdadero si no ha habido ningún problema.</returns>
        Public Shared Function SonidoError() As Boolean
            Try
                Dim windir As String = Environment.GetEnvironmentVariable("windir")
                If windir = "" Then windir = Carpeta.windows
                Dim sonido As String = windir & "\Media\Error de Windows.wav"
                If IO.File.Exists(sonido) = False Then sonido = windir & "\Media\Windows Error.wav"
                Return Reproducir(sonido)
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class
End Class
