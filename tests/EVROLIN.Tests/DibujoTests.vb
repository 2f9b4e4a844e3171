Imports System.Globalization
Imports System.Threading

' Pruebas del dibujo: figuras sobre un bitmap, la vista 3-D y la salida DXF
Public Class DibujoTests

    ' Cultura fijada (es-ES, como en Windows en español): el separador decimal queda fijo para todo el proceso la primera vez que se lee
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
    End Sub

    <Fact>
    Public Sub Dxf_EscribeUnArchivoConLasLineasDibujadas()
        Dim datosDxf As String = ""
        ' No Graphics is given; the test only checks the DXF text collected in datosDxf.
        Dim dib As New Dibujo.__Dibujo(Nothing)
        dib.EsDxf = True
        dib.DxfCapa = "VIGAS"
        ' datosDxf is passed by reference and each call appends one entity. The second line starts
        ' where the first ends.
        Assert.True(dib.Linea(10.5, 20, 30, 40, Nothing, datosDxf))
        Assert.True(dib.Linea(30, 40, 50, 0, Nothing, datosDxf))
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrolin_prueba.dxf")
        ' The entity text alone is not a file: it is wrapped in an ENTITIES section and closed
        ' with EOF.
        IO.File.WriteAllText(archivo, Dibujo.DXF.OPEN_SECTION("ENTITIES") & datosDxf & Dibujo.DXF.CLOSE_SECTION() & Dibujo.DXF.EOF())

        Dim lineas As String() = IO.File.ReadAllLines(archivo)
        Assert.Equal(2, lineas.Count(Function(l) l = "LINE"))
        Assert.Equal("EOF", lineas.Last())
        ' Primera línea: X 10.5 con punto decimal, Y de pantalla negada (-20), capa VIGAS
        Dim i As Integer = Array.IndexOf(lineas, "LINE")
        ' The offsets assume each value line follows its group-code line: layer at +2, start X and
        ' Y at +4 and +6, and end X and Y at +10 and +12.
        Assert.Equal("VIGAS", lineas(i + 2))
        Assert.Equal("10.5", lineas(i + 4))
        Assert.Equal("-20", lineas(i + 6))
        Assert.Equal("30", lineas(i + 10))
        Assert.Equal("-40", lineas(i + 12))
    End Sub

    <Fact>
    Public Sub Bitmap_DibujaFigurasYRellena()
        ' The bitmap is cleared to white, so any pixel nothing was drawn on must still read White.
        Using bm As New Bitmap(100, 100), g As Graphics = Graphics.FromImage(bm)
            g.Clear(Color.White)
            Dim negro As New Pen(Color.Black, 1)
            ' A horizontal line at y 5 across the whole width, checked later at (50, 5).
            Assert.True(Dibujo.DibujaLinea(g, negro, 0, 5, 99, 5))
            Assert.True(Dibujo.DibujaFlecha(g, negro, 10, 90, 90, 90, 5))
            Assert.True(Dibujo.DibujaTexto(g, Brushes.Black, New Font(FontFamily.GenericSansSerif, 8), "Z", 80, 60))
            Assert.True(Dibujo.DibujaArco(g, negro, 60, 60, 20, 20, 0, 90))
            Assert.True(Dibujo.DibujaCirculo(g, negro, 30, 40, 15))
            ' Radius 0 is refused with False.
            Assert.False(Dibujo.DibujaCirculo(g, negro, 30, 40, 0))
            ' The fill starts at the circle's centre and the outline bounds it. (38, 45) is
            ' √(8²+5²) ≈ 9.4 from the centre, inside radius 15, so it turns red. (2, 40) is 28
            ' away and stays white.
            Dibujo.Relleno.UnsafeFloodFill(bm, 30, 40, Color.Red)

            Assert.Equal(Color.Black.ToArgb, bm.GetPixel(50, 5).ToArgb)
            Assert.Equal(Color.Red.ToArgb, bm.GetPixel(30, 40).ToArgb)
            Assert.Equal(Color.Red.ToArgb, bm.GetPixel(38, 45).ToArgb)
            Assert.Equal(Color.White.ToArgb, bm.GetPixel(2, 40).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Convertir_MilimetrosYUnidadesDeLaSuperficie()
        Using bm As New Bitmap(10, 10), g As Graphics = Graphics.FromImage(bm)
            g.PageUnit = GraphicsUnit.Pixel
            ' In pixels, 10 mm is 10/25.4 inch, multiplied by DpiX.
            Assert.Equal(10 * g.DpiX / 25.4, Dibujo.Convertir.mm_a_SD(10, g, False), 3)
            g.PageUnit = GraphicsUnit.Point
            ' A point is 1/72 inch, so 72 points is one inch, which is 25.4 mm.
            Assert.Equal(25.4, Dibujo.Convertir.SD_a_mm(g, 72, True), 3)
            g.PageUnit = GraphicsUnit.Document
            ' A Document unit is 1/300 inch, so 300 units is 25.4 mm.
            Assert.Equal(25.4, Dibujo.Convertir.SD_a_mm(g, 300, True), 3)
        End Using
    End Sub

    <Fact>
    Public Sub Vista_ProyectaCentraAmpliaYLocaliza()
        Dim v As New Dibujo.__Vista("Prueba", Dibujo.__Vista.TiposVista.AlzadoXZ)
        Dim pantalla As New RectangleF(0, 0, 800, 600)
        ' Mundo de 100 x 50: escala 8 menos un 20 % de borde = 6.4, centro (50, 25) en (400, 300)
        Assert.True(v.Centrar(pantalla, 0, 0, 100, 50))
        Assert.Equal(6.4, v.EscalaX, 6)
        Dim xs, ys As Single
        ' The XZ view uses X and Z, and the 7 given for Y plays no part: xs = 400 + (100 − 50) ×
        ' 6.4 = 720, and ys = 300 + (50 − 25) × 6.4 = 460.
        v.Tr_W3D_SCREEN(100, 7, 50, xs, ys)
        Assert.Equal(720.0F, xs, 2)
        Assert.Equal(460.0F, ys, 2)

        ' De pantalla a mundo
        Dim xw, zw As Single
        ' The reverse conversion sends the screen centre back to world (50, 25).
        Assert.True(v.Tr_SCREEN_W2D(400, 300, xw, zw))
        Assert.Equal(50.0F, xw, 3)
        Assert.Equal(25.0F, zw, 3)

        ' El zoom mantiene el punto bajo el puntero
        Assert.True(v.ZoomMas(New PointF(400, 300), 10))
        ' A step of 10 multiplies the scale by 1.1, so 6.4 becomes 7.04, and the same screen point
        ' still maps to X 50.
        Assert.Equal(6.4 * 1.1, v.EscalaX, 6)
        v.Tr_SCREEN_W2D(400, 300, xw, zw)
        Assert.Equal(50.0F, xw, 3)

        ' Puntero sobre un punto y sobre una línea
        v.Tr_W3D_SCREEN(0, 0, 0, xs, ys)
        ' The tolerance is 3 pixels: the offset (2, −2) is inside it, while 10 pixels to the side
        ' is not.
        Assert.True(v.PunteroSobrePunto(New PointF(xs + 2, ys - 2), 0, 0, 0, 3))
        Assert.False(v.PunteroSobrePunto(New PointF(xs + 10, ys), 0, 0, 0, 3))
        ' The segment from the origin to X 100 has constant Z, so it is a horizontal screen line.
        ' A pointer 20 to the right and 1 below lies within 3 pixels of it.
        Assert.True(v.PunteroSobreLinea(New PointF(xs + 20, ys + 1), 0, 0, 0, 100, 0, 0, 3))

        ' La vista isométrica proyecta Y
        Dim iso As New Dibujo.__Vista("Iso")
        ' The view type is changed after construction, and the projection follows the new type.
        iso.tipo = Dibujo.__Vista.TiposVista.Isometrica
        Dim x2, z2 As Single
        iso.Tr_W3D_W2D(0, 1, 0, x2, z2)
        ' A point on +Y alone lands at negative X and positive Z in the 2-D world coordinates.
        Assert.True(x2 < 0 AndAlso z2 > 0)
    End Sub

End Class
