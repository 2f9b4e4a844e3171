Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports DevExpress.Pdf

' Pruebas de las herramientas PDF de MITEVEX: ver e imprimir, editar páginas, separar en archivos con nombre,
' analizar texto e imágenes, firmar y cifrar. Cada prueba crea sus PDF (texto conocido en sitios conocidos)
' en una carpeta temporal propia. Van en una colección sin paralelismo: abren ventanas y cambian Util.lanzarExcepcion.
<CollectionDefinition("PDF", DisableParallelization:=True)>
Public Class ColeccionPdf
End Class

<Collection("PDF")>
Public Class PdfTests
    Implements IDisposable

    Private ReadOnly _carpeta As String

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        ' Un error del código probado llega a la prueba en lugar de abrir la ventana de error
        Util.lanzarExcepcion = True
        Dialogos.Limpiar()
        ' La carpeta de iconos Images que el programa lleva junto al ejecutable (aquí sin iconos: botones sin imagen)
        Directory.CreateDirectory(__Imagenes.__CarpetaSvgPorDefecto())
        _carpeta = Path.Combine(Path.GetTempPath(), "mitevex_pdf_" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(_carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Util.lanzarExcepcion = False
        Dialogos.Limpiar()
        Try
            Directory.Delete(_carpeta, True)
        Catch ex As Exception
        End Try
    End Sub

#Region "Datos de prueba y ayudas"
    ' PDF de n páginas (A4 por omisión); en cada una "Pagina <n>" a (2 cm; 27 cm) y "<prefijo><n>" a (2 cm; 25 cm),
    ' medidos desde abajo a la izquierda; con imagen, un PNG rojo en (10;10)-(15;15) cm de la primera página.
    Private Function CrearPdf(nombre As String, paginas As Integer, Optional prefijo As String = "Factura F-00",
                              Optional conImagen As Boolean = False, Optional ancho As Double = 595, Optional alto As Double = 842) As String
        Dim ruta = Path.Combine(_carpeta, nombre)
        Dim b As New UglyToad.PdfPig.Writer.PdfDocumentBuilder()
        Dim letra = b.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        For n = 1 To paginas
            Dim p = b.AddPage(ancho, alto)
            p.AddText("Pagina " & n, 12, New UglyToad.PdfPig.Core.PdfPoint(Pt(2), Pt(27)), letra)
            p.AddText(prefijo & n, 12, New UglyToad.PdfPig.Core.PdfPoint(Pt(2), Pt(25)), letra)
            If conImagen AndAlso n = 1 Then
                p.AddPng(Png(Color.Red), New UglyToad.PdfPig.Core.PdfRectangle(Pt(10), Pt(10), Pt(15), Pt(15)))
            End If
        Next
        File.WriteAllBytes(ruta, b.Build())
        Return ruta
    End Function

    Private Shared Function Pt(cm As Double) As Double
        Return __PdfRectangulo.__A_pdf(cm)
    End Function

    Private Shared Function Png(c As Color, Optional lado As Integer = 40) As Byte()
        Using bmp As New Bitmap(lado, lado)
            Using g = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            Dim ms As New MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray
        End Using
    End Function

    ' Segunda línea de cada página (la del prefijo), leída por el propio procesador de MITEVEX
    Private Shared Function Marcas(ruta As String) As String()
        Dim r As New List(Of String)
        Using p As New __PdfProcessor(ruta)
            For n = 1 To p.NumeroPaginas
                Dim lineas = p.ExtraerTexto(n).Split({vbCrLf}, StringSplitOptions.None)
                r.Add(If(lineas.Length > 1, lineas(1), ""))
            Next
        End Using
        Return r.ToArray
    End Function

    ' Giro y tamaño de cada página, leídos con PDFsharp
    Private Shared Function Paginas(ruta As String) As List(Of PdfSharp.Pdf.PdfPage)
        Dim doc = PdfSharp.Pdf.IO.PdfReader.Open(ruta, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Return doc.Pages.Cast(Of PdfSharp.Pdf.PdfPage).ToList
    End Function

    ' Cierra los mensajes de DarMensaje que abra el código probado
    Private Shared Sub CerrarMensajes(Optional n As Integer = 1)
        For i = 1 To n
            Dialogos.AlAbrir(Of FUtilMensajes)(Sub(f) f.Close())
        Next
    End Sub

    ' Cuando se abra un formulario de tipo T y esté listo (acabada su carga), hace con él la acción
    Private Shared Sub CuandoListo(Of T As System.Windows.Forms.Form)(listo As Func(Of T, Boolean), accion As Action(Of T))
        Dialogos.AlAbrir(Of T)(Sub(f)
                                   If listo(f) Then accion(f) Else CuandoListo(listo, accion)
                               End Sub)
    End Sub

    ' Elige el archivo en el diálogo de abrir o guardar archivo de Mono (el cuadro "File name" y el botón de aceptar)
    Private Shared Sub ElegirArchivo(ruta As String)
        Dialogos.AlAbrir("DialogForm", Sub(f)
                                           Dim cuadros = f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType Is GetType(ComboBox))
                                           cuadros.OrderBy(Function(c) c.Top).First.Text = ruta
                                           f.Controls.OfType(Of Button).First(Function(x) x.Text = "Open" OrElse x.Text = "Save").PerformClick()
                                       End Sub)
    End Sub

    ' Como Dialogos.AlAbrir, pero la acción corre fuera del latido del temporizador (que no late dentro de sí mismo),
    ' de modo que puede abrir a su vez otros diálogos que la prueba conteste
    Private Shared Sub AlAbrirFuera(Of T As System.Windows.Forms.Form)(accion As Action(Of T))
        Dialogos.AlAbrir(Of T)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub() accion(f))))
    End Sub

    ' MITEVEX une las rutas con "\" (MONO_IOMAP las lleva a "/"): la misma ruta escrita con "/"
    Private Shared Function Ruta(r As String) As String
        Return r.Replace("\"c, "/"c)
    End Function

    ' Abre un PDF con PdfPig; por reflexión, porque las sobrecargas de Open nombran tipos de System.Memory,
    ' de la que los paquetes traen versiones distintas
    Private Shared Function AbrirConPdfPig(ruta As String, password As String) As UglyToad.PdfPig.PdfDocument
        Dim abrir = GetType(UglyToad.PdfPig.PdfDocument).GetMethod("Open", {GetType(String), GetType(UglyToad.PdfPig.ParsingOptions)})
        Return CType(abrir.Invoke(Nothing, {ruta, New UglyToad.PdfPig.ParsingOptions With {.Password = password}}), UglyToad.PdfPig.PdfDocument)
    End Function

    ' Contesta a un StrInputBox (XF_Inputbox) con el texto dado, o lo acepta tal cual
    Private Shared Sub Contestar(Optional texto As String = Nothing)
        Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                             If texto IsNot Nothing Then Dialogos.Poner(f, "TRespuesta", texto)
                                             Dialogos.Pulsar(f, "BAceptar")
                                         End Sub)
    End Sub

    ' Pulsa un botón de barra (BarButtonItem) de un formulario por el nombre de su campo
    Private Shared Sub PulsarBarra(f As Object, nombre As String)
        Dim bi = CType(f.GetType.GetProperty(nombre, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(f), DevExpress.XtraBars.BarItem)
        bi.PerformClick()
    End Sub

    ' Pulsa el botón de la cinta del visor que tiene ese texto
    Private Shared Sub PulsarCinta(v As __AppVisorPDF, texto As String)
        For Each pagina In v.Ribbon.Pages
            For Each grupo In pagina.Groups
                For Each l In grupo.ItemLinks
                    If l.Item.Caption = texto Then l.Item.PerformClick() : Return
                Next
            Next
        Next
        Throw New Exception("No hay botón " & texto)
    End Sub

    Private Shared Function TextosCinta(v As __AppVisorPDF, grupoTexto As String) As String()
        For Each grupo In v.Ribbon.Pages(0).Groups
            If grupo.Text = grupoTexto Then Return grupo.ItemLinks.Select(Function(l) l.Item.Caption).ToArray
        Next
        Return {}
    End Function

    ' El ratón sobre el visor, como lo movería el usuario
    Private Shared Sub Raton(c As Control, evento As String, p As PointF)
        GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, CInt(p.X), CInt(p.Y), 0)})
    End Sub

    Private Shared Function EnPantalla(v As __StrVisorPdf, pagina As Integer, x_cm As Double, y_cm As Double) As PointF
        Return v.GetClientPoint(New PdfDocumentPosition(pagina, New PdfPoint(Pt(x_cm), Pt(y_cm))))
    End Function

    Private Shared Function Texto(f As Control, nombre As String) As String
        Return f.Controls.Find(nombre, True)(0).Text
    End Function

    ' Certificado de prueba propio (.pfx con clave; -legacy para que Mono lo lea)
    Private Function CrearCertificado(password As String) As String
        Dim clave = Path.Combine(_carpeta, "clave.pem"), cer = Path.Combine(_carpeta, "cer.pem"), pfx = Path.Combine(_carpeta, "prueba.pfx")
        Ejecutar("openssl", $"req -x509 -newkey rsa:2048 -nodes -keyout ""{clave}"" -out ""{cer}"" -days 30 -subj ""/CN=Prueba MITEVEX""")
        Ejecutar("openssl", $"pkcs12 -export -legacy -inkey ""{clave}"" -in ""{cer}"" -out ""{pfx}"" -passout pass:{password}")
        Return pfx
    End Function

    Private Shared Sub Ejecutar(programa As String, argumentos As String)
        Using p = Process.Start(New ProcessStartInfo(programa, argumentos) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ' Guarda y devuelve después un archivo de configuración del usuario que la prueba va a escribir
    Private Shared Function Respaldar(archivo As String) As Action
        Dim copia As Byte() = If(File.Exists(archivo), File.ReadAllBytes(archivo), Nothing)
        Return Sub()
                   If copia Is Nothing Then
                       If File.Exists(archivo) Then File.Delete(archivo)
                   Else
                       File.WriteAllBytes(archivo, copia)
                   End If
               End Sub
    End Function

    ' Los campos de firma del archivo (anotación con su firma en /V) y la página de cada uno, leídos con PDFsharp
    Private Shared Function Firmas(ruta As String) As List(Of KeyValuePair(Of Integer, PdfSharp.Pdf.PdfDictionary))
        Dim r As New List(Of KeyValuePair(Of Integer, PdfSharp.Pdf.PdfDictionary))
        Dim n = 0
        For Each p In Paginas(ruta)
            n += 1
            Dim anot = p.Elements.GetArray("/Annots")
            If anot Is Nothing Then Continue For
            For Each item In anot.Elements
                Dim d = CType(CType(item, PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary)
                If d.Elements.GetName("/FT") = "/Sig" Then r.Add(New KeyValuePair(Of Integer, PdfSharp.Pdf.PdfDictionary)(n, d))
            Next
        Next
        Return r
    End Function
#End Region

#Region "Ver e imprimir"
    <Fact>
    Public Sub Ver_VisorMuestraPaginasCoordenadasYSeleccion()
        Dim a = CrearPdf("ver.pdf", 3)
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon, "Visor")
            v.Show()
            Application.DoEvents()
            Assert.Equal(a, v.ArchivoActual)
            Assert.Equal("Visor  " & a, v.Formulario.Text)
            Assert.Equal(3, v.Visor.PageCount)

            ' Página y coordenadas en cm bajo el ratón
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 1, 2, 27))
            Dim c = TextosCinta(v, "Coordenadas")
            Assert.Equal("Pag:1", c(0))
            Assert.InRange(Double.Parse(c(1).Substring(2)), 1.9, 2.1)
            Assert.InRange(Double.Parse(c(2).Substring(2)), 26.9, 27.1)

            ' Rectángulo de selección arrastrando el ratón: su texto y sus coordenadas
            Raton(v.Visor, "OnMouseDown", EnPantalla(v.Visor, 1, 1.5, 28))
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 1, 8, 24.5))
            Raton(v.Visor, "OnMouseUp", EnPantalla(v.Visor, 1, 8, 24.5))
            Assert.True(v.Visor.HaySeleccion)
            Assert.InRange(v.Visor.Seleccion.X1_cm, 1.4, 1.6)
            Assert.InRange(v.Visor.Seleccion.Y2_cm, 27.9, 28.1)
            Dim info As String = Nothing
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 info = Texto(f, "TRespuesta")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            PulsarCinta(v, "Info selección")
            Assert.Contains("INICIO: Pagina 1", info)
            Assert.Contains("TEXTO:" & vbCrLf & "Pagina 1" & vbCrLf & "Factura F-001", info)
        End Using
    End Sub

    <Fact>
    Public Sub Ver_AbrirUnArchivoQueNoEsPdfLoDiceYElVisorSigue()
        Dim malo = Path.Combine(_carpeta, "nota.pdf")
        File.WriteAllText(malo, "hola")
        Using v As New __AppVisorPDF(CrearPdf("ver.pdf", 1), __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon, "Visor")
            v.Show()
            ElegirArchivo(malo)
            Dim aviso = ""
            Dialogos.AlAbrir("MessageBoxForm", Sub(f)
                                                   aviso = f.Text & ": " & CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                   f.Close()
                                               End Sub)
            PulsarCinta(v, "Abrir")
            Assert.True(v.Formulario.Visible)
            Assert.Equal("Visor PDF: Could not find the version header comment at the start of the document.", aviso)
        End Using
        ' Abierto con ese archivo desde el principio (línea de órdenes): el error que llega a MostrarError da el mismo motivo
        Assert.Equal("Could not find the version header comment at the start of the document.",
                     Assert.ThrowsAny(Of Exception)(Function() New __AppVisorPDF(malo, __AppVisorPDF.Acciones.Ninguna)).Message)
    End Sub

    ' Abierto ya por el constructor (acción Abrir), se vuelve a mostrar como diálogo de otra ventana
    <Fact>
    Public Sub Ver_AbiertoSeMuestraComoDialogoConPropietario()
        Using duena As New System.Windows.Forms.Form, v As New __AppVisorPDF(CrearPdf("ver.pdf", 1), __AppVisorPDF.Acciones.Abrir)
            duena.Show()
            Assert.True(v.Formulario.Visible)
            Dialogos.AlAbrir(Of DevExpress.XtraEditors.XtraForm)(Sub(f) f.Close())
            Assert.Equal(DialogResult.Cancel, v.ShowDialog(duena))
            Assert.Equal(0, Dialogos.QuedanPendientes)
        End Using
    End Sub

    <Fact>
    Public Sub Imprimir_SinVentanaEnLaImpresoraPdf()
        Dim a = CrearPdf("imprimir.pdf", 2)
        ' La página 2 girada se imprime girada entera, con su texto
        Using p As New __PdfProcessor(a)
            Assert.True(p.GirarPagina(2))
        End Using
        Dim ajustes As New Printing.PrinterSettings With {.PrinterName = "PDF"}
        Assert.True(ajustes.IsValid, "Falta la impresora PDF de cups-pdf")
        Dim nuevo = Dialogos.PdfImpreso("FacturaF-002", Function() __AppVisorPDF.__Imprimir(a, ajustes))
        Assert.Equal(2, __PdfProcessor.__NumeroPaginas(nuevo))
        Using t = Process.Start(New ProcessStartInfo("pdftotext", $"-f 2 ""{nuevo}"" -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Assert.Contains("Factura F-002", t.StandardOutput.ReadToEnd)
        End Using
        File.Delete(nuevo)
    End Sub

    <Fact>
    Public Sub MostrarArchivo_PdfImagenYTextoEnUnPanel()
        Dim a = CrearPdf("panel.pdf", 3)
        Dim img = Path.Combine(_carpeta, "img.png")
        File.WriteAllBytes(img, Png(Color.Blue))
        Dim txt = Path.Combine(_carpeta, "nota.txt")
        File.WriteAllText(txt, "hola")
        Using f As New System.Windows.Forms.Form, panel As New Panel With {.Dock = DockStyle.Fill}
            f.Controls.Add(panel)
            f.Show()
            Dim visor = CType(Util.MostrarArchivo(panel, a, 2), StrPdfViewer)
            Assert.Equal(a, visor.Archivo)
            Assert.Equal(2, visor.PdfViewer.CurrentPageNumber)
            Dim foto = CType(Util.MostrarArchivo(panel, img), DevExpress.XtraEditors.PictureEdit)
            Assert.True(foto.Visible And Not visor.Visible)
            Assert.Equal(Color.Blue.ToArgb, CType(foto.Image, Bitmap).GetPixel(1, 1).ToArgb)
            Dim memo = Util.MostrarArchivo(panel, txt)
            Assert.Equal("hola", memo.Text)
            ' El mismo PDF otra vez reutiliza el visor y sólo cambia de página
            Assert.Same(visor, Util.MostrarArchivo(panel, a, 3))
            Assert.Equal(3, visor.PdfViewer.CurrentPageNumber)
        End Using
    End Sub
#End Region

#Region "Editar páginas"
    <Fact>
    Public Sub Editar_AnexaInsertaIntercalaYCuentaPaginas()
        Dim a = CrearPdf("a.pdf", 3, "A")
        Dim b = CrearPdf("b.pdf", 2, "B")
        Assert.Equal(3, __PdfProcessor.__NumeroPaginas(a))

        ' Documento entero al final; luego las páginas 2-1 de otro delante de la página 2; luego intercaladas tras la 1
        CerrarMensajes(3)
        Using p As New __PdfProcessor(a)
            Assert.True(p.AnexarDocumento(b))
        End Using
        Assert.Equal({"A1", "A2", "A3", "B1", "B2"}, Marcas(a))
        Dim c = CrearPdf("c.pdf", 2, "C")
        Assert.True(New __PdfProcessor(c).AnexarDocumento(b, "2;1", 2))
        Assert.Equal({"C1", "B2", "B1", "C2"}, Marcas(c))
        Dim d = CrearPdf("d.pdf", 3, "D")
        Assert.True(New __PdfProcessor(d).AnexarDocumento(b, "1-2", 2, True))
        Assert.Equal({"D1", "B1", "D2", "B2", "D3"}, Marcas(d))
        ' Varios documentos sin rango delante de la página 2: cada uno con todas sus páginas
        Dim e = CrearPdf("e.pdf", 2, "E")
        Dim f = CrearPdf("f.pdf", 1, "F")
        CerrarMensajes()
        Assert.True(New __PdfProcessor(e).AnexarDocumento(f & "," & b, "", 2))
        Assert.Equal({"E1", "F1", "B1", "B2", "E2"}, Marcas(e))
    End Sub

    <Fact>
    Public Sub Editar_PaginasEnBlancoBorrarYGirar()
        Dim a = CrearPdf("a.pdf", 2)
        Using p As New __PdfProcessor(a)
            Assert.True(p.NuevaPagina())
            Assert.True(p.InsertarPagina(1))
            Assert.True(p.EliminarPagina(2))
            Assert.True(p.GirarPagina(3, -90))
            Assert.True(p.GirarTodasLasPaginas())
        End Using
        ' En blanco, 1, (2 borrada), nueva al final
        Assert.Equal({"", "Factura F-002", ""}, Marcas(a))
        Assert.Equal({90, 90, 0}, Paginas(a).Select(Function(x) x.Rotate).ToArray)
    End Sub

    <Fact>
    Public Sub Editar_GirarTodasDesdeElVisorGiraCadaPaginaUnaVez()
        Dim a = CrearPdf("a.pdf", 3)
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon)
            v.Show()
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 2, 5, 5))
            PulsarCinta(v, "Girar todas (horario)")
            Assert.Equal(a, v.ArchivoActual)
        End Using
        Assert.Equal({90, 90, 90}, Paginas(a).Select(Function(x) x.Rotate).ToArray)
    End Sub
    <Fact>
    Public Sub Editar_InsertarIntercalandoConLaVentanaCombinar()
        Dim a = CrearPdf("a.pdf", 3, "A")
        Dim b = CrearPdf("b.pdf", 3, "B")
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon)
            v.Show()
            ' La ventana pide el documento al abrirse (diálogo de abrir archivo); se eligen sus páginas 2-3 intercaladas tras la página 1
            ElegirArchivo(b)
            Dim nPaginas As String = Nothing
            CuandoListo(Of FrmPdfCombinar)(Function(f) Texto(f, "TDocInsertar") <> "",
                                           Sub(f)
                                               nPaginas = Texto(f, "TNPaginasInsertar")
                                               Dim r As Object = f.Controls.Find("RaPaginasInsertar", True)(0)
                                               r.SelectedIndex = 1
                                               Dialogos.Poner(f, "TRangoPaginasInsertar", "2-3")
                                               Dim c As Object = f.Controls.Find("RaCriterio", True)(0)
                                               c.SelectedIndex = 2
                                               Dialogos.Poner(f, "TPaginaComenzarCombinacion", "1")
                                               CerrarMensajes(2)
                                               Dialogos.Pulsar(f, "BAceptar")
                                           End Sub)
            PulsarCinta(v, "Insertar/Combinar documento")
            Assert.Equal(0, Dialogos.QuedanPendientes)
            Assert.Equal("3", nPaginas)
            Assert.Equal(a, v.ArchivoActual)
            Assert.Equal(5, v.Visor.PageCount)
        End Using
        Assert.Equal({"A1", "B2", "A2", "B3", "A3"}, Marcas(a))
    End Sub

    <Fact>
    Public Sub Editar_ErroresNoTocanElArchivo()
        Dim a = CrearPdf("a.pdf", 2, "A")
        Dim b = CrearPdf("b.pdf", 2, "B")
        Dim antes = File.ReadAllBytes(a)
        ' Un rango incorrecto o un documento que no existe se listan en la ventana de mensajes y no se guarda nada
        Dim vistos As String = Nothing
        Dialogos.AlAbrir(Of FListaMensajes)(Sub(f)
                                                vistos = Dialogos.TextoDe(f) & String.Join("|", CType(f.Controls.Find("Lista", True)(0), ListBox).Items.Cast(Of Object))
                                                f.Close()
                                            End Sub)
        Using p As New __PdfProcessor(a)
            Assert.False(p.AnexarDocumento(b & "," & Path.Combine(_carpeta, "no.pdf"), "0-1", 1))
        End Using
        Assert.Contains("Rango incorrecto:", vistos)
        Assert.Contains("No encontrado: " & Path.Combine(_carpeta, "no.pdf"), vistos)
        Assert.Equal(antes, File.ReadAllBytes(a))
        ' Páginas fuera del documento y archivos que no existen
        Using p As New __PdfProcessor(a)
            Assert.False(p.EliminarPagina(0))
            Assert.False(p.EliminarPagina(3))
        End Using
        Assert.Equal(antes, File.ReadAllBytes(a))
        Dim falta = Path.Combine(_carpeta, "falta.pdf")
        Assert.Equal(0, __PdfProcessor.__NumeroPaginas(falta))
        Assert.False(New __PdfProcessor(falta).NuevaPagina())
        Assert.Throws(Of Exception)(Function() New __PdfProcessor(a).InsertarPagina(falta, 1, 0))
    End Sub

    <Fact>
    Public Sub Editar_PaginaInsertadaTomaElTamanoDeLaQueOcupaSuSitio()
        ' Páginas de distinto tamaño: A5 apaisado seguido de A4
        Dim a = CrearPdf("a.pdf", 1, "A", ancho:=595, alto:=420)
        Dim b = CrearPdf("b.pdf", 1, "B")
        CerrarMensajes()
        Assert.True(New __PdfProcessor(a).AnexarDocumento(b))
        Assert.True(New __PdfProcessor(a).InsertarPagina(1))
        Dim p = Paginas(a)
        Assert.Equal(3, p.Count)
        Assert.Equal(420, CInt(p(0).Height.Point))
        ' La nueva página del final toma el tamaño de la última
        Assert.True(New __PdfProcessor(a).NuevaPagina())
        Assert.Equal(842, CInt(Paginas(a)(3).Height.Point))
    End Sub
#End Region

#Region "Separar en archivos con nombre"
    <Fact>
    Public Sub Separar_UnArchivoPorPaginaConLosNombresDeUnaPlantilla()
        Dim restaurar = Respaldar(__ColPlantillaExtraerPaginas.__ArchivoConfiguracion)
        Try
            Dim a = CrearPdf("lote.pdf", 3)
            Dim destino = Path.Combine(_carpeta, "salida")
            Directory.CreateDirectory(destino)
            Dim n As Integer
            ' La plantilla se crea y se guarda en la ventana, que se cierra sin separar
            AlAbrirFuera(Of FrmPdfExtraerPaginas)(Sub(f)
                                                          Contestar("Facturas")
                                                          PulsarBarra(f, "BBI_NuevaPlantilla")
                                                          Dialogos.Poner(f, "TCampo1", "1,9;24,8;6;25,6")
                                                          Dialogos.Poner(f, "TCarpeta", destino)
                                                          Dialogos.Poner(f, "TNombre", "{{Campo1}}_{{Pagina000}}.pdf")
                                                          PulsarBarra(f, "BBI_GuardarPlantilla")
                                                          PulsarBarra(f, "BBI_Cancelar")
                                                      End Sub)
            Assert.False(__PdfProcessor.__WinPantallaExtraerPaginas(a, "", n))
            Assert.Equal(0, n)
            Assert.Empty(Directory.GetFiles(destino))
            ' Otra vez: al elegir la plantilla se leen sus campos (la vista previa lee el campo en la página 1) y se separa
            Dim campo As String = Nothing, valor As String = Nothing
            Dialogos.AlAbrir(Of FrmPdfExtraerPaginas)(Sub(f)
                                                          Dim co As Object = f.Controls.Find("CoConfiguracion", True)(0)
                                                          co.SelectedIndex = 1
                                                          Dim lista As Object = f.Controls.Find("ListaArchivos", True)(0)
                                                          lista.SelectedIndex = 0
                                                          Dialogos.Poner(f, "TPagina", "1")
                                                          campo = Texto(f, "TCampo1")
                                                          valor = Texto(f, "LValor1")
                                                          PulsarBarra(f, "BBI_Extraer")
                                                      End Sub)
            Assert.True(__PdfProcessor.__WinPantallaExtraerPaginas(a, "", n))
            Assert.Equal(3, n)
            Assert.Equal({1.9, 24.8, 6, 25.6}, campo.Split(";"c).Select(Function(x) Math.Round(Double.Parse(x), 6)).ToArray)
            Assert.Equal("Factura F-001", valor)
            Dim archivos = Directory.GetFiles(destino).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray
            Assert.Equal({"Factura F-001_001.pdf", "Factura F-002_002.pdf", "Factura F-003_003.pdf"}, archivos)
            Assert.Equal({"Factura F-002"}, Marcas(Path.Combine(destino, archivos(1))))
        Finally
            restaurar()
        End Try
    End Sub

    <Fact>
    Public Sub Separar_RangoMarcasDeFechaYPaginaYNombresRepetidos()
        Dim a = CrearPdf("lote.pdf", 4)
        Dim destino = Path.Combine(_carpeta, "salida")
        Directory.CreateDirectory(destino)
        For vez = 1 To 2
            Dialogos.AlAbrir(Of FrmPdfExtraerPaginas)(Sub(f)
                                                          Dialogos.Poner(f, "TDesde", "2")
                                                          Dialogos.Poner(f, "THasta", "3")
                                                          Dialogos.Poner(f, "TCarpeta", destino)
                                                          Dialogos.Poner(f, "TNombre", "{{Hoy::yyyy}}-{{Pagina::00}}.pdf")
                                                          PulsarBarra(f, "BBI_Extraer")
                                                      End Sub)
            Assert.True(__PdfProcessor.__WinPantallaExtraerPaginas(a))
        Next
        Dim y = Now.Year.ToString
        Assert.Equal({y & "-02.pdf", y & "-02_1.pdf", y & "-03.pdf", y & "-03_1.pdf"},
                     Directory.GetFiles(destino).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray)
        Assert.Equal({"Factura F-003"}, Marcas(Path.Combine(destino, y & "-03_1.pdf")))
    End Sub
#End Region

#Region "Analizar texto e imágenes"
    <Fact>
    Public Sub Analizar_TextoPalabrasBusquedaCoordenadasYExpresion()
        Dim a = CrearPdf("analizar.pdf", 2)
        Using f As New FrmPdfAnalizarTexto(a)
            f.Show()
            Assert.Equal("2", Texto(f, "LNPaginas"))
            Dialogos.Poner(f, "TNumeroPagina", "1")
            Assert.Equal("Pagina 1" & vbCrLf & "Factura F-001", Texto(f, "TTextoPagina"))
            ' Palabra a palabra, con su rectángulo en cm
            Assert.Equal("Pagina", Texto(f, "TPalabra"))
            Dialogos.Pulsar(f, "BPalabraSiguiente")
            Dialogos.Pulsar(f, "BPalabraSiguiente")
            Assert.Equal("Factura", Texto(f, "TPalabra"))
            Assert.InRange(Double.Parse(Texto(f, "TX1")), 1.95, 2.05)
            Assert.InRange(Double.Parse(Texto(f, "TY1")), 24.9, 25.05)
            Assert.Equal("Factura", Texto(f, "TTextoEnCoordenadas"))
            Dialogos.Pulsar(f, "BPalabraAnterior")
            Assert.Equal("1", Texto(f, "TPalabra"))
            ' Buscar lleva a la página del hallazgo y a su rectángulo
            Dialogos.Poner(f, "TBuscar", "f-002")
            Dialogos.Pulsar(f, "BBuscar")
            Assert.Equal("2", Texto(f, "TNumeroPagina"))
            Assert.Equal("F-002", Texto(f, "TTextoEnCoordenadas"))
            ' Texto dentro de unas coordenadas escritas y una expresión regular sobre él
            Dialogos.Poner(f, "TCoord", "1;24;12;28")
            Assert.Equal("Pagina 2" & vbCrLf & "Factura F-002", Texto(f, "TTextoEnCoordenadas"))
            Dialogos.Poner(f, "TRegExp", "F-(\d+)")
            Assert.Equal("002", Texto(f, "TResultado"))
            Dialogos.Poner(f, "TRegExp", "(")
            Assert.NotEqual("", Texto(f, "LError"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Analizar_ImagenYTextoDeLaSeleccionDelVisor()
        Dim a = CrearPdf("imagen.pdf", 2, conImagen:=True)
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon)
            v.Show()
            ' Sin rectángulo no hay imagen
            CerrarMensajes()
            Assert.False(v.Visor.SeleccionExtraerImagen(Path.Combine(_carpeta, "nada.png")))
            ' Rectángulo que cubre la imagen y el texto "Factura F-001"
            Raton(v.Visor, "OnMouseDown", EnPantalla(v.Visor, 1, 1.5, 25.6))
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 1, 16, 9))
            Raton(v.Visor, "OnMouseUp", EnPantalla(v.Visor, 1, 16, 9))
            Dim png = Path.Combine(_carpeta, "extraida.png")
            Assert.True(v.Visor.SeleccionExtraerImagen(png))
            Using bmp As New Bitmap(png)
                Assert.Equal(Color.Red.ToArgb, bmp.GetPixel(bmp.Width \ 2, bmp.Height \ 2).ToArgb)
            End Using
            ' "Copiar imagen" la deja en el portapapeles
            Clipboard.Clear()
            CerrarMensajes()
            PulsarCinta(v, "Copiar imagen")
            Assert.True(Clipboard.ContainsImage())
            ' "Extraer texto": página y coordenadas de la selección, y el texto leído
            Dim leido As String = Nothing
            Contestar()
            Contestar()
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 leido = Texto(f, "TRespuesta")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            PulsarCinta(v, "Extraer texto")
            Assert.Equal("Factura F-001", leido)
        End Using
    End Sub

    ' Con una selección, el archivo abierto deja de estar en el disco: cada orden lo dice en lugar de fallar
    <Fact>
    Public Sub Analizar_SeleccionConElArchivoYaBorrado()
        Dim a = CrearPdf("imagen.pdf", 1, conImagen:=True)
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon)
            v.Show()
            Raton(v.Visor, "OnMouseDown", EnPantalla(v.Visor, 1, 1.5, 25.6))
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 1, 16, 9))
            Raton(v.Visor, "OnMouseUp", EnPantalla(v.Visor, 1, 16, 9))
            File.Delete(a)
            CerrarMensajes(3)
            Assert.False(v.Visor.SeleccionExtraerImagen(Path.Combine(_carpeta, "nada.png")))
            PulsarCinta(v, "Copiar imagen")
            PulsarCinta(v, "Girar todas (horario)")
            Dim info As String = Nothing
            Dialogos.AlAbrir(Of XF_Inputbox)(Sub(f)
                                                 info = Texto(f, "TRespuesta")
                                                 Dialogos.Pulsar(f, "BAceptar")
                                             End Sub)
            PulsarCinta(v, "Info selección")
            Assert.Contains("INICIO: Pagina 1", info)
            Assert.Equal(3, Dialogos.Vistos.Where(Function(x) x.Contains("No hay documento")).Count)
        End Using
    End Sub
#End Region

#Region "Firmar y proteger"
    ' Comprueba la firma PKCS#7 sobre los bytes que cubre su /ByteRange
    Private Shared Sub ComprobarFirma(ruta As String, firma As PdfSharp.Pdf.PdfDictionary)
        Dim v = CType(firma.Elements("/V"), PdfSharp.Pdf.Advanced.PdfReference).Value
        Dim d = CType(v, PdfSharp.Pdf.PdfDictionary)
        Dim r = d.Elements.GetArray("/ByteRange").Elements.Select(Function(x) CType(x, PdfSharp.Pdf.PdfInteger).Value).ToArray
        Dim bytes = File.ReadAllBytes(ruta)
        Dim cubiertos = bytes.Skip(r(0)).Take(r(1)).Concat(bytes.Skip(r(2)).Take(r(3))).ToArray
        Dim hex = Text.Encoding.ASCII.GetString(bytes, r(0) + r(1) + 1, r(2) - r(1) - 2)
        Dim contenido = Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(2 * i, 2), 16)).ToArray
        Dim cms As New Security.Cryptography.Pkcs.SignedCms(New Security.Cryptography.Pkcs.ContentInfo(cubiertos), True)
        cms.Decode(contenido.Take(contenido.Length - contenido.Reverse.TakeWhile(Function(x) x = 0).Count).ToArray)
        cms.CheckSignature(True)
        Assert.Equal("CN=Prueba MITEVEX", cms.SignerInfos(0).Certificate.Subject)
    End Sub

    <Fact>
    Public Sub Firmar_DesdeElVisorConLaVentanaDeFirma()
        Dim a = CrearPdf("contrato.pdf", 2)
        Dim pfx = CrearCertificado("clave1")
        Dim sello = Path.Combine(_carpeta, "sello.png")
        File.WriteAllBytes(sello, Png(Color.Green, 200))
        Using v As New __AppVisorPDF(a, __AppVisorPDF.Acciones.Ninguna, Nothing, __AppVisorPDF.TipoMenus.Ribbon)
            v.Show()
            ' Rectángulo del sello en la página 2: de (3;10) a (10;13) cm
            Raton(v.Visor, "OnMouseDown", EnPantalla(v.Visor, 2, 3, 13))
            Raton(v.Visor, "OnMouseMove", EnPantalla(v.Visor, 2, 10, 10))
            Raton(v.Visor, "OnMouseUp", EnPantalla(v.Visor, 2, 10, 10))
            Dim pagina As String = Nothing, x As String = Nothing
            Dialogos.AlAbrir(Of FrmFirmarPDF)(Sub(f)
                                                  pagina = Texto(f, "TPagina")
                                                  x = Texto(f, "TX")
                                                  Dialogos.Poner(f, "TRutaCertificado", pfx)
                                                  Dialogos.Poner(f, "TPassword", "clave1")
                                                  Dialogos.Poner(f, "TRutaImagen", sello)
                                                  Dialogos.Poner(f, "TEmail", "firma@example.com")
                                                  Dialogos.Poner(f, "TPagina", "1;2")
                                                  Dialogos.Pulsar(f, "BAceptar")
                                              End Sub)
            CerrarMensajes()
            PulsarCinta(v, "Firmar con certificado")
            Assert.Equal("2", pagina)
            Assert.InRange(Double.Parse(x), 2.9, 3.1)
            ' El visor muestra el archivo firmado
            Dim firmado = Path.Combine(_carpeta, "contrato_signed.pdf")
            Assert.Equal(firmado, Ruta(v.ArchivoActual))
        End Using
        ' Páginas 1 y 2: un campo con su nombre en cada una, y las dos firmas siguen valiendo (la segunda se añade sin reescribir la primera)
        Dim lista = Firmas(Path.Combine(_carpeta, "contrato_signed.pdf"))
        Assert.Equal({1, 2}, lista.Select(Function(x) x.Key).ToArray)
        Assert.StartsWith("Field_P001_", lista(0).Value.Elements.GetString("/T"))
        Assert.StartsWith("Field_P002_", lista(1).Value.Elements.GetString("/T"))
        Dim rect = lista(1).Value.Elements.GetRectangle("/Rect")
        Assert.InRange(rect.X1, Pt(3) - 2, Pt(3) + 2)
        Assert.InRange(rect.Y2, Pt(13) - 2, Pt(13) + 2)
        Assert.InRange(rect.Width, Pt(7) - 3, Pt(7) + 3)
        For Each firma In lista
            Dim valor = CType(CType(firma.Value.Elements("/V"), PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary)
            Assert.Equal("Aprobado", valor.Elements.GetString("/Reason"))
            Assert.Equal(Environment.MachineName, valor.Elements.GetString("/Location"))
            Assert.Equal("firma@example.com", valor.Elements.GetString("/ContactInfo"))
            ComprobarFirma(Path.Combine(_carpeta, "contrato_signed.pdf"), firma.Value)
        Next
        ' El original queda como estaba
        Assert.Empty(Firmas(a))
    End Sub

    <Fact>
    Public Sub Firmar_ConPerfilGiradoYNombresDeDestino()
        Dim a = CrearPdf("plano.pdf", 1)
        Dim sello = Path.Combine(_carpeta, "sello.png")
        File.WriteAllBytes(sello, Png(Color.Green, 100))
        Dim perfil As New __PdfSignSetup With {.Nombre = "Girado", .Metodo = __PdfSignSetup.MetodosFirma.PdfDocumentSigner,
            .Certificado = CrearCertificado("c2"), .Password = "c2", .Encriptacion = DevExpress.Office.DigitalSignatures.HashAlgorithmType.Sha256,
            .RutaImagen = sello, .IncrustarInfoEnImagen = False, .X_cm = 5, .Y_cm = 10, .W_cm = 6, .H_cm = 2, .Giro = 90, .Pagina = 1}
        Dim firmado As String = Nothing
        Using pf As New __PdfFirma
            Assert.True(pf.FirmarDocumento(perfil, False, a, firmado))
            Assert.Equal(Path.Combine(_carpeta, "plano_signed.pdf"), Ruta(firmado))
            ' Girado 90 grados: el recuadro queda de 2 cm de ancho y 6 de alto
            Dim f = Firmas(firmado)(0).Value
            Dim rect = f.Elements.GetRectangle("/Rect")
            Assert.InRange(rect.Width, Pt(2) - 1, Pt(2) + 1)
            Assert.InRange(rect.Height, Pt(6) - 1, Pt(6) + 1)
            Dim valor = CType(CType(f.Elements("/V"), PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary)
            Assert.Equal("Denegado", valor.Elements.GetString("/Reason"))
            ' El sello se dibuja girado en su recuadro
            Dim ap = CType(CType(f.Elements.GetDictionary("/AP").Elements("/N"), PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary)
            Dim contenido = Text.Encoding.ASCII.GetString(ap.Stream.UnfilteredValue)
            Assert.Matches("0 1 -1 0 [^ ]+ [^ ]+ cm", contenido)
            ' Otra firma del mismo archivo no pisa la anterior
            Assert.True(pf.FirmarDocumento(perfil, True, a, firmado))
            Assert.Equal(Path.Combine(_carpeta, "plano_signed_01.pdf"), Ruta(firmado))
            ' Un destino .pdf que ya existe no se pisa; reemplazar el original firma el propio archivo
            perfil.Destino = Path.Combine(_carpeta, "plano_signed.pdf")
            Assert.ThrowsAny(Of Exception)(Function() pf.FirmarDocumento(perfil, True, a, firmado))
            ' Protegido y con campos rellenables, la firma certifica el documento (DocMDP, P 3)
            perfil.ReemplazarOriginal = True
            perfil.Proteger = True
            perfil.PermitirRellenarCampos = True
            Assert.True(pf.FirmarDocumento(perfil, True, a, firmado))
            Assert.Equal(a, firmado)
        End Using
        Assert.Single(Firmas(a))
        Using doc = PdfSharp.Pdf.IO.PdfReader.Open(a, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Dim docMdp = doc.Internals.Catalog.Elements.GetDictionary("/Perms").Elements.GetReference("/DocMDP")
            Assert.Equal(Firmas(a)(0).Value.Elements.GetReference("/V").ObjectNumber, docMdp.ObjectNumber)
            Dim certifica = CType(docMdp.Value, PdfSharp.Pdf.PdfDictionary)
            Dim parametros = CType(certifica.Elements.GetArray("/Reference").Elements(0), PdfSharp.Pdf.PdfDictionary).Elements.GetDictionary("/TransformParams")
            Assert.Equal(3, parametros.Elements.GetInteger("/P"))
        End Using
    End Sub

    <Fact>
    Public Sub Firmar_ProtegidoConContrasenasYPermisos()
        Dim a = CrearPdf("reservado.pdf", 1)
        Dim sello = Path.Combine(_carpeta, "sello.png")
        File.WriteAllBytes(sello, Png(Color.Green, 100))
        Dim perfil As New __PdfSignSetup With {.Metodo = __PdfSignSetup.MetodosFirma.PdfSignature, .Certificado = CrearCertificado("c3"), .Password = "c3",
            .RutaImagen = sello, .X_cm = 2, .Y_cm = 6, .W_cm = 5, .H_cm = 2, .Pagina = 1, .Destino = Path.Combine(_carpeta, "reservado_protegido.pdf"),
            .Proteger = True, .PasswordPropietario = "dueno", .PasswordUsuario = "lector", .PermitirImprimir = False, .PermitirExtraerDatos = True}
        Dim firmado As String = Nothing
        Using pf As New __PdfFirma
            Assert.True(pf.FirmarDocumento(perfil, True, a, firmado))
        End Using
        Assert.Equal(perfil.Destino, firmado)
        ' Sin contraseña no se abre; con la del lector, sí (con PdfPig: PDFsharp no lee firmado y cifrado a la vez)
        Assert.ThrowsAny(Of Exception)(Sub() AbrirConPdfPig(firmado, Nothing).GetPage(1))
        Using doc = AbrirConPdfPig(firmado, "lector")
            Assert.Contains("Factura F-001", doc.GetPage(1).Text)
        End Using
        ' El visor pide la contraseña: una mala lo dice y la vuelve a pedir
        For Each clave In {"mala", "lector"}
            Dialogos.AlAbrir("Form", Sub(f)
                                         Dialogos.Poner(f, "TPassword", clave)
                                         Dialogos.Pulsar(f, "BAceptar")
                                     End Sub)
            If clave = "mala" Then Dialogos.AlAbrirMensaje()
        Next
        Using v As New __StrVisorPdf
            Assert.True(v.AbrirArchivo(firmado))
            Assert.Equal(1, v.PageCount)
        End Using
        Assert.Contains(Dialogos.Vistos, Function(x) x.StartsWith("MessageBoxForm: Documento protegido"))
        ' Permisos del diccionario de cifrado (que va sin cifrar): sin imprimir (bit 3), con copiar (bit 5); y la firma
        Dim crudo = Text.Encoding.ASCII.GetString(File.ReadAllBytes(firmado))
        Dim permisos = CInt(Text.RegularExpressions.Regex.Match(crudo, "/P (-?\d+)").Groups(1).Value)
        Assert.Equal(0, permisos And 4)
        Assert.NotEqual(0, permisos And 16)
        Assert.Matches("/FT\s*/Sig", crudo)
        ' Sin proteger, la firma se añade al archivo guardado, con el contacto
        perfil.Proteger = False
        perfil.Email = "obra@example.com"
        perfil.Destino = Path.Combine(_carpeta, "reservado_firmado.pdf")
        Using pf As New __PdfFirma
            Assert.True(pf.FirmarDocumento(perfil, True, a, firmado))
        End Using
        Dim firma = Firmas(firmado).Single.Value
        Assert.Equal("obra@example.com", CType(firma.Elements.GetReference("/V").Value, PdfSharp.Pdf.PdfDictionary).Elements.GetString("/ContactInfo"))
        ComprobarFirma(firmado, firma)
    End Sub

    <Fact>
    Public Sub Firmar_PerfilesGuardadosYLeidos()
        Dim restaurar = Respaldar(__ColPdfSignSetup.__ArchivoConfiguracion)
        Try
            Dim col As New __ColPdfSignSetup
            col.Add(New __PdfSignSetup With {.Nombre = " Oficina ", .Certificado = "a.pfx", .X_cm = 2.5, .Giro = 90, .Proteger = True})
            col.Add(New __PdfSignSetup With {.Nombre = "Obra", .Certificado = "b.pfx"})
            ' El mismo nombre (sin distinguir mayúsculas) sustituye al anterior
            col.Add(New __PdfSignSetup With {.Nombre = "OFICINA", .Certificado = "c.pfx", .X_cm = 3.5, .Giro = 90})
            Assert.True(col.GuardarConfiguracion())
            Dim leida = __ColPdfSignSetup.__LeerConfiguracion()
            Assert.Equal({"Obra", "OFICINA"}, leida.Select(Function(x) x.Nombre).ToArray)
            Assert.Equal("c.pfx", leida.PdfSignSetup("oficina").Certificado)
            Assert.Equal(3.5, leida.PdfSignSetup("oficina").X_cm)
            Assert.False(leida.Existe("Oficina "))
        Finally
            restaurar()
        End Try
    End Sub
#End Region

End Class
