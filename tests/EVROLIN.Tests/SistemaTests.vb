Imports System.Globalization
Imports System.IO
Imports System.Threading

' Pruebas de Sistema: configuración, archivos, carpetas, programa, datos del equipo, zip, vigilancia de carpetas y escáner
Public Class SistemaTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    ''' <summary>
    ''' The GUID makes every folder unique, so tests never see files left by other runs.
    ''' </summary>
    Private Shared Function CarpetaNueva(nombre As String) As String
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "evrolin_" & nombre & "_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        Return carpeta
    End Function

    ''' <summary>
    ''' Shared, so the delegate carries no instance into the other domain. The value read there
    ''' comes back through the domain's data slot "valor".
    ''' </summary>
    Private Shared Sub LeerParametroAlArrancar()
        AppDomain.CurrentDomain.SetData("valor", Sistema.Archivo.Configuracion.LeerParametro("PruebaEvrolin"))
    End Sub

    <Fact>
    Public Sub Configuracion_GrabaElParametroQueLeeElPrograma()
        ' The configuration file must exist before writing, or the later read would have nothing
        ' to share.
        Assert.True(File.Exists(Sistema.Archivo.Configuracion.archivoConfig()))
        Dim valor As String = Guid.NewGuid.ToString
        Assert.True(Sistema.Archivo.Configuracion.GrabarParametro("PruebaEvrolin", valor))
        ' El programa, arrancado de nuevo (otro dominio con la misma configuración), lee lo grabado
        Dim dominio As AppDomain = AppDomain.CreateDomain("OtroArranque", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            dominio.DoCallBack(AddressOf LeerParametroAlArrancar)
            Assert.Equal(valor, dominio.GetData("valor"))
        Finally
            AppDomain.Unload(dominio)
        End Try
        ' A parameter that was never written reads as an empty string, not an error.
        Assert.Equal("", Sistema.Archivo.Configuracion.LeerParametro("NoExisteEsteParametro"))
    End Sub

    <Fact>
    Public Sub Archivo_EscribeLeeInsertaRecortaListaMueveYBorra()
        Dim carpeta As String = CarpetaNueva("archivos")
        Dim archivo As String = Path.Combine(carpeta, "a.txt")
        Assert.True(Sistema.Archivo.GrabarTexto(archivo, "uno"))
        ' AppendText puts the new text on a new line, which gives "uno", a line break, then "dos".
        Assert.True(Sistema.Archivo.AppendText(archivo, "dos"))
        Assert.Equal("uno" & Environment.NewLine & "dos", Sistema.Archivo.LeerTodo(archivo))
        ' Inserting at the start adds no separator, so the file begins "cerouno".
        Assert.True(Sistema.Archivo.InsertarTexto(archivo, "cero"))
        Assert.StartsWith("cerouno", Sistema.Archivo.LeerTodo(archivo))
        ' With 4, only "cero" remains, the first four characters of "cerouno".
        Assert.True(Sistema.Archivo.Recortar(archivo, 4))
        Assert.Equal("cero", Sistema.Archivo.LeerTodo(archivo).TrimEnd)
        ' A missing file reads as an empty string.
        Assert.Equal("", Sistema.Archivo.LeerTodo(Path.Combine(carpeta, "no.txt")))
        Assert.Equal("txt", Sistema.Archivo.ExtensionSinPunto(archivo))

        ' The temporary path is only a name: it ends in .log and no file has been created yet.
        Dim temporal As String = Sistema.Archivo.DimeArchivoTemporal("log", "EvrolinTmp")
        Assert.EndsWith(".log", temporal)
        Assert.False(File.Exists(temporal))

        ' Prueba de bloqueo
        Assert.False(Sistema.Archivo.EstaBloqueado(archivo))
        ' FileShare.None makes any other open of the file fail while this stream is alive, which
        ' is what EstaBloqueado detects.
        Using abierto As New FileStream(archivo, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.True(Sistema.Archivo.EstaBloqueado(archivo))
        End Using

        File.WriteAllText(Path.Combine(carpeta, "b.txt"), "b")
        Assert.Equal(2, Sistema.Archivo.ListaArchivos(Path.Combine(carpeta, "*.txt")).Count)

        Dim destino As String = CarpetaNueva("destino")
        Dim rutaFinal As String = ""
        ' rutaFinal is passed by reference and receives the file's new full path.
        Assert.True(Sistema.Archivo.MoverArchivo_aCarpeta(archivo, destino, rutaFinal))
        Assert.Equal(Path.Combine(destino, "a.txt"), rutaFinal)
        Assert.True(File.Exists(rutaFinal))
        ' Moverlo, sobrescribiendo, a la carpeta en la que ya está no lo pierde
        Assert.True(Sistema.Archivo.MoverArchivo_aCarpeta(rutaFinal, destino, rutaFinal, True))
        Assert.True(File.Exists(rutaFinal))

        ' Insertar recortando en Latin 1: lo que queda se relee en la misma codificación
        Dim latin As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Dim log As String = Path.Combine(destino, "log.txt")
        Assert.True(Sistema.Archivo.GrabarTexto(log, "línea ñ", , latin))
        ' The expected text keeps "línea" from the original "línea ñ" after the inserted "nueva ".
        Assert.True(Sistema.Archivo.InsertarTexto(log, "nueva ", 5, latin))
        Assert.Equal("nueva línea" & Environment.NewLine, Sistema.Archivo.LeerTodo(log, latin))

        Dim nOk As Integer
        ' a.txt was moved to the destination folder earlier, so only b.txt is left here, and nOk
        ' reports 1.
        Assert.True(Sistema.Archivo.BorrarArchivos(Path.Combine(carpeta, "*.txt"), False, nOk))
        Assert.Equal(1, nOk)
        Assert.Empty(Directory.GetFiles(carpeta))
    End Sub

    <Fact>
    Public Sub CarpetaYPrograma_DanRutasDeEsteSistema()
        ' The folder given is expected to exist already and to sit under datosUsuarioRaiz.
        Dim datos As String = Sistema.Carpeta.datosUsuario(True)
        Assert.True(Directory.Exists(datos))
        Assert.StartsWith(Sistema.Carpeta.datosUsuarioRaiz, datos)
        ' No backslash, so the path uses this system's separator.
        Assert.DoesNotContain("\", datos)
        Assert.True(Directory.Exists(Sistema.Programa.carpeta))
        Dim dll As String = Sistema.Programa.rutaEnsambladoStrLibrary
        Assert.Equal("EVROLIN.dll", Path.GetFileName(dll))
        ' Asking for 2 parts gives a version like "1.4".
        Assert.Matches("^\d+\.\d+$", Sistema.Programa.version(dll, 2))
    End Sub

    <Fact>
    Public Sub Equipo_DatosDelEntorno()
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-ES")
        ' With es-ES set, the decimal separator is ",".
        Assert.Equal(",", Sistema.SeparadorDecimal)
        Assert.Equal("es", Sistema.Idioma.hv)
        Assert.True(Sistema.Idioma.EsEspanol)
        ' Pointer size in bytes times 8: 64 in a 64-bit process.
        Assert.Equal(IntPtr.Size * 8, Sistema.Bits)
        Assert.NotEqual("", Sistema.Usuario.Nombre)
        Assert.True(Sistema.Network.IsPrivateIP("172.20.1.1"))
        Assert.False(Sistema.Network.IsPrivateIP("172.5.1.1"))
        Assert.True(Sistema.Network.IsPrivateIP("10.1.2.3"))
        Assert.False(Sistema.Network.IsPrivateIP("8.8.8.8"))
        Dim ip As String = Sistema.Network.IPv4()
        ' Without a network the address may be empty; otherwise it must be a private one.
        Assert.True(ip = "" OrElse Sistema.Network.IsPrivateIP(ip))
    End Sub

    <Fact>
    Public Sub Zip_ComprimeYDescomprime()
        Dim carpeta As String = CarpetaNueva("zip")
        Dim origen As String = Path.Combine(carpeta, "datos.txt")
        ' 200 repeated lines give the compressor some real data to work on.
        Dim texto As String = String.Join(vbCrLf, Enumerable.Repeat("Línea de prueba 0123456789", 200))
        File.WriteAllText(origen, texto)

        ' Gzip de Sistema.Archivo.Zip
        Dim zip As New Sistema.Archivo.Zip
        Assert.True(zip.Comprimir(origen, origen & ".gzs"))
        Assert.True(zip.Descomprimir(origen & ".gzs", Path.Combine(carpeta, "vuelta.txt")))
        Assert.Equal(texto, File.ReadAllText(Path.Combine(carpeta, "vuelta.txt")))

        ' Gzip de __Zip: a.txt -> a.txt.gz -> a.txt
        Assert.True(__Zip.__ComprimirGz(origen))
        File.Delete(origen)
        Assert.True(__Zip.__DescomprimirGz(origen & ".gz"))
        Assert.Equal(texto, File.ReadAllText(origen))

        ' Zip de una carpeta
        Dim archivoZip As String = carpeta & ".zip"
        Assert.True(__Zip.__Comprimir(carpeta, archivoZip))
        Dim destino As String = CarpetaNueva("unzip")
        Assert.True(__Zip.__Descomprimir(archivoZip, destino))
        Assert.Equal(texto, File.ReadAllText(Path.Combine(destino, "datos.txt")))
    End Sub

    <Fact>
    Public Sub Vigilante_AvisaCuandoElArchivoNuevoSePuedeAbrir()
        Dim carpeta As String = CarpetaNueva("vigilada")
        Dim listo As New ManualResetEvent(False)
        Dim recibido As String = ""
        Using vigilante As New __StrFileSystemWatcher(carpeta)
            AddHandler vigilante.FileReady, Sub(s, e)
                                                recibido = e.Name
                                                listo.Set()
                                            End Sub
            ' No events arrive until raising is enabled, so the handler must be attached first.
            vigilante.EnableRaisingEvents = True
            Using escritor As New StreamWriter(Path.Combine(carpeta, "nuevo.pdf"))
                escritor.Write("contenido")
                escritor.Flush()
                Thread.Sleep(300)
                ' The file is still open for writing, so no event may arrive yet.
                Assert.False(listo.WaitOne(0))
            End Using
            ' The event is expected after the writer is closed, within 10 seconds.
            Assert.True(listo.WaitOne(10000))
        End Using
        Assert.Equal("nuevo.pdf", recibido)
    End Sub

    <Fact>
    Public Sub Escaner_GuardaYLeeSuConfiguracion()
        Assert.True(Sistema.Escaner.__CambiarRutaCarpetaEscaner(True, "/tmp/escaner", False, "Mover", "/tmp/procesados", True))
        Assert.Equal(Path.Combine(Sistema.Carpeta.datosUsuarioRaiz, "StrScannerSetup.txt"), Sistema.Escaner.__ArchivoSetupEscaner())
        ' incluir starts as True, so reading False proves the value came from the saved file.
        Dim ruta As String = "", incluir As Boolean = True, accion As String = "", rutaProcesados As String = "", desactivar As Boolean
        Assert.True(Sistema.Escaner.__HayEscaner(ruta, incluir, accion, rutaProcesados, desactivar))
        Assert.Equal("/tmp/escaner", ruta)
        Assert.False(incluir)
        Assert.Equal("Mover", accion)
        Assert.Equal("/tmp/procesados", rutaProcesados)
        Assert.True(desactivar)
        ' With the setup file deleted, __HayEscaner reports that there is no scanner.
        File.Delete(Sistema.Escaner.__ArchivoSetupEscaner())
        Assert.False(Sistema.Escaner.__HayEscaner())
    End Sub

End Class
