Imports System.Drawing.Printing
Imports SelraTra

' Pruebas del compositor de páginas StrPrint con sus cuatro dispositivos, como lo llaman STR, RenlaVan y JaldaFen
Public Class StrPrintTests

    Private Shared Function Cuadro(c As Color) As Bitmap
        Dim bmp As New Bitmap(40, 40)
        Using g = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Una página de informe: marco y pie en todas las páginas, texto, una línea, una imagen y un salto
    ''' de página con más texto detrás.
    ''' </summary>
    Private Shared Sub Componer(sp As Global.StrPrint.StrPrint, Marca As String)
        sp.Ymm_Minima = 20
        sp.DibujaRectangulo("T", 10, 10, 200, 285)
        sp.DibujaTexto("T", "Hoja {NP}", 100, 280)
        sp.DibujaTexto("N", Marca, 20, -1)
        sp.DibujaTexto("N", "Muro M1   Altura   3.50 m", 20, -1)
        sp.DibujaLinea("N", 20, 40, 190, 40)
        sp.DibujaImagen("N", Cuadro(Color.Red), 20, 50)
        sp.ImprimeSaltoPagina("N")
        sp.DibujaTexto("N", "Vuelco: cumple", 20, -1)
    End Sub

    ''' <summary>
    ''' Abre la vista previa y, ya abierta, vuelve a dibujar su documento en imágenes.
    ''' </summary>
    Private Shared Function PaginasDeLaVistaPrevia(sp As Global.StrPrint.StrPrint) As Bitmap()
        Dim paginas As Bitmap() = Nothing
        Dim fallo = AlAbrirse(Of PrintPreviewDialog)(Sub(d)
                                                         Dim pc As New PreviewPrintController
                                                         d.Document.PrintController = pc
                                                         d.Document.Print()
                                                         paginas = pc.GetPreviewPageInfo.Select(Function(p) CType(p.Image, Bitmap)).ToArray
                                                         d.Close()
                                                     End Sub)
        sp.IniciarVistaPrevia()
        Dim err As String = ""
        Assert.True(sp.IniciaImpresion(err), err)
        CancelarEsperas()
        SinFallo(fallo)
        Return paginas
    End Function

    ''' <summary>
    ''' Píxeles oscuros en un rectángulo dado en milímetros de la imagen de una página.
    ''' </summary>
    Private Shared Function Oscuros(bmp As Bitmap, X_mm As Single, Y_mm As Single, Ancho_mm As Single, Alto_mm As Single) As Integer
        Dim k As Single = PixelesPorMm(bmp)
        Dim n As Integer
        For x = CInt(X_mm * k) To CInt((X_mm + Ancho_mm) * k) - 1
            For y = CInt(Y_mm * k) To CInt((Y_mm + Alto_mm) * k) - 1
                If bmp.GetPixel(x, y).GetBrightness < 0.9 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function PixelesPorMm(bmp As Bitmap) As Single
        Using g = Graphics.FromImage(bmp)
            Return g.DpiX / 25.4F
        End Using
    End Function

    Private Shared Function Pixel(bmp As Bitmap, X_mm As Single, Y_mm As Single) As Color
        Dim k As Single = PixelesPorMm(bmp)
        Return bmp.GetPixel(CInt(X_mm * k), CInt(Y_mm * k))
    End Function

    <Fact>
    Public Sub Impresora_SacaLasDosPaginasEnPdf()
        Dim marca As String = "Prueba" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim inicio As Date = Now.AddSeconds(-1)
        Dim sp As New Global.StrPrint.StrPrint
        sp.IniciarImpresora(Nothing)
        Componer(sp, marca)
        Dim err As String = ""
        Assert.True(sp.IniciaImpresion(err), err)
        Dim paginas As Integer
        Dim texto As String = TextoDelPdf(marca, inicio, paginas)
        Assert.NotNull(texto)
        Assert.Equal(2, paginas)
        Assert.Contains("MuroM1Altura3.50m", texto)
        Assert.Contains("Vuelco:cumple", texto)
        Assert.Contains("Hoja2", texto)
    End Sub

    <Fact>
    Public Sub VistaPrevia_EnseñaLasPaginasConMarcoLineaEImagen()
        Dim sp As New Global.StrPrint.StrPrint
        Componer(sp, "Prueba")
        Dim paginas = PaginasDeLaVistaPrevia(sp)
        ' La vista previa se puede volver a dibujar (imprimir desde ella): salen las dos páginas otra vez
        Assert.Equal(2, paginas.Length)
        For Each p In paginas
            Assert.True(Oscuros(p, 9.5, 100, 1, 100) > 100, "marco")
        Next
        Assert.True(Oscuros(paginas(0), 30, 39.5, 100, 1) > 300, "línea")
        Assert.Equal(Color.Red.ToArgb, Pixel(paginas(0), 25, 55).ToArgb)
        ' La línea y la imagen van antes del salto: la segunda página no las lleva
        Assert.Equal(0, Oscuros(paginas(1), 30, 39.5, 100, 1))
        Assert.NotEqual(Color.Red.ToArgb, Pixel(paginas(1), 25, 55).ToArgb)
    End Sub

    <Fact>
    Public Sub SuperficieDibujo_DibujaEnElPictureBoxHastaElSalto()
        Using frm As New Form, pb As New PictureBox With {.Dock = DockStyle.Fill}
            frm.Controls.Add(pb)
            pb.Image = New Bitmap(800, 1200)
            Dim sp As New Global.StrPrint.StrPrint
            Using g = Graphics.FromImage(pb.Image)
                g.Clear(Color.White)
                sp.IniciarSuperficieDibujo(g)
                Componer(sp, "Prueba")
                Assert.True(sp.IniciaImpresion())
            End Using
            frm.Show()
            Dim bmp As Bitmap = pb.Image
            ' Marco a 10 mm, línea a 40 mm e imagen en (20, 50) mm
            Assert.True(Oscuros(bmp, 9.5, 100, 1, 100) > 100, "marco")
            Assert.True(Oscuros(bmp, 30, 39.5, 100, 1) > 300, "línea")
            Assert.Equal(Color.Red.ToArgb, Pixel(bmp, 25, 55).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub SuperficieDibujo_SegundaImpresionVuelveADibujarLaPagina()
        ' Volver a dibujar la superficie (un repintado) llama otra vez a IniciaImpresion: sale la misma página
        Dim sp As New Global.StrPrint.StrPrint
        Dim bmp As New Bitmap(800, 1200)
        Using g = Graphics.FromImage(bmp)
            sp.IniciarSuperficieDibujo(g)
            Componer(sp, "Prueba")
            Assert.True(sp.IniciaImpresion())
            g.Clear(Color.White)
            Assert.True(sp.IniciaImpresion())
        End Using
        Assert.True(Oscuros(bmp, 30, 39.5, 100, 1) > 300, "línea")
        Assert.Equal(Color.Red.ToArgb, Pixel(bmp, 25, 55).ToArgb)
    End Sub

    <Fact>
    Public Sub Imagen_UnaPaginaEnMilimetrosLlevaLaLineaYLaImagen()
        ' Una imagen de 210 x 297 mm: la línea a 40 mm y la imagen en (20, 50) mm caen dentro de ella
        Dim sp As New Global.StrPrint.StrPrint
        sp.IniciarImagen(210, 297)
        Componer(sp, "Prueba")
        Assert.True(sp.IniciaImpresion())
        Dim bmp As Bitmap = sp.Imagen
        Assert.Equal(255, Pixel(bmp, 150, 40).A)
        Assert.Equal(Color.Red.ToArgb, Pixel(bmp, 25, 55).ToArgb)
    End Sub

    <Fact>
    Public Sub SelraTra_LlevaElInformeAlEditorConSaltoEImagen()
        Dim sp As New Global.StrPrint.StrPrint
        sp.IniciarSelraTra()
        sp.SelraTra.TituloNombre = "Muros en ménsula"
        sp.SelraTra.ColocarMarco = True
        Componer(sp, "Prueba")
        Dim texto As String = ""
        Dim imagenes As FSelraTra.DefImagenes() = Nothing
        Dim fallo = AlAbrirse(Of FSelraTra)(Sub(f)
                                                texto = CType(f.Controls.Find("RTB", True)(0), ClRtb).Text
                                                imagenes = f.Imagenes
                                                ResponderMensaje(DialogResult.No)
                                                f.Close()
                                            End Sub)
        Assert.True(sp.IniciaImpresion())
        CancelarEsperas()
        SinFallo(fallo)
        Dim lineas = texto.Split(ControlChars.Lf).Select(Function(l) l.TrimEnd(ControlChars.Cr)).ToArray
        Assert.Equal({"Hoja 1", "Prueba", "Muro M1   Altura   3.50 m<PAGE>", "Hoja 2", "Vuelco: cumple"}, lineas.Where(Function(l) l <> "").ToArray)
        ' La imagen queda para la página 1, en su punto
        Assert.Equal(1, imagenes(1).Pagina)
        Assert.Equal(New Point(20, 50), imagenes(1).Punto)
    End Sub

    <Fact>
    Public Sub Parrafo_ConLasMismasVariablesSaleIgualEnElEditor()
        ' El margen se recorta en 10 para el editor solo dentro de Parrafo: dos párrafos con las mismas variables
        ' salen con la misma sangría y el texto de la derecha igual
        Dim sp As New Global.StrPrint.StrPrint
        sp.IniciarSelraTra()
        Dim margen As Integer = 25, sangria As Integer = 0, ancho As Integer = 20, derecha As Integer = 5
        Dim unidad As String = "kN"
        sp.Parrafo("", "Axil", "", unidad, margen, sangria, ancho, derecha)
        sp.Parrafo("", "Cortante", "", unidad, margen, sangria, ancho, derecha)
        Dim texto As String = ""
        Dim fallo = AlAbrirse(Of FSelraTra)(Sub(f)
                                                texto = CType(f.Controls.Find("RTB", True)(0), ClRtb).Text
                                                ResponderMensaje(DialogResult.No)
                                                f.Close()
                                            End Sub)
        Assert.True(sp.IniciaImpresion())
        CancelarEsperas()
        SinFallo(fallo)
        Dim lineas = texto.Split(ControlChars.Lf).Select(Function(l) l.TrimEnd).Where(Function(l) l <> "").ToArray
        Assert.Equal({Space(15) & "Axil", Space(15) & "kN", Space(15) & "Cortante", Space(15) & "kN"}, lineas)
    End Sub

    <Fact>
    Public Sub SaltoAutomatico_PrimeraUltimaYTodasLasPaginas()
        ' 80 líneas no caben en una página: la página salta sola. El objeto P va solo en la primera, el U
        ' solo en la última y el marco T en todas
        Dim sp As New Global.StrPrint.StrPrint
        sp.Ymm_Minima = 20
        sp.DibujaRectangulo("T", 10, 10, 200, 285)
        sp.DibujaRellenoRectanguloR("P", 150, 15, 10, 10, Brushes.Black)
        sp.DibujaRellenoRectanguloR("U", 170, 15, 10, 10, Brushes.Black)
        For i = 1 To 80
            sp.DibujaTexto("N", "Linea " & i, 20, -1)
        Next
        Dim paginas = PaginasDeLaVistaPrevia(sp)
        Assert.Equal(2, paginas.Length)
        Assert.True(Oscuros(paginas(0), 9.5, 100, 1, 100) > 100 And Oscuros(paginas(1), 9.5, 100, 1, 100) > 100)
        Assert.True(Oscuros(paginas(0), 152, 17, 6, 6) > 200)
        Assert.Equal(0, Oscuros(paginas(1), 152, 17, 6, 6))
        Assert.Equal(0, Oscuros(paginas(0), 172, 17, 6, 6))
        Assert.True(Oscuros(paginas(1), 172, 17, 6, 6) > 200)
    End Sub

    <Fact>
    Public Sub SaltoLinea_EnImagenYSuperficieBajaElTextoSiguiente()
        ' Diez saltos de línea entre dos textos: el segundo queda diez líneas más abajo, no pegado al primero
        For Each superficie In {False, True}
            Dim sp As New Global.StrPrint.StrPrint
            Dim bmp As New Bitmap(800, 1200)
            Using g = Graphics.FromImage(bmp)
                If superficie Then sp.IniciarSuperficieDibujo(g) Else sp.IniciarImagen(210, 297)
                sp.SuperficieBorrar(Color.White)
                sp.Ymm_Minima = 20
                sp.DibujaTexto("N", "Primera", 20, -1)
                sp.ImprimeSaltoLinea("N", 10)
                sp.DibujaTexto("N", "Segunda", 20, -1)
                Assert.True(sp.IniciaImpresion())
            End Using
            If Not superficie Then bmp = sp.Imagen
            Assert.True(Oscuros(bmp, 15, 19, 60, 6) > 0, "primera")
            Assert.Equal(0, Oscuros(bmp, 15, 25, 60, 30))
            Assert.True(Oscuros(bmp, 15, 55, 60, 40) > 0, "segunda")
        Next
    End Sub

    <Fact>
    Public Sub IniciaImpresion_ConElDispositivoSinIniciarDevuelveFalseConLaCausa()
        ' El editor elegido como dispositivo sin IniciarSelraTra: no hay editor al que mandar el texto
        Dim sp As New Global.StrPrint.StrPrint
        sp.Dispositivo = Global.StrPrint.StrPrint.TiposDispositivos.Winstrlib
        sp.DibujaTexto("N", "Texto")
        Dim err As String = ""
        Assert.False(sp.IniciaImpresion(err))
        ' El error lleva su causa en la segunda línea
        Assert.Matches("^IniciaImpresion:\r\n\S+", err)
    End Sub

End Class
