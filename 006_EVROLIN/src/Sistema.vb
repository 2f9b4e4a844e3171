Imports System.IO
Imports System.IO.Compression
Partial Public Class Sistema
    Partial Public Class Archivo
        ''' <summary>
        ''' Gets a value indicating whether the file is compressed
        ''' Sistema.Archivo.EstaComprimido = CBool(System.IO.File.GetAttributes(archivo) And System.IO.FileAttributes.Compressed)
        ''' </summary>
        ''' <param name="archivo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared ReadOnly Property EstaComprimido(ByVal archivo As String) As Boolean
            Get
                Return (File.GetAttributes(archivo) And FileAttributes.Compressed) <> 0
            End Get
        End Property

        Public Class Zip

            ''' <summary>Comprime un archivo en formato Gzip</summary>
            ''' <param name="archivoOrigen">Archivo a comprimir</param>
            ''' <param name="archivoDestino">Archivo comprimido (Ej: miArchivo.gz, miArchivo128...)</param>
            ''' <returns>True si el proceso se realiza satisfactoriamente</returns>
            Function Comprimir(archivoOrigen As String,
                                  archivoDestino As String) As Boolean
                If System.IO.File.Exists(archivoOrigen) = False Then Throw New IO.FileNotFoundException

                Dim b() As Byte = Nothing
                Dim file As IO.FileStream = Nothing
                Dim fileC As IO.FileStream = Nothing
                Dim Compress As IO.Compression.GZipStream = Nothing
                Dim N As Integer

                Try ' Abre el archivo
                    file = New FileStream(archivoOrigen, _
                                          FileMode.Open, _
                                          FileAccess.Read, _
                                          FileShare.Read)
                    ReDim b(CInt(file.Length))
                    ' Lee el archivo
                    N = file.Read(b, 0, b.Length)
                    ' Creates the compress Stream
                    fileC = New FileStream(archivoDestino, _
                                           FileMode.Create, _
                                           FileAccess.Write)
                    Compress = New GZipStream(fileC, _
                                              CompressionMode.Compress, _
                                              True)
                    ' Compress
                    Compress.Write(b, 0, N)
                    Return True

                Catch ex As ApplicationException
                    Throw ex

                Finally
                    ' Close
                    If Not file Is Nothing Then file.Close()
                    If Not Compress Is Nothing Then Compress.Close()
                    If Not fileC Is Nothing Then fileC.Close()
                End Try
            End Function

            ''' <summary>Descomprime un archivo en formato Gzip</summary>
            ''' <param name="archivoOrigen">Archivo comprimido (Ej: miArchivo.gz, miArchivo128...)</param>
            ''' <param name="archivoDestino">Archivo descomprimido</param>
            ''' <returns>True si el proceso se realiza satisfactoriamente</returns>
            Function Descomprimir(archivoOrigen As String,
                                      archivoDestino As String) As Boolean
                If System.IO.File.Exists(archivoOrigen) = False Then Throw New IO.FileNotFoundException

                Dim fs As FileStream = Nothing
                Dim df As FileStream = Nothing
                Dim gZip As GZipStream = Nothing
                Dim buffer(4) As Byte
                Dim tamano As Integer

                Try ' Reads OldFile
                    fs = New FileStream(archivoOrigen, FileMode.Open)
                    gZip = New GZipStream(fs, CompressionMode.Decompress, True)

                    ' Get the last  4 bytes
                    ' The original file size 
                    Dim offset As Integer = fs.Length - 4
                    fs.Position = offset
                    fs.Read(buffer, 0, 4)

                    ' Move back to the start of the file
                    fs.Position = 0
                    tamano = BitConverter.ToInt32(buffer, 0)

                    'Prepare the extract array
                    Dim b(tamano + 100) As Byte
                    Dim N As Integer = 0
                    Dim T As Integer = 0

                    Do
                        Dim leidos As Integer = gZip.Read(b, N, 100)

                        If leidos = 0 Then Exit Do
                        N += leidos
                        T += leidos

                    Loop

                    df = New FileStream(archivoDestino, FileMode.Create)
                    df.Write(b, 0, T)
                    df.Flush()
                    Return True

                Catch ex As ApplicationException
                    Throw ex
                Finally
                    If Not fs Is Nothing Then fs.Close()
                    If Not gZip Is Nothing Then gZip.Close()
                    If Not df Is Nothing Then df.Close()
                End Try
            End Function

        End Class
    End Class
End Class
