Option Compare Text

Imports System.IO
Imports System.IO.Compression

Public Class __Zip

#Disable Warning IDE1006 ' Estilos de nombres
    ''' <summary>
    ''' Returns True only when the archive was written. Failures, including an archivoZip that
    ''' already exists, surface as exceptions.
    ''' </summary>
    Public Shared Function __Comprimir(carpetaOrigen As String, archivoZip As String) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        ZipFile.CreateFromDirectory(carpetaOrigen, archivoZip)
        Return True
    End Function

#Disable Warning IDE1006 ' Estilos de nombres
    ''' <summary>
    ''' Extraction throws rather than overwrite a file already present in carpetaDestino.
    ''' </summary>
    Public Shared Function __Descomprimir(archivoZip As String, carpetaDestino As String) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        ZipFile.ExtractToDirectory(archivoZip, carpetaDestino)
        Return True
    End Function

#Disable Warning IDE1006 ' Estilos de nombres
    Public Shared Function __ComprimirGz(archivo As String) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        Dim nuevoarchivo As System.IO.FileInfo = New FileInfo(archivo)
        Return __ComprimirGz(nuevoarchivo)
    End Function

#Disable Warning IDE1006 ' Estilos de nombres
    Public Shared Function __DescomprimirGz(archivo As String) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        Dim nuevoarchivo As System.IO.FileInfo = New FileInfo(archivo)
        Return __DescomprimirGz(nuevoarchivo)
    End Function


#Disable Warning IDE1006 ' Estilos de nombres
    ''' <summary>
    ''' Hidden files and ".gz" files are left alone and still return True. Option Compare Text makes
    ''' the extension test case-insensitive, so ".GZ" is skipped too. An existing "&lt;name&gt;.gz"
    ''' is overwritten.
    ''' </summary>
    Public Shared Function __ComprimirGz(fi As System.IO.FileInfo) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        ' Get the stream of the source file.
        Using inFile As FileStream = fi.OpenRead()
            ' Prevent compressing hidden and 
            ' already compressed files.
            If (File.GetAttributes(fi.FullName) And _
                FileAttributes.Hidden) _
                <> FileAttributes.Hidden And _
                fi.Extension <> ".gz" Then
                ' Create the compressed file.
                Using outFile As FileStream = File.Create(fi.FullName & ".gz")
                    Using Compress As GZipStream = New GZipStream(outFile, CompressionMode.Compress, True)
                        ' Copy the source file into 
                        ' the compression stream.
                        inFile.CopyTo(Compress)
                    End Using

                    Console.WriteLine("Compressed {0} from {1} to {2} bytes.", _
                        fi.Name, fi.Length.ToString(), outFile.Length.ToString())
                End Using
            End If
        End Using
        Return True
    End Function

#Disable Warning IDE1006 ' Estilos de nombres
    ''' <summary>
    ''' The output goes next to the input with its last extension removed, and any file already
    ''' there is overwritten.
    ''' </summary>
    Public Shared Function __DescomprimirGz(fi As System.IO.FileInfo) As Boolean
#Enable Warning IDE1006 ' Estilos de nombres
        ' Get the stream of the source file.
        Using inFile As FileStream = fi.OpenRead()

            Dim nombre As String = fi.FullName
            ' For "C:\datos\a.txt.gz" the extension ".gz" has length 3, which gives
            ' "C:\datos\a.txt".
            Dim archivoGzip As String = nombre.Remove(nombre.Length - fi.Extension.Length)
            ' Create the decompressed file.
            Using outFile As System.IO.FileStream = File.Create(archivoGzip)
                Using Decompress As System.IO.Compression.GZipStream = New System.IO.Compression.GZipStream(inFile, CompressionMode.Decompress)
                    ' Copy the decompression stream 
                    ' into the output file.
                    Decompress.CopyTo(outFile)
                    Console.WriteLine("Decompressed: {0}", fi.Name)
                    ' Returning inside the Using blocks still disposes all three streams.
                    Return True
                End Using
            End Using
        End Using
    End Function

End Class
