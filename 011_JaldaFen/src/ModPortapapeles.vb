''' <summary>
''' Copiar y pegar secciones: el contenido del archivo temporal .sec pasa al portapapeles como
''' texto y vuelve de él al archivo.
''' </summary>
Module ModPortapapeles

    Public Function PasaArchivoAPortapapeles(Archivo As String) As Boolean
        Try
            If Not IO.File.Exists(Archivo) Then Return False
            Clipboard.SetText(IO.File.ReadAllText(Archivo))
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary> Sin texto en el portapapeles no se escribe nada y devuelve False </summary>
    Public Function PasaPortapapelesAArchivo(Archivo As String) As Boolean
        Try
            If Not Clipboard.ContainsText Then Return False
            IO.File.WriteAllText(Archivo, Clipboard.GetText)
            Return True
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex, "")
        End Try
    End Function

End Module
