Option Compare Text
Imports System.IO
Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.FileIO
Imports TallaVik


Partial Public Class Sistema
    ''' <summary>Miembros que gestionan archivos del sistema</summary>
    Partial Public Class Archivo
        ''' <summary>Devuelve un nombre nuevo de un archivo temporal. <para />
        ''' Ej: C:\Documents and Settings\user\Local Settings\Temp\Temp001.tmp  <para />
        '''     C:\Documents and Settings\user\Local Settings\Temp\Temp005.xls<para />
        ''' Los archivos creados más de 15 días se pueden borrar.</summary>
        ''' <param name="extension">Sin punto, ni * Ej: "tmp", "txt", "bak", "xls", "doc", "bmp"... Ej: ""</param>
        ''' <param name="nombre">Nombre personalizado del archivo temporal. Ej: "Temp001"</param>
        Public Shared Function DimeArchivoTemporal(Optional extension As String = "tmp",
                                                   Optional nombre As String = "Temp") As String
            If extension <> "" Then
                extension = extension.Trim
                If extension <> "" Then
                    If extension.Substring(0, 1) = "." Then ' El punto ya viene.
                    Else
                        extension = "." & extension
                    End If
                End If
            End If
            If nombre = "" Then
                nombre = "Temp"
            Else
                nombre = nombre.Trim
            End If


            Dim nombreTemp As String
            For N As Integer = 0 To 999
                nombreTemp = System.IO.Path.GetTempPath & nombre & Format(N, "000")
                If extension <> "" Then nombreTemp &= extension
                If File.Exists(nombreTemp) Then
                    If DateDiff(DateInterval.Day, File.GetCreationTime(nombreTemp), Now) > 15 Then
                        ' Si el archivo tiene más de 15 días podemos sobreescribirlo.
                        Try
                            File.Delete(nombreTemp)
                            Return nombreTemp
                        Catch ex As Exception
                            Continue For
                        End Try
                    Else
                        ' El archivo no tiene más de 15 días, no podemos usarlo.
                        Continue For
                    End If
                Else
                    Return nombreTemp
                End If
            Next
            Return System.IO.Path.GetTempPath & System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetRandomFileName) & extension
        End Function

        '''<summary>Gets a value indicating whether the file is read-only.<para />
        ''' NOTA: Para las carpetas en versiones nuevas de Windows no funciona.
        '''    Sistema.Archivo.EsSoloLectura = (File.GetAttributes(archivo) And FileAttributes.ReadOnly) <> 0<para />
        '''    Sistema.Archivo.EsSoloLectura = BitTest(File.GetAttributes(archivo), FileAttributes.ReadOnly)</summary>
        '''<param name="archivo"></param>
        ''' <value>True if file is read-only. Otherwise, false.
        ''' </value>
        Public Shared ReadOnly Property EsSoloLectura(archivo As String) As Boolean
            Get
                Return (File.GetAttributes(archivo) And FileAttributes.ReadOnly) <> 0
            End Get
        End Property

        '''<summary>Gets a value indicating whether the file is hidden.<para />
        ''' NOTA: Para las carpetas en versiones nuevas de Windows no funciona.</summary>
        '''<param name="archivo"></param>
        ''' <value>True if file is hidden. Otherwise, false.
        ''' </value>
        Public Shared ReadOnly Property EsOculto(archivo As String) As Boolean
            Get
                Return (File.GetAttributes(archivo) And FileAttributes.Hidden) <> 0
            End Get
        End Property


        ''' <summary>Envía a la cola de impresión de windows el archivo <para/>
        ''' Sistema.Archivo.Imprimir(archivo)</summary>
        ''' <param name="archivo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Imprimir(ByVal archivo As String) As Boolean
            Dim visor As New Process
            visor.StartInfo.CreateNoWindow = False
            visor.StartInfo.Verb = "print"
            visor.StartInfo.FileName = archivo
            visor.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            visor.Start()
            visor.WaitForExit(25000)
            visor.CloseMainWindow()
            visor.Close()
            Return True
        End Function

        ''' <summary>Verifica si el archivo está siendo utilizado por alguna otra aplicación o proceso.<para />
        '''   Ej: No puede modificar el archivo si está siendo utilizado por otra aplicación
        '''     Sistema.Archivo.EstaAbierto(archivo)</summary>
        '''<param name="archivo">Archivo que vamos a analizar.</param>
        ''' <returns>True si el archivo esta siendo utilizado por otra aplicación o 
        ''' proceso.</returns>
        Public Shared Function EstaAbierto(ByVal archivo As String) As Boolean
            'si no se puede abrir en exclusiva es que está siendo utilizado por otra aplicación.
            If Not System.IO.File.Exists(archivo) Then Return False
            Try
                Dim stream As FileStream = New FileStream(archivo, FileMode.Open, FileAccess.Read, FileShare.None)
                stream.Close()
                Return False
            Catch ex As IOException
                'El archivo está en uso
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Sistema.Archivo.EstaBloqueado("Archivo.txt") Esta funcion comprueba si el archivo de entrada se puede 
        '''   leer y desbloquear. Esta funcion se puede utilizar despues de Me.close() en los formularios 
        '''   y corraborar que la aplicacion borro el archvio temporal y poder eliminarlo.
        ''' </summary>
        ''' <param name="archivo"></param>
        ''' <returns>Regresa True si el archivo esta en uso. False si no se encuentra bloqueado.</returns>
        Public Shared Function EstaBloqueado(ByVal archivo As String) As Boolean
            Dim stream As FileStream = Nothing
            Try
                Dim file As FileInfo = New FileInfo(archivo)
                'abrimos el archivo para verificar si se puede obtener acceso a lectura y escritura.
                stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                Return False
            Catch ex As IOException
                'El archivo está en uso
                Return True
            Finally
                If Not stream Is Nothing Then stream.Close()
            End Try
        End Function


        ''' <summary>Mueve un archivo a una carpeta. <para />
        ''' Sistema.Archivo.MoverArchivo_aCarpeta(rutaArchivo, carpetaDestino [, sobreescribirSiExiste=FALSE]) <para />
        '''    Ej: MoverArchivo_aCarpeta("C:\carpeta1\archivo1.txt", "C:\Documents and Settings\All Users\otraCarpeta")</summary>
        ''' <param name="rutaArchivo">Ruta y nombre del archivo a mover, o bien sólo el nombre el archivo original para crearlo en la carpeta destino</param>
        ''' <param name="carpetaDestino">Nombre de la carpeta destino. Ej: "C:\nuevaCarpeta"</param>
        ''' <param name="rutaFinalArchivo">Ruta final del archivo movido.</param>
        ''' <param name="sobreescribirSiYaExiste">Si ya existe el archivo en la carpeta destino lo sobrescribe.</param>
        ''' <returns>Verdadero si no ha existido ningún problema.</returns>
        Public Shared Function MoverArchivo_aCarpeta(rutaArchivo As String, carpetaDestino As String,
                                                optional byref rutaFinalArchivo as String="",
                                                optional sobreescribirSiYaExiste As Boolean = False) As Boolean
            Dim nombre As String = IO.Path.GetFileName(rutaArchivo)
            rutaFinalArchivo=IO.Path.Combine(carpetaDestino, nombre)

            If System.IO.File.Exists(rutaFinalArchivo) Then
                If sobreescribirSiYaExiste Then
                    ' Si el origen ya está en el destino no hay nada que mover.
                    If String.Equals(IO.Path.GetFullPath(rutaArchivo), IO.Path.GetFullPath(rutaFinalArchivo), StringComparison.OrdinalIgnoreCase) Then Return True
                    ' Si existe el archivo destino, lo borramos antes de mover el origen.
                    System.IO.File.Delete(rutaFinalArchivo)
                Else
                    ' No lo sobrescribimos, lanzamos aviso.
                    Throw New Exception("Ya existe el archivo destino: " & rutaFinalArchivo)
                End If
            End If
            System.IO.File.Move(rutaArchivo, rutaFinalArchivo)
            If System.IO.File.Exists(rutaFinalArchivo) Then
                Return True
            Else
                Throw New Exception("Error moviendo archivo" & vbCrLf &
                                    "Origen: " & rutaArchivo & vbCrLf &
                                    "Destino: " & rutaFinalArchivo)
            End If
        End Function


        ''' <summary>Devuelve la extensión de un archivo. Ej: archivo.txt -> ".txt" <para />
        ''' (.ext extension (con punto)</summary>
        ''' <param name="archivo">puede ser sólo el nombre sin ruta. Ej: "archivo1.txt"</param>
        Public Shared Function ExtensionConPunto(archivo As String) As String
            Return IO.Path.GetExtension(archivo)
        End Function

        ''' <summary>Devuelve la extensión de un archivo. Ej: archivo.txt -> "txt" <para />
        ''' Si no existe el archivo esta función funciona igualmente.<para />
        ''' (ext extension (sin punto)</summary>
        ''' <param name="archivo">puede ser sólo el nombre sin ruta. Ej: "archivo1.txt"</param>
        Public Shared Function ExtensionSinPunto(archivo As String) As String
            Dim ext As String = ExtensionConPunto(archivo)
            If String.IsNullOrWhiteSpace(ext) Then
                Return ""
            ElseIf ext.Substring(0, 1) = "." Then
                Return ext.Substring(1)
            Else
                Return ext
            End If
        End Function


        ''' <summary>Devuelve todo el contenido de un archivo de texto en un string.
        ''' Ver: Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText</summary>
        ''' <param name="archivo">Nombre y ruta del archivo que vamos a leer.</param>
        ''' <param name="codificacion">Objeto [System.Text.Encoding]. <para />
        ''' Ej: codificacion=System.Text.Encoding.GetEncoding(28599) para Latin 5
        '''     codificacion=System.Text.Encoding.GetEncoding(1253) para Greek Windows<para />
        ''' Si no especificamos nada detecta automáticamente la codificación (UTF-8 por defecto).
        ''' </param>
        ''' <returns>Texto leído. Si no existe el archivo devuelve "".<para /></returns>
        Public Shared Function LeerTodo(archivo As String,
                                Optional codificacion As System.Text.Encoding = Nothing) As String
            ' Comprobamos que el archivo existe.
            If File.Exists(archivo) Then
                If codificacion Is Nothing Then
                    LeerTodo = File.ReadAllText(archivo)
                Else
                    LeerTodo = File.ReadAllText(archivo, codificacion)
                End If
            Else
                Return ""
            End If
        End Function


        ''' <summary>Graba un texto en una línea dentro de un archivo de texto <para />
        ''' Siempre lo crea</summary>
        ''' <param name="archivo">Nombre del archivo donde se va a grabar el texto</param>
        ''' <param name="texto">Texto que se desea grabar</param>
        ''' <param name="anexar">Indica si desea que se anexe al final o no. Si es False, por defecto, sobreescribe.</param>
        ''' <param name="codificacion">Tabla de codificación. Próximo parámetro opcional.</param>
        ''' <returns>Verdadero si no se ha producido ningún fallo.</returns>
        Public Shared Function GrabarTexto(archivo As String, texto As String,
                                    Optional anexar As Boolean = False,
                                    Optional codificacion As System.Text.Encoding = Nothing) As Boolean
            ' Creamos un StreamWrite
            ' Añadimos una línea
            ' Cerramos el StreamWrite, esto libera el fichero para que pueda ser usado por otro
            Dim file As StreamWriter
            If codificacion Is Nothing Then
                file = New StreamWriter(archivo, anexar)
            Else
                file = New StreamWriter(archivo, anexar, codificacion)
            End If
            file.WriteLine(texto)
            file.Close()
            Return True
        End Function


        ''' <summary>Añade texto al final de un archivo de texto. <para />
        ''' Si no existe el archivo de texto lo crea y escribe el texto.
        ''' </summary>
        ''' <param name="archivo">Nombre del archivo donde se va a grabar el texto</param>
        ''' <param name="texto">Texto que se desea grabar</param>
        ''' <returns>Verdadero si no se ha producido ningún fallo.</returns>
        Public Shared Function AppendText(archivo As String, texto As String) As Boolean
            Dim escritor As StreamWriter = File.AppendText(archivo)
            escritor.Write(texto)
            escritor.Close()
            Return True
        End Function


        ''' <summary>Recorta el archivo dejando sólo los caracteres que nos indiquen. <para />
        ''' Sistema.Archivo.Recortar(archivo, tamañoMaximoCaracteres, [recortarPorPrincipio = FALSE]) <para />
        ''' Útil para reducir el tamaño de archivos de errores que queremos tener acotado.</summary>
        ''' <param name="archivo">Archivo que se quiere recortar.</param>
        ''' <param name="numeroMaximoCaracteres">Nùmero de caracteres que se desea mantener en el archivo.</param>
        ''' <param name="recortarPorElPrincipio">Si True se eliminan los primeros caracteres;
        ''' si False se eliminan los últimos.</param>
        ''' <returns>Verdadero si no se ha producido ningún fallo.</returns>
        Public Shared Function Recortar(archivo As String, numeroMaximoCaracteres As Integer,
                                Optional recortarPorElPrincipio As Boolean = False) As Boolean
            If File.Exists(archivo) And numeroMaximoCaracteres > 0 Then
                Dim texto As String = LeerTodo(archivo)
                If texto.Length > numeroMaximoCaracteres Then
                    If recortarPorElPrincipio Then
                        texto = texto.Substring(texto.Length - numeroMaximoCaracteres)
                    Else
                        texto = texto.Substring(0, numeroMaximoCaracteres)
                    End If
                    If texto.EndsWith(Environment.NewLine, StringComparison.Ordinal) Then texto = texto.Substring(0, texto.Length - Environment.NewLine.Length)
                    GrabarTexto(archivo, texto)
                End If
            End If
            Return True
        End Function


        ''' <summary>Añade al principio de un archivo un texto nuevo. <para />
        ''' Si el texto supera cierta cantidad de letras se le puede indicar que lo recorte.
        ''' <code>
        ''' Dim respuesta As String = resp.respuesta.ToString
        ''' ' Graba el resultado en un archivo.
        ''' Dim archError As String = DirS(DirS(Application.StartupPath) & "log") & "resp.log"
        ''' SL.Sistema.Archivo.InsertarTexto(archError, eventosRed.informeError.Descripcion, (100*1024))
        ''' </code></summary>
        ''' <param name="archivo">Archivo en el que se inserta el texto.</param>
        ''' <param name="texto">Texto a insertar.</param>
        ''' <param name="numeroMaximoCaracteres">Número máximo de caracteres que debe contar el archivo. </param>
        ''' <param name="codificacion"></param>
        ''' <returns></returns>
        Public Shared Function InsertarTexto(archivo As String, texto As String,
                                            Optional numeroMaximoCaracteres As Integer = 0,
                                            Optional codificacion As System.Text.Encoding = Nothing
                                       ) As Boolean
            Dim txto As String = LeerTodo(archivo, codificacion)
            If numeroMaximoCaracteres > 0 Then
                If txto.Length > numeroMaximoCaracteres Then txto = txto.Substring(0, numeroMaximoCaracteres)
            End If
            txto = texto & txto
            If txto.EndsWith(Environment.NewLine, StringComparison.Ordinal) Then txto = txto.Substring(0, txto.Length - Environment.NewLine.Length)
            Return GrabarTexto(archivo, txto, , codificacion)
        End Function


        ''' <summary>Devuelve la lista de archivos de una ruta y filtro dado.</summary>
        ''' <param name="rutaLocal">Ej: C:\carpeta1\*.* ... o bien C:\carpeta1\archivo1.txt</param>
        ''' <param name="incluirSubdirectorios">Sub-Carpetas</param>
        Public Shared Function ListaArchivos(rutaLocal As String,
                                             Optional incluirSubdirectorios As Boolean = False) As ReadOnlyCollection(Of String)
            Dim carpeta As String = IO.Path.GetDirectoryName(rutaLocal)
            Dim ficheros As String = IO.Path.GetFileName(rutaLocal)
            Dim Search As FileIO.SearchOption = FileIO.SearchOption.SearchTopLevelOnly
            If incluirSubdirectorios Then Search = FileIO.SearchOption.SearchAllSubDirectories
            Return My.Computer.FileSystem.GetFiles(carpeta, Search, ficheros)
        End Function


        ''' <summary>Borra todos los archivos de una carpeta respondiendo
        ''' el número de ficheros eliminados SI y NO en N_Ok y N_Ko
        ''' Si no existe el archivo original no hace nada.</summary>
        ''' <param name="rutaLocal">Ej: C:\carpeta1\*.jpg  ...o bien  C:\carpeta1\archivo1.txt</param>
        ''' <param name="incluirSubdirectorios">True para borrar archivos de todas las subcarpetas</param>
        ''' <param name="N_Ok">N_Ok archivos Borrados</param>
        ''' <param name="N_Ko">N_Ko archivos NO borrados</param>
        ''' <param name="Exc">Última excepción producida en el borrado.</param>
        ''' <returns>True si no hay error en ningún archivo, en cualquier otro caso
        ''' devuelve FALSE</returns>
        Public Shared Function BorrarArchivos(rutaLocal As String,
                                  Optional incluirSubdirectorios As Boolean = False,
                                  Optional ByRef N_Ok As Integer = 0,
                                  Optional ByRef N_Ko As Integer = 0,
                                  Optional ByRef Exc As Exception = Nothing) As Boolean
            N_Ok = 0 : N_Ko = 0
            For Each archivo As String In ListaArchivos(rutaLocal, incluirSubdirectorios)
                Try
                    IO.File.Delete(archivo)
                    N_Ok += 1
                Catch ex As Exception
                    N_Ko += 1
                    Exc = ex
                End Try
            Next
            If N_Ko = 0 Then
                Return True
            Else
                Return False
            End If
        End Function


    End Class
End Class
