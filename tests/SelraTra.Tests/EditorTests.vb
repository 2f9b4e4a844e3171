Imports System.Drawing.Printing
Imports System.IO

' Pruebas del editor de informes tal como lo abren las calculadoras: ClassSelraTra -> FSelraTra
Public Class EditorTests

    ''' <summary>
    ''' Un informe como los de RenlaVan o JaldaFen: título, marco, líneas, un salto de página, una
    ''' imagen en la segunda página y un pie con el número de página.
    ''' </summary>
    Friend Shared Function NuevoInforme() As ClassSelraTra
        ' IniciarEditor comes before any content. Without it, AgregarLinea shows a message naming
        ' a NullReferenceException and returns False, as
        ' AgregarLinea_SinIniciarEditorAvisaYDevuelveFalse checks.
        Dim ed As New ClassSelraTra
        ed.IniciarEditor()
        ed.TituloNombre = "STR ZAPATAS"
        ed.TituloDescripcion = "Cálculo de zapatas"
        ed.TituloFecha = "14/12/2026"
        ed.ColocarMarco = True
        ' #NP# is replaced by each page's number. The printed PDF therefore contains "Página2"
        ' once spaces are stripped.
        ed.PiePaginaCentro = "Página #NP#"
        ed.AgregarLinea("Zapata Z1   Canto   0.60 m")
        ed.AgregarLinea("Armadura    6 D 16")
        ' This line of dashes is non-ASCII, and so is the accent in the line after the break. The
        ' save tests look for both in the text, HTML and reopened RTF files, so any encoding loss
        ' shows up.
        ed.AgregarLinea("————————————")
        ' The <PAGE> marker on its own line splits the report into two pages. The lines before it
        ' go on page 1 and the rest on page 2.
        ed.AgregarTexto(vbCrLf & "<PAGE>")
        ed.AgregarLinea("Comprobación a punzonamiento: cumple")
        ' The 40 × 40 square goes on page 2 at (300, 600). The preview test reads pixel (320,
        ' 620), 20 units inside it, and expects red only on page 2.
        ed.AgregarImagen(Cuadro(Color.Red), 2, New Point(300, 600))
        Return ed
    End Function

    ''' <summary>
    ''' The bitmap is filled with a single colour, so any pixel of it compares equal to c.ToArgb.
    ''' </summary>
    Friend Shared Function Cuadro(c As Color) As Bitmap
        Dim bmp As New Bitmap(40, 40)
        Using g = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Abre el informe y aplica Accion al editor abierto; después lo cierra sin grabar.
    ''' </summary>
    Friend Shared Sub ConEditor(ed As ClassSelraTra, Accion As Action(Of FSelraTra), Optional Archivo As String = "")
        ' The wait is registered before MostrarEditor because its timer only ticks while the
        ' editor's message loop runs. The failure is read after MostrarEditor returns, once the
        ' form has been closed.
        Dim fallo = AlAbrirse(Of FSelraTra)(Sub(f)
                                                Try
                                                    Accion(f)
                                                Finally
                                                    ' The "save changes?" answer is queued before Close
                                                    ' so that an edited report closes without writing.
                                                    ' It sits in Finally so the editor closes even when
                                                    ' Accion throws; otherwise MostrarEditor would not
                                                    ' return.
                                                    ResponderMensaje(DialogResult.No)
                                                    f.Close()
                                                End Try
                                            End Sub)
        ed.MostrarEditor(Archivo)
        ' This stops the No answer if no prompt ever appeared, so it cannot answer a message box
        ' in the next test.
        CancelarEsperas()
        ' Exceptions from Accion, failed Asserts included, were caught inside the timer tick. They
        ' only reach the test here, wrapped in the rethrown exception.
        SinFallo(fallo)
    End Sub

    ''' <summary>
    ''' Dibuja las páginas del documento del editor en imágenes, como la vista previa.
    ''' </summary>
    Friend Shared Function DibujarPaginas(f As FSelraTra) As Bitmap()
        ' PreviewPrintController renders each page to an image instead of a printer.
        ' StandardPrintController is restored afterwards so that a later Print from the menu still
        ' goes to the printer.
        Dim pc As New PreviewPrintController
        f.PrintDocument1.PrintController = pc
        f.PrintDocument1.Print()
        f.PrintDocument1.PrintController = New StandardPrintController
        ' GetPreviewPageInfo has one entry per page printed, so the array length is the page
        ' count.
        Return pc.GetPreviewPageInfo.Select(Function(p) CType(p.Image, Bitmap)).ToArray
    End Function

    ''' <summary>
    ''' Counts pixels with brightness below 0.5 in r, with Right and Bottom excluded. For example, a
    ''' 5 × 400 strip has 2000 pixels, and the frame check needs 400 of them dark, which is one full
    ''' column.
    ''' </summary>
    Friend Shared Function Oscuro(bmp As Bitmap, r As Rectangle) As Integer
        Dim n As Integer
        For x = r.Left To r.Right - 1
            For y = r.Top To r.Bottom - 1
                If bmp.GetPixel(x, y).GetBrightness < 0.5 Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub MostrarEditor_EnseñaElInformeConMarcoTituloYPaginas()
        Dim texto As String = ""
        Dim paginas As Bitmap() = Nothing
        ' Text and pages are copied out inside the callback because the form is closed before the
        ' asserts run.
        ConEditor(NuevoInforme(), Sub(f)
                                       texto = f.RTB.Text
                                       paginas = DibujarPaginas(f)
                                   End Sub)
        Assert.Contains("Zapata Z1   Canto   0.60 m", texto)
        Assert.Contains("Comprobación a punzonamiento: cumple", texto)
        ' El salto de página da dos páginas, cada una con el marco a la izquierda y el título arriba
        Assert.Equal(2, paginas.Length)
        For Each p In paginas
            ' The frame strip spans x 78 to 82 and y 300 to 699. At least 400 dark pixels means a
            ' line runs the whole height on both pages.
            Assert.True(Oscuro(p, New Rectangle(78, 300, 5, 400)) >= 400, "marco")
            ' The title area is 200 × 30, or 6000 pixels. More than 50 dark ones is enough to show
            ' text is there.
            Assert.True(Oscuro(p, New Rectangle(300, 90, 200, 30)) > 50, "título")
        Next
        ' La imagen va solo en la página 2, en su punto
        Assert.Equal(Color.Red.ToArgb, paginas(1).GetPixel(320, 620).ToArgb)
        ' The same point on page 1 is not red, so the image was not repeated on every page.
        Assert.NotEqual(Color.Red.ToArgb, paginas(0).GetPixel(320, 620).ToArgb)
    End Sub

    <Fact>
    Public Sub Editar_ReemplazaDaFormatoPropiedadesYZoom()
        Dim ed As New ClassSelraTra
        ed.IniciarEditor()
        ed.AgregarLinea("Zapata Z1   Canto   0.60 m")
        ed.AgregarLinea("Armadura    6 D 16")
        ed.AgregarLinea("————")
        ed.AgregarLinea("Sección rectangular")
        ' Each dialog wait is registered before its menu click. The result is checked right after
        ' SinFallo, relying on the dialog having closed during PerformClick.
        ConEditor(ed, Sub(f)
                          ' Buscar y reemplazar
                          Dim r = AlAbrirse(Of FReemplazar)(Sub(d)
                                                                d.TTextoIni.Text = "Zapata"
                                                                d.TTextoFin.Text = "Cimiento"
                                                                d.BAceptar.PerformClick()
                                                            End Sub)
                          f.ReemplazarMenuItem.PerformClick()
                          SinFallo(r)
                          ' Only the start of the text changes, which shows the first line itself
                          ' was rewritten.
                          Assert.StartsWith("Cimiento Z1", f.RTB.Text)
                          ' Un texto con tilde también se encuentra y se reemplaza
                          Dim r2 = AlAbrirse(Of FReemplazar)(Sub(d)
                                                                 d.TTextoIni.Text = "Sección"
                                                                 d.TTextoFin.Text = "Pieza"
                                                                 d.BAceptar.PerformClick()
                                                             End Sub)
                          f.ReemplazarMenuItem.PerformClick()
                          SinFallo(r2)
                          Assert.Contains("Pieza rectangular", f.RTB.Text)
                          ' The lines around the replaced ones keep their CRLF break and the
                          ' non-ASCII dashes, so replacing touched nothing else.
                          Assert.Contains("Armadura    6 D 16" & vbCrLf & "————", f.RTB.Text)

                          ' Negrita, tamaño y alineación sobre la selección (modo RTF)
                          f.RTB.Select(0, 8)
                          ' The first eight characters are "Cimiento" after the replacement. They
                          ' are selected again before the checks, so the checks read the same span
                          ' that was formatted.
                          f.TSB_Negrita.PerformClick()
                          ' The size is chosen through the combo's selected item, as a user would
                          ' pick it, and not by setting the font directly.
                          f.CoTamaFuente.SelectedIndex = f.CoTamaFuente.Items.IndexOf("12")
                          f.TSB_AlinCentro.PerformClick()
                          f.RTB.Select(0, 8)
                          Assert.True(f.RTB.SelectionFont.Bold)
                          Assert.Equal(12.0F, f.RTB.SelectionFont.Size)
                          Assert.Equal(HorizontalAlignment.Center, f.RTB.SelectionAlignment)

                          ' Propiedades de la página
                          Dim p = AlAbrirse(Of FProp)(Sub(d)
                                                          d.TTitulo.Text = "Cimientos"
                                                          d.TPieDerecha.Text = "Hoja #NP#"
                                                          d.ChColocarMarco.Checked = True
                                                          d.BAceptar.PerformClick()
                                                      End Sub)
                          f.PropiedadesMenuItem.PerformClick()
                          SinFallo(p)
                          ' The properties dialog writes its values into these fields on the
                          ' editor form.
                          Assert.Equal("Cimientos", f.tituloNombre)
                          Assert.Equal("Hoja #NP#", f.piePaginaDerecha)
                          Assert.True(f.colocarMarco)

                          ' The Zoom2 menu item sets the RichTextBox zoom to 2.
                          f.Zoom2MenuItem.PerformClick()
                          Assert.Equal(2.0F, f.RTB.ZoomFactor)
                      End Sub)
    End Sub

    <Fact>
    Public Sub Guardar_RtfYTextoSeReabrenYSeExportaAHtml()
        ' A GUID-named folder keeps parallel or repeated runs from sharing files. It is deleted at
        ' the end of the test.
        Dim carpeta As String = Path.Combine(Path.GetTempPath, "selratra_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        Dim rtf As String = Path.Combine(carpeta, "informe.rtf")
        Dim txt As String = Path.Combine(carpeta, "informe.txt")
        Dim html As String = Path.Combine(carpeta, "informe.html")
        ConEditor(NuevoInforme(), Sub(f)
                                       ' The first six characters are "Zapata". Making them bold
                                       ' gives the RTF and HTML checks a format to find.
                                       f.RTB.Select(0, 6)
                                       f.TSB_Negrita.PerformClick()
                                       ' The order matters. The RTF is saved while the editor is
                                       ' still in RTF mode, then the HTML export runs, and only
                                       ' then does TXTMenuItem switch modes before the plain-text
                                       ' save.
                                       Dim g = ResponderGuardar(rtf)
                                       f.GuardarComoMenuItem.PerformClick()
                                       SinFallo(g)
                                       Dim h = ResponderGuardar(html)
                                       f.ExportarHTMLMenuItem.PerformClick()
                                       SinFallo(h)
                                       f.TXTMenuItem.PerformClick()
                                       Dim t = ResponderGuardar(txt)
                                       f.GuardarComoMenuItem.PerformClick()
                                       SinFallo(t)
                                       ' After the plain-text save, the window title shows the
                                       ' last saved path.
                                       Assert.Equal("SelraTra: " & txt, f.Text)
                                   End Sub)
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        ' El texto se graba en la codificación con que se lee: con sus acentos y rayas
        Assert.Contains("Armadura    6 D 16" & vbLf & "————————————", File.ReadAllText(txt, Text.Encoding.Default))
        ' Both checks read the file with Encoding.Default, so the dashes and accent come back only
        ' if the editor wrote in that encoding. The file's line breaks are a bare LF.
        Assert.Contains("Comprobación", File.ReadAllText(txt, Text.Encoding.Default))

        ' El RTF grabado se abre en el editor (MostrarEditor con archivo), con su formato
        Dim leido As String = ""
        Dim negrita As Boolean
        ' A fresh ClassSelraTra without IniciarEditor is enough here. MostrarEditor with a path
        ' loads the RTF saved above.
        ConEditor(New ClassSelraTra, Sub(f)
                                         leido = f.RTB.Text
                                         f.RTB.Select(0, 6)
                                         negrita = f.RTB.SelectionFont.Bold
                                     End Sub, rtf)
        Assert.Contains("Comprobación a punzonamiento: cumple", leido)
        Assert.Contains("————————————", leido)
        ' The bold on "Zapata" made before the first save survives the round trip through the
        ' file.
        Assert.True(negrita)

        Dim pagina As String = File.ReadAllText(html)
        ' The HTML export writes a formatted run as a span carrying its weight and size, here 8pt.
        Assert.Contains("<span style=""font-weight:bold;font-size:8pt;"">Zapata</span>", pagina)
        Assert.Contains("Comprobación a punzonamiento: cumple", pagina)
        Assert.Contains("————————————", pagina)
        Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub Imprimir_SaleEnPdfYLaVistaPreviaEnseñaLasPaginas()
        ' PdfConMarca keeps files whose last write time is at or after Inicio. Going back one
        ' second keeps this job's PDF even with coarse timestamps.
        Dim inicio As Date = Now.AddSeconds(-1)
        Dim paginasVistas As Integer
        ' The printer may be writing other PDFs at the same time, and this random mark picks out
        ' this job's. It has no spaces, so it survives the space stripping.
        Dim marca As String = "Prueba" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim ed As ClassSelraTra = NuevoInforme()
        ed.AgregarLinea(marca)
        ConEditor(ed, Sub(f)
                          ' PrintPage also fires during Imprimir, but the count is asserted before
                          ' that.
                          AddHandler f.PrintDocument1.PrintPage, Sub() paginasVistas += 1
                          ' The preview closes only once both pages have been rendered into it.
                          ' Until then the timer keeps polling, for up to 30 s.
                          Dim v = AlAbrirse(Function(d) TypeOf d Is PrintPreviewDialog AndAlso paginasVistas >= 2,
                                            Sub(d) d.Close())
                          f.VistaPreviaMenuItem.PerformClick()
                          SinFallo(v)
                          Assert.Equal(2, paginasVistas)
                          ' Tras la vista previa, Imprimir sale por la impresora
                          f.ImprimirMenuItem.PerformClick()
                      End Sub)
        Dim paginas As Integer
        ' TextoDelPdf waits up to 30 s for the PDF, deletes it, and returns Nothing if it never
        ' appears.
        Dim texto As String = TextoDelPdf(marca, inicio, paginas)
        Assert.NotNull(texto)
        Assert.Equal(2, paginas)
        ' The PDF text has its spaces removed, so the expected strings are written without them.
        Assert.Contains("ZapataZ1Canto0.60m", texto)
        Assert.Contains("Armadura6D16————————————", texto)
        ' El pie, al fondo de la página, también cae dentro de ella
        Assert.Contains("Página2", texto)
    End Sub

End Class
