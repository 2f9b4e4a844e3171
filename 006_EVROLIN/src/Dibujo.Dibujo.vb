' Draws with GDI+ through shared helpers: pens and brushes from colours, lines, rectangles,
' rounded rectangles, diamonds, circles, crosses, arrows, aligned text and images, plus nested
' classes for font measuring, unit conversion, colour text, DXF strings and a scanline flood fill.
' Most shape methods reduce their arguments to a corner and a size, then draw at once on the
' Graphics passed in, returning True, or False for sizes they reject. The line methods and
' DibujaRectanguloR store their end point in process-wide shared fields, so a relative line
' continues from whatever was drawn last. Option Compare Text makes string = and <>
' case-insensitive in this file.
Option Compare Text

Partial Public Class Dibujo

    ''' <summary>
    ''' Shared end point of the last line or rectangle drawn through this class. The relative
    ''' DibujaLineaR overloads that take no start point begin here. Being Shared, it is one value
    ''' for the whole process, not one per Graphics, so interleaved drawing on two surfaces shares
    ''' it.
    ''' </summary>
    Private Shared _SH_Ultima_X, _SH_Ultima_Y As Single

#Region " Pluma y brocha "

    ''' <summary>
    ''' Color.Empty returns Nothing so callers can treat an unset colour as "no pen". A grosor of 0
    ''' keeps the GDI+ default width of 1; any other value becomes the pen width. The caller owns
    ''' the returned pen and should dispose it.
    ''' </summary>
    Private Shared Function __DimePluma(ByVal colorPluma As Drawing.Color, Optional ByVal grosor As Single = 0) As Drawing.Pen
        If colorPluma.Equals(Drawing.Color.Empty) Then
            Return Nothing
        End If

        If grosor = 0 Then
            Return New Drawing.Pen(colorPluma)
        Else
            Return New Drawing.Pen(colorPluma, grosor)
        End If
    End Function

    ''' <summary>
    ''' An integer colour of 0 is read as "no pen" and returns Nothing. Any other value is unpacked
    ''' as ARGB by __DimeColor; for example -16776961 (&amp;HFF0000FF) gives an opaque blue pen.
    ''' </summary>
    Private Shared Function __DimePluma(ByVal iColor As Integer) As Drawing.Pen
        If Not iColor = 0 Then
            Return __DimePluma(__DimeColor(iColor))
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Same rule as __DimePluma: Color.Empty gives Nothing, any other colour a new SolidBrush that
    ''' the caller owns.
    ''' </summary>
    Private Shared Function __DimeBrocha(ByVal colorBrocha As Drawing.Color) As Drawing.Brush
        If colorBrocha.Equals(Drawing.Color.Empty) Then
            Return Nothing
        End If

        Return New Drawing.SolidBrush(colorBrocha)
    End Function

    ''' <summary>
    ''' 0 means "no brush" and returns Nothing; other values are unpacked as ARGB first.
    ''' </summary>
    Private Shared Function __DimeBrocha(ByVal iColor As Integer) As Drawing.Brush
        If Not iColor = 0 Then
            Return __DimeBrocha(__DimeColor(iColor))
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Color.FromArgb reads the integer as alpha in the top byte, then red, green and blue. So 0 is
    ''' fully transparent black, which is not the same value as Color.Empty.
    ''' </summary>
    Public Shared Function __DimeColor(ByVal iColor As Integer) As Drawing.Color
        __DimeColor = Drawing.Color.FromArgb(iColor)
    End Function

#End Region

    ''' <summary>
    ''' Double overload: each coordinate is narrowed to Single before the rectangle is built, so
    ''' very large or very precise values lose precision.
    ''' </summary>
    Public Shared Function CalcRectangleF(ByVal Xmin As Double, ByVal Ymin As Double,
        ByVal Xmax As Double, ByVal Ymax As Double, Optional ByVal comprobarMinMax As Boolean = True) As Drawing.RectangleF
        Return CalcRectangleF(CSng(Xmin), CSng(Ymin), CSng(Xmax), CSng(Ymax), comprobarMinMax)
    End Function

    ''' <summary>
    ''' Builds a RectangleF from two corners, with width Xmax - Xmin and height Ymax - Ymin. When
    ''' comprobarMinMax is False the corners are used as given, so a reversed pair gives a negative
    ''' size: (5, 0)-(2, 4) unchecked yields X 5, width -3, height 4.
    ''' </summary>
    Public Shared Function CalcRectangleF(ByVal Xmin As Single, ByVal Ymin As Single,
        ByVal Xmax As Single, ByVal Ymax As Single, Optional ByVal comprobarMinMax As Boolean = True) As Drawing.RectangleF
        Dim Rectangle As Drawing.RectangleF

        If comprobarMinMax Then
            If Xmax < Xmin Then Datos.Swap(Xmax, Xmin)
            If Ymax < Ymin Then Datos.Swap(Ymax, Ymin)
        End If

        Rectangle = New Drawing.RectangleF(Xmin, Ymin, Xmax - Xmin, Ymax - Ymin)

        Return Rectangle
    End Function

#Region " Imágenes "

    ''' <summary>
    ''' Returns False and draws nothing when the file does not exist. Otherwise the decoded image is
    ''' drawn with its top-left at (X, Y) and disposed at once, so nothing is cached between calls.
    ''' </summary>
    Public Shared Function DibujaImagen(ByRef SD As Drawing.Graphics,
        ByVal X As Single, ByVal Y As Single, ByVal rutaArchivoImagen As String) As Boolean
        If Not IO.File.Exists(rutaArchivoImagen) Then Return False

        Dim Imagen As Drawing.Image

        Try
            ' Las imágenes cargadas con Drawing.Image.FromFile mantienen bloqueada la imagen
            ' si se modifica se produce una excepción
            Dim ImageConverter As New Drawing.ImageConverter
            ' The file is read completely into a byte array and decoded from memory.
            Imagen = DirectCast(ImageConverter.ConvertFrom(IO.File.ReadAllBytes(rutaArchivoImagen)), Drawing.Image)
        Catch ex As Exception
            ' Si el archivo no fuese de imagen válido, entonces la carga falla con excepción
            Imagen = New Drawing.Bitmap(rutaArchivoImagen)
        End Try
        ' This overload of DrawImage uses the image's physical size, meaning its pixel size
        ' converted through its own resolution into the surface's units.
        SD.DrawImage(Imagen, X, Y)
        Imagen.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Draws an image the caller owns at its natural size. It is not disposed here.
    ''' </summary>
    Public Shared Function DibujaImagen(ByRef SD As Drawing.Graphics,
        ByVal X As Single, ByVal Y As Single, ByVal imagen As Drawing.Image) As Boolean
        SD.DrawImage(imagen, X, Y)
        Return True
    End Function

    ''' <summary>
    ''' Takes two opposite corners in any order and stretches the file's image to fill the box
    ''' between them. For (30, 40)-(10, 10) the image goes at (10, 10) with size 20 by 30. The
    ''' aspect ratio is not kept.
    ''' </summary>
    Public Shared Function DibujaImagen(ByRef SD As Drawing.Graphics,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal rutaArchivoImagen As String) As Boolean

        If X2 < X1 Then Datos.Swap(X1, X2)
        If Y2 < Y1 Then Datos.Swap(Y1, Y2)
        Return DibujaImagenR(SD, X1, Y1, X2 - X1, Y2 - Y1, rutaArchivoImagen, False)
    End Function

    ''' <summary>
    ''' Same corner handling as the file overload, for an image that stays owned by the caller.
    ''' </summary>
    Public Shared Function DibujaImagen(ByRef SD As Drawing.Graphics,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal imagen As Drawing.Image) As Boolean

        If X2 < X1 Then Datos.Swap(X1, X2)
        If Y2 < Y1 Then Datos.Swap(Y1, Y2)
        Return DibujaImagenR(SD, X1, Y1, X2 - X1, Y2 - Y1, imagen, False)

    End Function

    ''' <summary>
    ''' Loads an image fully into memory and returns it, or returns Nothing if the path does not
    ''' exist. The caller owns the result and must dispose it.
    ''' </summary>
    Public Shared Function DimeImagen(ByVal rutaArchivoImagen As String) As Drawing.Image

        ' A Static local in a Shared method is created on the first call and reused by every later
        ' call.
        Static ImageConverter As New Drawing.ImageConverter
        If Not IO.File.Exists(rutaArchivoImagen) Then Return Nothing

        Dim imagen As Drawing.Image = Nothing

        Try
            ' Las imágenes cargadas con Drawing.Image.FromFile mantienen bloqueada la imagen
            ' si se modifica se produce una excepción
            imagen = DirectCast(ImageConverter.ConvertFrom(IO.File.ReadAllBytes(rutaArchivoImagen)),
                                    Drawing.Image)
        Catch ex As Exception
            ' Si el archivo no fuese de imagen válido, entonces la carga falla con excepción
            imagen = New Drawing.Bitmap(rutaArchivoImagen)
        End Try

        Return imagen
    End Function

    ''' <summary>
    ''' Loads the file through DimeImagen and draws it into the box. The Finally block disposes the
    ''' loaded image, also on the early False returns. Any exception is rethrown wrapped in a new
    ''' one with the message "DibujaImagenR", keeping the original as the inner exception.
    ''' </summary>
    Public Shared Function DibujaImagenR(ByRef SD As Drawing.Graphics,
        ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single,
        ByVal rutaArchivoImagen As String, Optional ByVal mantenerProporciones As Boolean = False) As Boolean

        Dim imagen As Drawing.Image = Nothing

        Try
            If IO.File.Exists(rutaArchivoImagen) Then
                imagen = DimeImagen(rutaArchivoImagen)

                ' DimeImagen returns Nothing only for a missing file, and that case is already
                ' excluded by the surrounding check.
                If imagen Is Nothing Then Return False
                If Not DibujaImagenR(SD, X, Y, ancho, alto, imagen, mantenerProporciones) Then Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("DibujaImagenR", ex)
        Finally
            If imagen IsNot Nothing Then
                imagen.Dispose()
                imagen = Nothing
            End If
        End Try

        Return True

    End Function

    ''' <summary>
    ''' With mantenerProporciones False the image is stretched to exactly ancho by alto. With True
    ''' it is first resampled by RedimensionaImagen to fit inside the box with its aspect ratio
    ''' kept, then drawn at that new size from (X, Y). Any spare space is therefore left on the
    ''' right or at the bottom, not shared around the image.
    ''' </summary>
    Public Shared Function DibujaImagenR(ByRef SD As Drawing.Graphics,
        ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single,
        ByVal imagen As Drawing.Image, Optional ByVal mantenerProporciones As Boolean = False) As Boolean
        If mantenerProporciones Then
            ' CInt rounds the box to whole pixels. The temporary bitmap is released by Using once
            ' it has been drawn.
            Using redimensionada As Drawing.Image = RedimensionaImagen(imagen, New Drawing.Size(CInt(ancho), CInt(alto)), True)
                SD.DrawImage(redimensionada, X, Y, CSng(redimensionada.Width), CSng(redimensionada.Height))
            End Using
        Else
            ' Stretching path: the caller's image is drawn into the box and is not disposed here.
            SD.DrawImage(imagen, X, Y, ancho, alto)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Convenience overload that packs the width and height into a Size. Its default keeps
    ''' proportions.
    ''' </summary>
    Public Shared Function RedimensionaImagen(ByVal imagen As Drawing.Image,
                                              ByVal ancho As Integer, ByVal alto As Integer,
                                              Optional ByVal mantenerProporciones As Boolean = True) As Drawing.Image
        Dim nuevoTamaño As New Drawing.Size
        nuevoTamaño.Width = ancho
        nuevoTamaño.Height = alto
        Return RedimensionaImagen(imagen, nuevoTamaño, mantenerProporciones)
    End Function

    ''' <summary>
    ''' Returns the largest size with the image's aspect ratio that fits inside tamaObjeto. The side
    ''' that is relatively wider is pinned to the target and the other side is scaled. Example:
    ''' image 200 x 100 into 50 x 50 has ratios 2 &gt; 1, so the width is 50 and the height is 100 *
    ''' 50 / 200 = 25. A non-positive dimension on either input gives 0 x 0. The scaled side passes
    ''' through CInt, so it is rounded to a whole number even in this SizeF version.
    ''' </summary>
    Public Shared Function SizeFProporcional(ByVal tamaImagen As Drawing.SizeF, ByVal tamaObjeto As Drawing.SizeF) As Drawing.SizeF
        If tamaImagen.Height <= 0 OrElse tamaImagen.Width <= 0 Then Return New Drawing.SizeF(0, 0)
        If tamaObjeto.Height <= 0 OrElse tamaObjeto.Width <= 0 Then Return New Drawing.SizeF(0, 0)
        Dim nuevoAncho, nuevoAlto As Single
        Dim ratioObjeto As Double = tamaObjeto.Width / tamaObjeto.Height
        Dim ratioImagen As Double = tamaImagen.Width / tamaImagen.Height
        If ratioImagen > ratioObjeto Then
            nuevoAncho = tamaObjeto.Width
            nuevoAlto = CInt(tamaImagen.Height * tamaObjeto.Width / tamaImagen.Width)
        Else
            nuevoAlto = tamaObjeto.Height
            nuevoAncho = CInt(tamaImagen.Width * tamaObjeto.Height / tamaImagen.Height)
        End If
        Return New Drawing.SizeF(nuevoAncho, nuevoAlto)
    End Function

    ''' <summary>
    ''' Integer twin of SizeFProporcional with the same rules. When both aspect ratios are equal,
    ''' the Else branch pins the height.
    ''' </summary>
    Public Shared Function SizeProporcional(ByVal tamaImagen As Drawing.Size, ByVal tamaObjeto As Drawing.Size) As Drawing.Size
        If tamaImagen.Height <= 0 OrElse tamaImagen.Width <= 0 Then Return New Drawing.Size(0, 0)
        If tamaObjeto.Height <= 0 OrElse tamaObjeto.Width <= 0 Then Return New Drawing.Size(0, 0)
        Dim nuevoAncho, nuevoAlto As Integer
        Dim ratioObjeto As Double = tamaObjeto.Width / tamaObjeto.Height
        Dim ratioImagen As Double = tamaImagen.Width / tamaImagen.Height
        If ratioImagen > ratioObjeto Then
            nuevoAncho = tamaObjeto.Width
            nuevoAlto = CInt(tamaImagen.Height * tamaObjeto.Width / tamaImagen.Width)
        Else
            nuevoAlto = tamaObjeto.Height
            nuevoAncho = CInt(tamaImagen.Width * tamaObjeto.Height / tamaImagen.Height)
        End If
        Return New Drawing.Size(nuevoAncho, nuevoAlto)
    End Function

    ''' <summary>
    ''' Returns a new bitmap that the caller owns. When proportions are kept, the smaller of the two
    ''' scale factors is used so the result fits inside tamano: 400 x 200 into 100 x 100 gives
    ''' ratioX 0.25 and ratioY 0.5, so the ratio is 0.25 and the result is 100 x 50. Without
    ''' proportions the exact target size is used and the image is stretched.
    ''' </summary>
    Public Shared Function RedimensionaImagen(ByVal imagen As Drawing.Image,
                                              ByVal tamano As Drawing.Size,
                                              Optional ByVal mantenerProporciones As Boolean = True) As Drawing.Image
        Dim nuevoAncho, nuevoAlto As Integer
        If mantenerProporciones Then
            Dim ancho, alto As Integer
            ancho = imagen.Width
            alto = imagen.Height
            Dim ratioX As Single = CSng(tamano.Width) / CSng(ancho)
            Dim ratioY As Single = CSng(tamano.Height) / CSng(alto)
            ' Using the smaller factor keeps both sides within their limits; one side meets its
            ' limit and the other falls short.
            Dim ratio As Single = Math.Min(ratioX, ratioY)
            nuevoAncho = CInt(ancho * ratio)
            nuevoAlto = CInt(alto * ratio)
        Else
            nuevoAncho = tamano.Width
            nuevoAlto = tamano.Height
        End If
        ' A new Bitmap made from only a width and a height uses the default 32bpp ARGB format,
        ' whatever format the source had.
        Dim nuevaImagen As New Drawing.Bitmap(nuevoAncho, nuevoAlto)
        Using grafica As Drawing.Graphics = Drawing.Graphics.FromImage(nuevaImagen)
            ' Bicubic interpolation gives smoother results than the default when scaling, at the
            ' cost of speed.
            grafica.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            grafica.DrawImage(imagen, 0, 0, nuevoAncho, nuevoAlto)
        End Using
        Return nuevaImagen
    End Function

#End Region

#Region " Relleno de polígono con degradados "
    ''' <summary> La última versión de .Net cuenta con una función que facilita la creación
    ''' de degradados. https://msdn.microsoft.com/en-us/library/system.drawing.drawing2d.lineargradientbrush(v=vs.110).aspx
    '''  </summary>
    Public Shared Function RellenaEfectoGradiente(ByVal SD As Drawing.Graphics, ByVal rectangulo As Drawing.RectangleF,
            ByVal color1 As Drawing.Color, ByVal color2 As Drawing.Color, ByVal modoGradiente As Drawing.Drawing2D.LinearGradientMode,
            Optional ByVal texto As String = "", Optional ByVal Xtexto As Single = 0, Optional ByVal Ytexto As Single = 0,
            Optional ByVal fuente As Drawing.Font = Nothing, Optional ByVal brochaTexto As Drawing.Brush = Nothing) As Boolean
        ' Crear degradado de rotate:=180
        ' https://msdn.microsoft.com/en-us/library/system.drawing.drawing2d.lineargradientbrush(v=vs.110).aspx

        If rectangulo.Width = 0 Then
            ' A zero width is taken to mean the whole visible area: the current clip bounds
            ' replace the rectangle.
            rectangulo = SD.ClipBounds
        End If

        ' Both transforms are prepended, so a point (x, y) is drawn at (2X + w - x, 2Y + h - y),
        ' where X and Y are the rectangle's corner. The rectangle is therefore painted in place,
        ' mirrored on both axes. The gradient and the
        ' optional text below are both drawn under this transform.
        SD.RotateTransform(180)
        SD.TranslateTransform(-(2 * rectangulo.X + rectangulo.Width), -(2 * rectangulo.Y + rectangulo.Height))

        Dim mydégradé As Drawing.Drawing2D.LinearGradientBrush

        ' The gradient runs across rectangulo in the direction set by modoGradiente. Because of
        ' the mirroring transform its colours appear reversed on screen; for example, a Horizontal
        ' gradient shows color2 on the left and color1 on the right.
        mydégradé = New Drawing.Drawing2D.LinearGradientBrush(rectangulo, color1, color2, modoGradiente)
        SD.FillRectangle(mydégradé, rectangulo)
        mydégradé.Dispose()

        ' texto
        If texto <> "" Then

            ' Records whether the font was created here, so only that font is disposed and a
            ' caller's font is left alone. The default Brown brush is a system brush and is never
            ' disposed.
            Dim fuenteCreada As Boolean = fuente Is Nothing
            If fuenteCreada Then
                fuente = New Drawing.Font("Arial Black", 25)
            End If
            If brochaTexto Is Nothing Then brochaTexto = Drawing.Brushes.Brown
            ' Xtexto and Ytexto are in the same mirrored coordinates as the rectangle. The mapping
            ' is a point reflection about the rectangle's centre, so the text appears rotated by
            ' 180 degrees about that centre.
            DibujaTextoVertical(SD, brochaTexto, fuente, texto, Xtexto, Ytexto)
            If fuenteCreada Then fuente.Dispose()
        End If

        ' These two calls undo the pair above, leaving SD's transform as it was on entry so later
        ' drawing is not affected. An exception raised in between would skip them and leave the
        ' surface transformed.
        SD.TranslateTransform(2 * rectangulo.X + rectangulo.Width, 2 * rectangulo.Y + rectangulo.Height)
        SD.RotateTransform(-180)

        Return True
    End Function

#End Region

#Region " Metodos básicos "

    ''' <summary>
    ''' Wraps DibujaTexto with a StringFormat so the string runs top to bottom. The format is
    ''' disposed on return, and respIncrementoY receives the font's line height.
    ''' </summary>
    Public Shared Function DibujaTextoVertical(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush, ByRef fuente As Drawing.Font,
    ByVal texto As String, ByVal X As Single, ByVal Y As Single,
    Optional ByRef respIncrementoY As Single = 0) As Boolean
        Using FC As New Drawing.StringFormat
            ' DirectionVertical turns each line of text 90 degrees.
            FC.FormatFlags = Drawing.StringFormatFlags.DirectionVertical
            Return DibujaTexto(SD, brocha, fuente, texto, X, Y, FC, respIncrementoY)
        End Using
    End Function

    ''' <summary>
    ''' Draws a string with its layout origin at (X, Y). The font's line spacing for SD comes back
    ''' in respIncrementoY so callers can step Y to the next line.
    ''' </summary>
    Public Shared Function DibujaTexto(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush, ByRef fuente As Drawing.Font,
        ByVal texto As String, ByVal X As Single, ByVal Y As Single, Optional ByVal formato As Drawing.StringFormat = Nothing,
        Optional ByRef respIncrementoY As Single = 0) As Boolean
        ' libgdiplus (Mono) pone el texto en unidades del dispositivo sin atender a PageUnit: en milímetros la posición
        ' pasa a píxeles, o a puntos en la impresora (PostScript, sin zona visible), donde además el cuerpo sale 96/72 mayor
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso SD.PageUnit = Drawing.GraphicsUnit.Millimeter Then
            ' An empty visible clip is taken as the printer case. Worked numbers: on a 96 DPI
            ' screen, k = 96 / 25.4 ≈ 3.78, so X = 10 mm is drawn at 37.8 device units with f = 1.
            ' On the printer, k = 72 / 25.4 ≈ 2.83 and f = 0.75 shrinks the font by 72/96, while
            ' dividing the position by f cancels that shrink so the point still lands at X * k.
            Dim ps As Boolean = SD.VisibleClipBounds.IsEmpty
            Dim k As Single = If(ps, 72.0F, SD.DpiX) / 25.4F, f As Single = If(ps, 0.75F, 1.0F)
            ' Save and Restore bracket the temporary scale, so the caller's transform is unchanged
            ' afterwards.
            Dim estado = SD.Save()
            SD.ScaleTransform(f, f)
            SD.DrawString(texto, fuente, brocha, X * k / f, Y * k / f, formato)
            SD.Restore(estado)
        Else
            SD.DrawString(texto, fuente, brocha, X, Y, formato)
        End If
        ' Font.GetHeight(Graphics) returns the line spacing in SD's current page unit, the amount
        ' a caller adds to Y for the next line.
        respIncrementoY = fuente.GetHeight(SD)
        Return True
    End Function

    ''' <summary>
    ''' Relative line from the shared last end point. It continues the chain left by the previous
    ''' DibujaLinea, DibujaLineaR or DibujaRectanguloR call from anywhere in the process.
    ''' </summary>
    Public Shared Function DibujaLineaR(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal incX As Single, ByVal incY As Single) As Boolean
        Return DibujaLineaR(SD, pluma, _SH_Ultima_X, _SH_Ultima_Y, incX, incY)
    End Function

    ''' <summary>
    ''' Double form of the relative line from the shared end point; the increments are narrowed to
    ''' Single.
    ''' </summary>
    Public Shared Function DibujaLineaR(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal incX As Double, ByVal incY As Double) As Boolean
        Return DibujaLineaR(SD, pluma, _SH_Ultima_X, _SH_Ultima_Y, CSng(incX), CSng(incY))
    End Function

    ''' <summary>
    ''' Starts at (X1, Y1) and ends at the start plus the increments. That end then becomes the
    ''' shared end point, so the short overloads continue from there.
    ''' </summary>
    Public Shared Function DibujaLineaR(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal incX As Double, ByVal incY As Double) As Boolean
        Return DibujaLinea(SD, pluma, CSng(X1), CSng(Y1), CSng(X1 + incX), CSng(Y1 + incY))
    End Function

    Public Shared Function DibujaLineaR(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal incX As Single, ByVal incY As Single) As Boolean
        ' Example: from (10, 5) with increments (3, -2) the line ends at (13, 3).
        Return DibujaLinea(SD, pluma, X1, Y1, X1 + incX, Y1 + incY)
    End Function

    Public Shared Function DibujaLinea(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double) As Boolean
        Return DibujaLinea(SD, pluma, CSng(X1), CSng(Y1), CSng(X2), CSng(Y2))
    End Function

    ''' <summary>
    ''' The DibujaLinea and DibujaLineaR overloads all end here. Recording X2 and Y2 after the draw
    ''' is what lets the next relative call start where this line stopped.
    ''' </summary>
    Public Shared Function DibujaLinea(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single) As Boolean
        SD.DrawLine(pluma, X1, Y1, X2, Y2)
        _SH_Ultima_X = X2
        _SH_Ultima_Y = Y2
        Return True
    End Function

#End Region

#Region " Logo "

    ''' <summary>
    ''' Draws a fixed outline made of three closed polylines, scaled so the figure is escala wide:
    ''' unidad = escala / 27, and the outer shape spans 27 by 17 units from (XO, ZO). The first call
    ''' of each group takes an absolute start and the rest are relative steps from the shared end
    ''' point, so the calls must keep this order. A Nothing pen is replaced with black; because
    ''' pluma is ByRef, the caller's variable receives Pens.Black too.
    ''' </summary>
    Public Shared Function DibujaLogoStr(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal XO As Single, ByVal ZO As Single, ByVal escala As Single) As Boolean
        ' Dibuja el logo en las coordenadas indicadas
        Dim unidad As Single = escala / 27
        If pluma Is Nothing Then pluma = Drawing.Pens.Black
        DibujaLineaR(SD, pluma, XO, ZO, 27 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, 1 * unidad)
        DibujaLineaR(SD, pluma, -8 * unidad, 1 * unidad)
        DibujaLineaR(SD, pluma, -4.5 * unidad, 2 * unidad)
        DibujaLineaR(SD, pluma, 0, 8 * unidad)
        DibujaLineaR(SD, pluma, 0.5 * unidad, 1 * unidad)
        DibujaLineaR(SD, pluma, 0, 4 * unidad)
        DibujaLineaR(SD, pluma, -3 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -4 * unidad)
        DibujaLineaR(SD, pluma, 0.5 * unidad, -1 * unidad)
        DibujaLineaR(SD, pluma, 0, -8 * unidad)
        DibujaLineaR(SD, pluma, -4.5 * unidad, -2 * unidad)
        DibujaLineaR(SD, pluma, -8 * unidad, -1 * unidad)
        DibujaLineaR(SD, pluma, 0, -1 * unidad)

        ' Second closed outline. It starts 2 units right of and 3 units below the origin and
        ' returns to that start after 17 steps, staying between 0 and 11 units across.
        DibujaLineaR(SD, pluma, XO + 2 * unidad, ZO + 3 * unidad, 5 * unidad, 0)
        DibujaLineaR(SD, pluma, 4 * unidad, 2 * unidad)
        DibujaLineaR(SD, pluma, 0, 2 * unidad)
        DibujaLineaR(SD, pluma, -7 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, 1 * unidad)
        DibujaLineaR(SD, pluma, 5 * unidad, 0)
        DibujaLineaR(SD, pluma, 2 * unidad, 2 * unidad)
        DibujaLineaR(SD, pluma, 0, 5 * unidad)
        DibujaLineaR(SD, pluma, -2 * unidad, 2 * unidad)
        DibujaLineaR(SD, pluma, -9 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -4 * unidad)
        DibujaLineaR(SD, pluma, 7 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -1 * unidad)
        DibujaLineaR(SD, pluma, -5 * unidad, 0)
        DibujaLineaR(SD, pluma, -2 * unidad, -2 * unidad)
        DibujaLineaR(SD, pluma, 0, -5 * unidad)
        DibujaLineaR(SD, pluma, 2 * unidad, -2 * unidad)


        ' Third closed outline. It starts at 20 across and 3 down and returns there after 16
        ' steps, reaching the right edge at 27 units, inside the outer shape's width.
        DibujaLineaR(SD, pluma, XO + 20 * unidad, ZO + 3 * unidad, 3 * unidad, 0)
        DibujaLineaR(SD, pluma, 4 * unidad, 3 * unidad)
        DibujaLineaR(SD, pluma, 0, 3 * unidad)
        DibujaLineaR(SD, pluma, -3 * unidad, 3 * unidad)
        DibujaLineaR(SD, pluma, 3 * unidad, 4 * unidad)
        DibujaLineaR(SD, pluma, 0, 1 * unidad)
        DibujaLineaR(SD, pluma, -4 * unidad, 0)
        DibujaLineaR(SD, pluma, -3 * unidad, -5 * unidad)
        DibujaLineaR(SD, pluma, 0, 5 * unidad)
        DibujaLineaR(SD, pluma, -4 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -9 * unidad)
        DibujaLineaR(SD, pluma, 7 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -1 * unidad)
        DibujaLineaR(SD, pluma, -7 * unidad, 0)
        DibujaLineaR(SD, pluma, 0, -2 * unidad)
        DibujaLineaR(SD, pluma, 4 * unidad, -2 * unidad)

        Return True
    End Function

#End Region

#Region " Rectángulos "

    ''' <summary>
    ''' Double form: narrows to Single and uses the corner-ordering overload, without fill.
    ''' </summary>
    Public Shared Function DibujaRectangulo(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double) As Boolean
        Return DibujaRectangulo(SD, pluma, CSng(X1), CSng(Y1), CSng(X2), CSng(Y2))
    End Function

    ''' <summary>
    ''' Draws a rectangle from two corners given in any order. For example (10, 8)-(4, 2) becomes X
    ''' 4, Y 2, width 6, height 6. The fill happens only when rellenar is True and a brush is given.
    ''' </summary>
    Public Shared Function DibujaRectangulo(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
        If X2 < X1 Then
            Dim X As Single = X2
            X2 = X1
            X1 = X
        End If
        If Y2 < Y1 Then
            Dim Y As Single = Y2
            Y2 = Y1
            Y1 = Y
        End If
        Return DibujaRectanguloR(SD, pluma, X1, Y1, X2 - X1, Y2 - Y1, rellenar, brocha)
    End Function

    ''' <summary>
    ''' Square centred on (Xcentro, Ycentro). A side of 10 at (50, 50) gives a top-left corner of
    ''' (45, 45).
    ''' </summary>
    Public Shared Function DibujaCuadrado(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen, ByVal Xcentro As Single,
        ByVal Ycentro As Single, ByVal longitudLado As Single, Optional ByVal rellenar As Boolean = False,
                Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
        Dim semilado As Single = longitudLado / 2
        Return DibujaRectanguloR(SD, pluma, Xcentro - semilado, Ycentro - semilado, longitudLado, longitudLado, rellenar, brocha)
    End Function

    ''' <summary>
    ''' Fills first and then strokes, so the border is drawn over the fill. The bottom-right corner
    ''' is recorded as the shared end point, so a following relative DibujaLineaR starts there.
    ''' Width and height reach GDI+ unchanged; ordering the corners is left to DibujaRectangulo.
    ''' </summary>
    Public Shared Function DibujaRectanguloR(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal X As Single, ByVal Y As Single, ByVal Ancho As Single, ByVal Alto As Single, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
        _SH_Ultima_X = X + Ancho
        _SH_Ultima_Y = Y + Alto
        ' A fill request without a brush is silently dropped, and only the outline is drawn.
        If rellenar AndAlso brocha IsNot Nothing Then
            SD.FillRectangle(brocha, X, Y, Ancho, Alto)
        End If
        SD.DrawRectangle(pluma, X, Y, Ancho, Alto)
        Return True
    End Function

    ''' <summary>
    ''' Corner form of the rounded rectangle. It converts to X, Y, width and height without
    ''' reordering, so X2 and Y2 must be the larger corner. All other arguments pass straight
    ''' through.
    ''' </summary>
    Public Shared Function DibujaRectangulo_EsquinasRedondeadas(ByRef SD As Drawing.Graphics, ByRef plumaBorde As Drawing.Pen,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
        ByVal radio As Single, Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing,
        Optional ByRef brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
        Optional ByVal radio1 As Single = -1, Optional ByVal radio2 As Single = -1,
        Optional ByVal radio3 As Single = -1, Optional ByVal radio4 As Single = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
        Dim Ancho As Single = X2 - X1
        Dim Alto As Single = Y2 - Y1

        Return DibujaRectanguloR_EsquinasRedondeadas(SD, plumaBorde, X1, Y1, Ancho, Alto,
            radio, texto, fuente, brochaTexto, alineacion,
            radio1, radio2, radio3, radio4, paddingGrosor, rellenar, brochaRelleno)

    End Function

    ''' <summary>
    ''' Corner form of DibujaRomboR; the corners are not reordered.
    ''' </summary>
    Public Shared Function DibujaRombo(ByRef SD As Drawing.Graphics, ByRef plumaBorde As Drawing.Pen,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
        Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing,
        Optional ByRef brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

        Return DibujaRomboR(SD, plumaBorde, X1, Y1, X2 - X1, Y2 - Y1, texto, fuente, brochaTexto, alineacion,
                            paddingGrosor, rellenar, brochaRelleno)
    End Function

    ''' <summary>
    ''' Diamond whose vertices are the midpoints of the four sides of the box. The fill is drawn
    ''' before the outline, and any text is then placed in the box, possibly inset, with the
    ''' border's brush as the fallback colour.
    ''' </summary>
    Public Shared Function DibujaRomboR(ByRef SD As Drawing.Graphics, ByRef plumaBorde As Drawing.Pen,
        ByVal X As Single, ByVal Y As Single, ByVal Ancho As Single, ByVal Alto As Single,
        Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing,
        Optional ByRef brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

        ' Insets the box by half the pen width on each side so the stroke stays inside it. A
        ' 2-unit pen turns X 0, width 20 into X 1, width 18.
        If paddingGrosor Then
            Dim g As Single = plumaBorde.Width
            X += g / 2
            Y += g / 2
            Ancho -= g
            Alto -= g
        End If
        ' Top, right, bottom and left midpoints in that order. DrawPolygon closes the outline from
        ' the left point back to the top.
        Dim PuntosRombo As Drawing.PointF() = {New Drawing.PointF(X + Ancho / 2, Y),
                                               New Drawing.PointF(X + Ancho, Y + Alto / 2),
                                               New Drawing.PointF(X + Ancho / 2, Y + Alto),
                                               New Drawing.PointF(X, Y + Alto / 2)}

        If rellenar And brochaRelleno IsNot Nothing Then SD.FillPolygon(brochaRelleno, PuntosRombo)
        SD.DrawPolygon(plumaBorde, PuntosRombo)
        ' Text is laid out in the diamond's bounding box, not in the diamond itself, so corner
        ' alignments can place it outside the outline.
        DibujaTextoR(SD, X, Y, Ancho, Alto, texto, fuente, brochaTexto, alineacion, plumaBorde)

        Return True
    End Function

    ''' <summary>
    ''' Places a single string, without wrapping, inside a box according to alineacion. Horizontally
    ''' it is centred, 12 units in from the left, or 12 in from the right. Vertically it is centred,
    ''' 4 units up from the bottom, or 4 down from the top. Example: box X 0, width 100, text 40
    ''' wide and centre alignment give XTexto 30. Empty text draws nothing but still returns True.
    ''' </summary>
    Public Shared Function DibujaTextoR(ByRef SD As Drawing.Graphics,
    ByVal X As Single, ByVal Y As Single, ByVal Ancho As Single, ByVal Alto As Single,
    ByVal texto As String, Optional ByRef fuente As Drawing.Font = Nothing, Optional ByRef brochaTexto As Drawing.Brush = Nothing,
        Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
    Optional ByVal plumaBorde As Drawing.Pen = Nothing) As Boolean
        If texto <> "" Then

            ' fuente and brochaTexto are ByRef, so a default created here is written back into the
            ' caller's variable, which reuses it afterwards.
            If fuente Is Nothing Then
                Try
                    fuente = New Drawing.Font("Century Gothics", 8)
                Catch ex As Exception
                    fuente = New Drawing.Font("Arial", 8)
                End Try
            End If

            ' Tamaño del texto
            Dim AnchoTexto, AltoTexto As Single
            Dim XTexto, YTexto As Single
            ' Width and height come from SD's page units, so the padding constants 12 and 4 are in
            ' those units as well.
            AnchoTexto = SD.MeasureString(texto, fuente).Width
            AltoTexto = SD.MeasureString(texto, fuente).Height

            Select Case alineacion
                Case Drawing.ContentAlignment.TopCenter,
                     Drawing.ContentAlignment.MiddleCenter,
                     Drawing.ContentAlignment.BottomCenter
                    ' Centring splits the spare width equally: (Ancho - AnchoTexto) / 2 on each
                    ' side.
                    XTexto = X + ((Ancho - AnchoTexto) / 2)
                Case Drawing.ContentAlignment.TopLeft,
                     Drawing.ContentAlignment.MiddleLeft,
                     Drawing.ContentAlignment.BottomLeft
                    XTexto = X + 12
                ' Case Else covers the three Right alignments.
                Case Else
                    XTexto = X + Ancho - 12 - AnchoTexto
            End Select

            Select Case alineacion
                Case Drawing.ContentAlignment.MiddleLeft,
                     Drawing.ContentAlignment.MiddleCenter,
                     Drawing.ContentAlignment.MiddleRight
                    YTexto = Y + ((Alto - AltoTexto) / 2)
                Case Drawing.ContentAlignment.BottomLeft,
                     Drawing.ContentAlignment.BottomCenter,
                     Drawing.ContentAlignment.BottomRight
                    YTexto = Y + Alto - 4 - AltoTexto
                ' Case Else covers the three Top alignments.
                Case Else
                    YTexto = Y + 4
            End Select

            ' Without an explicit brush the text takes the border pen's brush, so it matches the
            ' outline colour; if there is no border pen either, it is black.
            If brochaTexto Is Nothing Then
                If plumaBorde IsNot Nothing Then
                    brochaTexto = plumaBorde.Brush
                Else
                    brochaTexto = Drawing.Brushes.Black
                End If
            End If
            SD.DrawString(texto, fuente, brochaTexto, XTexto, YTexto)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rounded rectangle with one radius per corner: radio1 is top-left, radio2 top-right, radio3
    ''' bottom-right and radio4 bottom-left, each falling back to radio when negative. Any exception
    ''' inside returns False instead of propagating, and the exception is not kept.
    ''' </summary>
    Public Shared Function DibujaRectanguloR_EsquinasRedondeadas(ByRef SD As Drawing.Graphics, ByRef plumaBorde As Drawing.Pen,
        ByVal X As Single, ByVal Y As Single, ByVal Ancho As Single, ByVal Alto As Single,
        ByVal radio As Single, Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing,
        Optional ByRef brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
        Optional ByVal radio1 As Single = -1, Optional ByVal radio2 As Single = -1,
        Optional ByVal radio3 As Single = -1, Optional ByVal radio4 As Single = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
        Try

            ' -1 marks a corner radius as not given; 0 is a valid value and gives a square corner.
            If radio1 < 0 Then radio1 = radio
            If radio2 < 0 Then radio2 = radio
            If radio3 < 0 Then radio3 = radio
            If radio4 < 0 Then radio4 = radio

            ' Insetting by half the pen width keeps the stroke inside the box. The radii shrink by
            ' the same amount, clamped at 0, so each corner curve keeps its centre. Example: a
            ' 4-unit pen turns radius 6 into radius 4.
            If paddingGrosor Then
                Dim g As Single = plumaBorde.Width
                X += g / 2
                Y += g / 2
                Ancho -= g
                Alto -= g
                radio1 -= g / 2 : radio1 = Math.Max(0, radio1)
                radio2 -= g / 2 : radio2 = Math.Max(0, radio2)
                radio3 -= g / 2 : radio3 = Math.Max(0, radio3)
                radio4 -= g / 2 : radio4 = Math.Max(0, radio4)
            End If

            ' The fill is built from pieces rather than a path: four corner discs, a central
            ' rectangle inset by the largest adjacent radii, and four edge strips between the
            ' corners.
            If rellenar And (brochaRelleno IsNot Nothing) Then
                ' Go by the corners each margin uses: margenB takes the right-hand corners
                ' (radio2, radio3), margenR the bottom ones (radio4, radio3), margenL the left
                ' ones and margenT the top ones.
                Dim margenB As Single = Math.Max(radio2, radio3)        ' Margen Derecho
                Dim margenL As Single = Math.Max(radio1, radio4)        ' Margen Izquierdo
                Dim margenT As Single = Math.Max(radio1, radio2)        ' Margen Superior
                Dim margenR As Single = Math.Max(radio4, radio3)        ' Margen Inferior
                ' 1º Esquinas
                ' Superior izquierda
                SD.FillEllipse(brochaRelleno, X, Y, radio1 * 2, radio1 * 2)
                ' Superior derecha
                SD.FillEllipse(brochaRelleno, X + Ancho - (radio2 * 2), Y, radio2 * 2, radio2 * 2)
                ' Inferior derecha
                SD.FillEllipse(brochaRelleno, X + Ancho - (radio3 * 2), Y + Alto - (radio3 * 2), radio3 * 2, radio3 * 2)
                ' Inferior izquierda
                SD.FillEllipse(brochaRelleno, X, Y + Alto - (radio4 * 2), radio4 * 2, radio4 * 2)


                ' 2º Márgenes
                ' Rectángulo interior sin aristas redondeadas 
                SD.FillRectangle(brochaRelleno, X + margenL, Y + margenT, Ancho - margenL - margenB, Alto - margenR - margenT)

                ' 4 rectángulos de los márgenes
                SD.FillRectangle(brochaRelleno, X + radio1, Y, Ancho - radio2 - radio1, margenT)        ' Margen superior
                SD.FillRectangle(brochaRelleno, X + Ancho - margenB, Y + radio2, margenB, Alto - radio3 - radio2) ' Margen derecho
                SD.FillRectangle(brochaRelleno, X + radio4, Y + Alto - margenR, Ancho - radio4 - radio3, margenR) ' Margen inferior
                SD.FillRectangle(brochaRelleno, X, Y + radio1, margenL, Alto - radio4 - radio1)                ' Margen izquierdo
            End If

            ' Dibujamos el borde
            SD.DrawLine(plumaBorde, X + Ancho, Y + radio2, X + Ancho, Y + Alto - radio3)            ' línea derecha
            ' Each arc's bounding square sits in its corner. GDI+ angles run clockwise from the
            ' positive X axis, so 0 to 90 is the bottom-right quarter, and 90, 180 and 270 start
            ' the bottom-left, top-left and top-right quarters.
            SD.DrawArc(plumaBorde, X + Ancho - radio3 * 2, Y + Alto - radio3 * 2, radio3 * 2, radio3 * 2, 0, 90)
            SD.DrawLine(plumaBorde, X + radio4, Y + Alto, X + Ancho - radio3, Y + Alto)             ' línea inferior
            SD.DrawArc(plumaBorde, X, Y + Alto - radio4 * 2, radio4 * 2, radio4 * 2, 90, 90)
            SD.DrawLine(plumaBorde, X, Y + radio1, X, Y + Alto - radio4)                            ' línea izquierda
            SD.DrawArc(plumaBorde, X, Y, radio1 * 2, radio1 * 2, 180, 90)
            SD.DrawLine(plumaBorde, X + radio1, Y, X + Ancho - radio2, Y)                           ' línea superior
            SD.DrawArc(plumaBorde, X + Ancho - radio2 * 2, Y, radio2 * 2, radio2 * 2, 270, 90)

            ' Text uses the padded box, so alignment offsets are measured from its inner edge.
            DibujaTextoR(SD, X, Y, Ancho, Alto, texto, fuente, brochaTexto, alineacion, plumaBorde)
            Return True

        Catch ex As Exception
            ' Failures are reported only as False; nothing records the exception.
            Return False
        End Try
    End Function

#End Region

#Region " Elipses y círculos "

    ''' <summary>
    ''' Ellipse centred on (Xcentro, Ycentro) with full diameters. Centre (50, 50) with diameters 20
    ''' and 10 gives a bounding box from (40, 45) with size 20 by 10.
    ''' </summary>
    Public Shared Function DibujaElipse(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal Xcentro As Single, ByVal Ycentro As Single,
        ByVal diametroX As Single, ByVal diametroY As Single,
         Optional ByVal rellenar As Boolean = False,
        Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
        If rellenar AndAlso brocha IsNot Nothing Then
            SD.FillEllipse(brocha, Xcentro - (diametroX / 2), Ycentro - (diametroY / 2), diametroX, diametroY)
        End If
        SD.DrawEllipse(pluma, Xcentro - (diametroX / 2), Ycentro - (diametroY / 2), diametroX, diametroY)
        Return True
    End Function

    ''' <summary>
    ''' Direct pass-through to Graphics.DrawArc. (X, Y) is the top-left of the bounding box, not its
    ''' centre, and the angles are in degrees.
    ''' </summary>
    Public Shared Function DibujaArco(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single, ByVal anguloIni As Single, ByVal anguloArco As Single) As Boolean
        SD.DrawArc(pluma, X, Y, ancho, alto, anguloIni, anguloArco)
        Return True
    End Function

    ''' <summary>
    ''' Circle centred on (X, Y). A radius of zero or less returns False and draws nothing, not even
    ''' the fill.
    ''' </summary>
    Public Shared Function DibujaCirculo(ByRef SD As Drawing.Graphics, ByRef pluma As Drawing.Pen,
        ByVal X As Single, ByVal Y As Single, ByVal radio As Single, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
        ' The guard runs before any drawing, so a rejected circle leaves the surface untouched.
        If radio <= 0 Then Return False
        Dim dobleRadio As Single = radio * 2
        If rellenar AndAlso brocha IsNot Nothing Then
            RellenaCirculo(SD, brocha, X, Y, radio)
        End If
        SD.DrawEllipse(pluma, X - radio, Y - radio, dobleRadio, dobleRadio)
        Return True
    End Function

    ''' <summary>
    ''' Same radius rule as DibujaCirculo. The brush is used as given, and a Nothing brush is not
    ''' replaced.
    ''' </summary>
    Public Shared Function RellenaCirculo(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush,
        ByVal X As Single, ByVal Y As Single, ByVal radio As Single) As Boolean
        If radio <= 0 Then Return False
        Dim dobleRadio As Single = radio * 2
        SD.FillEllipse(brocha, X - radio, Y - radio, dobleRadio, dobleRadio)
        Return True
    End Function

    ''' <summary>
    ''' Thin wrapper around FillRectangle with no checks on the size.
    ''' </summary>
    Public Shared Function RellenaRectanguloR(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush,
        ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single) As Boolean
        SD.FillRectangle(brocha, X, Y, ancho, alto)
        Return True
    End Function

    ''' <summary>
    ''' Corner form without reordering, so X2 &lt; X1 hands GDI+ a negative width.
    ''' </summary>
    Public Shared Function RellenaRectangulo(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single) As Boolean
        Return RellenaRectanguloR(SD, brocha, X1, Y1, X2 - X1, Y2 - Y1)
    End Function

#End Region

#Region " Cruz "

    ''' <summary>
    ''' Plus sign centred on (X, Y), ancho wide and alto high, with each arm half of that. No size
    ''' check here.
    ''' </summary>
    Public Shared Function DibujaCruz(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single) As Boolean
        Dim X1 As Single = ancho / 2
        Dim Z1 As Single = alto / 2
        SD.DrawLine(pluma, X - X1, Y, X + X1, Y)
        SD.DrawLine(pluma, X, Y + Z1, X, Y - Z1)
        Return True
    End Function

    ''' <summary>
    ''' Plus sign with equal arms. A longitud of 10 draws from X - 5 to X + 5 and from Y - 5 to Y +
    ''' 5. A non-positive length returns False.
    ''' </summary>
    Public Shared Function DibujaCruz(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X As Single, ByVal Y As Single, ByVal longitud As Single) As Boolean
        If longitud <= 0 Then Return False
        Dim g As Single = longitud / 2
        SD.DrawLine(pluma, X - g, Y, X + g, Y)
        SD.DrawLine(pluma, X, Y + g, X, Y - g)
        Return True
    End Function

    ''' <summary>
    ''' Diagonal cross spanning a square of side longitud centred on (X, Y). Length 10 runs corner
    ''' to corner from (X - 5, Y - 5) to (X + 5, Y + 5).
    ''' </summary>
    Public Shared Function DibujaCruz_X(ByRef SD As Drawing.Graphics,
        ByRef pluma As Drawing.Pen, ByVal X As Single, ByVal Y As Single, ByVal longitud As Single) As Boolean
        If longitud <= 0 Then Return False
        Dim g As Single = longitud / 2
        SD.DrawLine(pluma, X - g, Y - g, X + g, Y + g)
        SD.DrawLine(pluma, X - g, Y + g, X + g, Y - g)
        Return True
    End Function

#End Region

#Region " Texto con filtro "

    ''' <summary>
    ''' Wraps and aligns text inside the box between the two corners through a StringFormat. Any
    ''' code other than C or R means left horizontally or top vertically. Because of Option Compare
    ''' Text, lower-case codes work as well.
    ''' </summary>
    Public Shared Function DibujaParrafo(ByRef SD As Drawing.Graphics, ByRef brocha As Drawing.Brush,
        ByRef fuente As Drawing.Font,
    ByVal texto As String, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
    Optional ByVal alineacion_L_C_R As String = "L", Optional ByVal alineacionVertical_T_C_B As String = "T") As Boolean
        Dim FC As New Drawing.StringFormat

        ' "C" centres and "R" uses Far (right for left-to-right text).
        If alineacion_L_C_R = "C" Then
            FC.Alignment = Drawing.StringAlignment.Center
        ElseIf alineacion_L_C_R = "R" Then
            FC.Alignment = Drawing.StringAlignment.Far
        Else
            FC.Alignment = Drawing.StringAlignment.Near
        End If

        ' Vertical codes follow the same pattern: "C" centres and "B" uses Far, the bottom.
        If alineacionVertical_T_C_B = "C" Then
            FC.LineAlignment = Drawing.StringAlignment.Center
        ElseIf alineacionVertical_T_C_B = "B" Then
            FC.LineAlignment = Drawing.StringAlignment.Far
        Else
            FC.LineAlignment = Drawing.StringAlignment.Near
        End If

        ' The corners are not reordered; DrawString wraps the text to this rectangle's width.
        Dim rect As New Drawing.RectangleF(X1, Y1, X2 - X1, Y2 - Y1)
        SD.DrawString(texto, fuente, brocha, rect, FC)
        FC.Dispose()

        Return True
    End Function

#End Region

#Region " Flecha "

    ''' <summary>
    ''' Relative form: the tip is the start plus the increments. The head is drawn by DibujaFlecha.
    ''' </summary>
    Public Shared Function DibujaFlechaR(ByRef SD As Drawing.Graphics, ByVal pluma As Drawing.Pen,
        ByVal X1 As Single, ByVal Y1 As Single, ByVal incX As Single, ByVal incY As Single, ByVal longPunta As Single,
        Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing) As Boolean
        Return DibujaFlecha(SD, pluma, X1, Y1, X1 + incX, Y1 + incY, longPunta, texto, fuente)
    End Function

    ''' <summary>
    ''' Draws a shaft from (X1, Y1) to the base of the head, then a closed triangular head whose tip
    ''' is (X2, Y2), longPunta long and longPunta wide at its base. Worked example: (0, 0) to (10,
    ''' 0) with longPunta 2 gives unit vector (1, 0), comp1 = (0, 1) and comp2 = (2, 0). The shaft
    ''' ends at (8, 0) and the head runs (8, 0), (8, -1), (10, 0), (8, 1) and back to (8, 0).
    ''' </summary>
    Public Shared Function DibujaFlecha(ByRef SD As Drawing.Graphics, ByVal pluma As Drawing.Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal longPunta As Single, Optional ByVal texto As String = "", Optional ByRef fuente As Drawing.Font = Nothing) As Boolean
        ' Dimensiones del segmento
        ' Su longitud
        Dim longitud As Single = Math.Sqrt((Math.Pow(X2 - X1, 2)) + (Math.Pow(Y2 - Y1, 2)))
        ' Zero length has no direction, so there is nothing to normalise; it returns False before
        ' any drawing.
        If longitud <= 0 Then Return False

        ' Vector unitario en ambas direcciones del segmento
        Dim VectorUY2, VectorUX2 As Double
        ' Unit vector along the segment; dividing by the length makes the head size independent of
        ' the segment length.
        VectorUY2 = (Y2 - Y1) / longitud
        VectorUX2 = (X2 - X1) / longitud

        ' Dimensiones de la flecha
        Dim comp1X, comp1Y, comp2X, comp2Y As Single
        ' comp1 is perpendicular to the segment with length longPunta / 2, half of the head's
        ' base. comp2 runs along the segment with length longPunta and locates the base of the
        ' head behind the tip.
        comp1X = longPunta / 2 * VectorUY2
        comp1Y = longPunta / 2 * VectorUX2
        comp2X = longPunta * VectorUX2
        comp2Y = longPunta * VectorUY2

        ' El segmento con la flecha
        ' Primer segmento
        SD.DrawLine(pluma, X1, Y1, X2 - comp2X,
                           Y2 - comp2Y)
        ' Punta izquierda
        SD.DrawLine(pluma, X2 - comp2X, Y2 - comp2Y, X2 - comp2X + comp1X,
                           Y2 - comp2Y - comp1Y)
        ' Punta derecha
        SD.DrawLine(pluma, X2 - comp2X + comp1X, Y2 - comp2Y - comp1Y,
                     X2, Y2)
        ' Second half of the head: from the tip to the opposite base corner and back to the base
        ' centre, which closes the triangle.
        SD.DrawLine(pluma, X2, Y2, X2 - comp2X - comp1X,
                     Y2 + comp1Y - comp2Y)
        SD.DrawLine(pluma, X2 - comp2X - comp1X, Y2 + comp1Y - comp2Y,
                     X2 - comp2X, Y2 - comp2Y)

        ' The label sits slightly below and to the right of the tip, offset by a fifth of the head
        ' length. It uses the pen's brush, and the font is passed on as given.
        If texto <> "" Then
            DibujaTexto(SD, pluma.Brush, fuente, texto, X2 + longPunta / 5, Y2 + longPunta / 5)
        End If

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Font measuring helpers. Each returns 0 rather than failing when the font or text it needs is
    ''' Nothing.
    ''' </summary>
    Public Class Fuente

        ''' <summary>
        ''' Width of texto drawn with fuente, in SD's page units. Under Mono with millimetre pages
        ''' the device-unit measure is converted back to millimetres: 96 units at 96 DPI is 25.4 mm.
        ''' The printer case, recognised by an empty visible clip, always divides by 96.
        ''' </summary>
        Public Shared Function Longitud(ByRef SD As Drawing.Graphics,
        ByRef fuente As Drawing.Font, ByVal texto As String) As Single
            If fuente Is Nothing Then Return 0
            If texto Is Nothing Then Return 0
            ' libgdiplus (Mono) mide en unidades del dispositivo, como dibuja en DibujaTexto: en milímetros se pasa a mm
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso SD.PageUnit = Drawing.GraphicsUnit.Millimeter Then
                Return SD.MeasureString(texto, fuente).Width * 25.4F / If(SD.VisibleClipBounds.IsEmpty, 96.0F, SD.DpiX)
            End If
            Return SD.MeasureString(texto, fuente).Width
        End Function

        ''' <summary>
        ''' Line spacing in pixels at the display resolution, without any Graphics.
        ''' </summary>
        Public Shared Function Altura_px(ByRef Fuente As Drawing.Font) As Single
            If Fuente Is Nothing Then Return 0
            Return Fuente.GetHeight()
        End Function

        ''' <summary>
        ''' Line spacing in SD's page units; a Nothing surface or font gives 0.
        ''' </summary>
        Public Shared Function Altura(ByRef SD As Drawing.Graphics, ByVal Fuente As Drawing.Font) As Single
            If SD Is Nothing Then Return 0
            If Fuente Is Nothing Then Return 0
            Return Fuente.GetHeight(SD)
        End Function

        ''' <summary>
        ''' Line spacing in pixels at the given DPI. Font.GetHeight(Single) scales with the DPI, so
        ''' doubling it doubles the result.
        ''' </summary>
        Public Shared Function Altura_px(ByVal DPI As Single, ByVal Fuente As Drawing.Font) As Single
            If Fuente Is Nothing Then Return 0
            Return Fuente.GetHeight(DPI)
        End Function

        ''' <summary>
        ''' Names of all installed font families in a zero-based array, or Nothing when there are
        ''' none. GetName(0) asks for each name in the neutral language.
        ''' </summary>
        Public Shared Function Lista() As String()
            Dim i As Integer
            Dim listaNombres() As String = Nothing
            Dim fp As Drawing.FontFamily, fpLista() As Drawing.FontFamily

            fpLista = Drawing.FontFamily.Families

            For Each fp In fpLista
                ' The array starts with two slots, then grows by one element per family once the
                ' index passes its upper bound.
                If listaNombres Is Nothing Then ReDim listaNombres(1)
                If listaNombres.GetUpperBound(0) < i Then ReDim Preserve listaNombres(i)
                listaNombres(i) = fp.GetName(0)
                i += 1
            Next

            Return listaNombres
        End Function
    End Class

#Region " Conversores de unidades "

    ''' <summary>
    ''' Length conversions between millimetres, inches, pixels and the page units a Graphics can
    ''' use, at 25.4 mm per inch throughout.
    ''' </summary>
    Public Class Convertir

        ''' <summary> Devuelve un valor que absolutamente los dispositivos de salida detectan como milímetros </summary>
        ''' <param name="valor_mm"> El valor deseado en mm. </param>
        ''' <param name="SD"> Superficie gráfica del dispositivo de salida </param>
        ''' <param name="esImpresora">Indica si el dispositivo de salida es una impresora</param>
        ''' <returns></returns>
        Public Shared Function mm_a_SD(ByVal valor_mm As Single, ByRef SD As Drawing.Graphics, ByVal esImpresora As Boolean) As Single
            ' Example: 25.4 mm is one inch, so Point pages give 72, Document gives 300 and Inch
            ' gives 1. Display on a printer gives 100, and on a 96 DPI screen Pixel or Display
            ' gives 96. World and Millimeter pass the value through unchanged. Any other unit
            ' throws.
            Select Case SD.PageUnit
                Case Drawing.GraphicsUnit.Display
                    ' 1/100 de pulgada en impresoras y 1 pixel en pantallas y proyectores
                    If esImpresora Then
                        ' On printers the Display unit is a hundredth of an inch, so the
                        ' millimetres go through inches and are multiplied by 100.
                        Return mm_a_pulgada(valor_mm) * 100
                    Else
                        Return mm_a_PixelX(SD, valor_mm)
                    End If
                Case Drawing.GraphicsUnit.Pixel
                    ' 1 píxel
                    Return mm_a_PixelX(SD, valor_mm)
                Case Drawing.GraphicsUnit.Document
                    ' 1/300 de pulgada
                    Return mm_a_pulgada(valor_mm) * 300
                Case Drawing.GraphicsUnit.Inch
                    ' 1 pulgada, 25.4 mm
                    Return mm_a_pulgada(valor_mm)
                Case Drawing.GraphicsUnit.Point
                    ' 1/72 de pulgada
                    Return mm_a_pulgada(valor_mm) * 72
                Case Drawing.GraphicsUnit.Millimeter
                    ' mm
                    Return valor_mm
                ' World is returned unchanged, as if its unit were the millimetre.
                Case Drawing.GraphicsUnit.World
                    ' mm
                    Return valor_mm
                Case Else
                    Throw New Exception(SD.PageUnit.ToString + " no contemplada en 'mm_a_SD'")
            End Select
        End Function

        ''' <summary>
        ''' Inverse of mm_a_SD for the same units. Example: 300 Document units is one inch, 25.4 mm.
        ''' </summary>
        Public Shared Function SD_a_mm(ByRef SD As Drawing.Graphics, ByVal valor As Single, ByVal esImpresora As Boolean) As Single
            ' A Nothing surface returns the value unchanged rather than failing.
            If SD Is Nothing Then Return valor
            Select Case SD.PageUnit
                Case Drawing.GraphicsUnit.Display
                    If esImpresora Then
                        Return Pulgada_a_mm(valor / 100)
                    Else
                        Return PixelX_a_mm(SD, valor)
                    End If
                Case Drawing.GraphicsUnit.Pixel
                    Return PixelX_a_mm(SD, valor)
                Case Drawing.GraphicsUnit.Document ' 1/300 de pulgada
                    Return Pulgada_a_mm(valor / 300)
                Case Drawing.GraphicsUnit.Inch  'Pulgada
                    Return Pulgada_a_mm(valor)
                Case Drawing.GraphicsUnit.Point ' 1/72 de pulgada
                    Return Pulgada_a_mm(valor / 72)
                Case Drawing.GraphicsUnit.Millimeter 'mm
                    Return valor
                Case Drawing.GraphicsUnit.World 'mm
                    Return valor
                Case Else
                    Throw New Exception(SD.PageUnit.ToString + " no contemplada en 'SD_a_mm'")
            End Select
        End Function

        Public Shared Function Pulgada_a_mm(ByVal longitud_inch As Single) As Single
            Return longitud_inch * 25.4F
        End Function

        Public Shared Function mm_a_pulgada(ByVal longitud_mm As Single) As Single
            Return longitud_mm / 25.4F
        End Function

        ''' <summary>
        ''' Uses the surface's horizontal resolution; the Y variants use DpiY, which can differ on
        ''' printers.
        ''' </summary>
        Public Shared Function PixelX_a_mm(ByVal SD As Drawing.Graphics, ByVal longitud_px As Single) As Single
            Return Pixel_a_mm(SD.DpiX, longitud_px)
        End Function

        Public Shared Function mm_a_PixelX(ByVal SD As Drawing.Graphics, ByVal longitud_mm As Single) As Single
            Return mm_a_pixel(SD.DpiX, longitud_mm)
        End Function

        Public Shared Function PixelY_a_mm(ByVal SD As Drawing.Graphics, ByVal longitud_px As Single) As Single
            Return Pixel_a_mm(SD.DpiY, longitud_px)
        End Function

        Public Shared Function mm_a_PixelY(ByVal SD As Drawing.Graphics, ByVal longitud_mm As Single) As Single
            Return mm_a_pixel(SD.DpiY, longitud_mm)
        End Function

        ''' <summary>
        ''' A zero DPI returns 0 instead of dividing by zero. 96 pixels at 96 DPI is 25.4 mm.
        ''' </summary>
        Public Shared Function Pixel_a_mm(ByVal DPI As Single, ByVal longitud_px As Single) As Single
            If DPI = 0 Then Return 0
            Return (longitud_px / DPI) * 25.4F
        End Function

        ''' <summary>
        ''' Example: 10 mm at 300 DPI is 118.1 pixels. No zero check is needed, because the DPI only
        ''' multiplies.
        ''' </summary>
        Public Shared Function mm_a_pixel(ByVal DPI As Single, ByVal longitud_mm As Single) As Single
            Return (longitud_mm * DPI) / 25.4F
        End Function
    End Class

#End Region

    ''' <summary>
    ''' Converts colours to and from the text form used for storage: known colours by name, all
    ''' others as the signed ARGB integer.
    ''' </summary>
    Public Class Colores

        ''' <summary>
        ''' Empty text gives black. A numeric string is read as packed ARGB, so "-65536" is opaque
        ''' red; any other text goes to Color.FromName. An exception, such as a number too large for
        ''' an Integer, also gives black.
        ''' </summary>
        Public Shared Function ColorPorNombre(ByVal nombreDeColor As String) As Drawing.Color
            Try
                If nombreDeColor = "" Then Return Drawing.Color.Black
                If IsNumeric(nombreDeColor) Then
                    Return Drawing.Color.FromArgb(CInt(nombreDeColor))
                Else
                    Return Drawing.Color.FromName(nombreDeColor)
                End If
            Catch ex As Exception
                Return Drawing.Color.Black
            End Try
        End Function

        ''' <summary>
        ''' Inverse of ColorPorNombre. A known colour returns its name; any other colour returns its
        ''' ARGB integer as text. A colour built with FromArgb(255, 255, 0, 0) is not a known
        ''' colour, so it becomes "-65536", which ColorPorNombre reads back to the same value.
        ''' </summary>
        Public Shared Function NombreColor(ByVal colorDefecto As Drawing.Color) As String
            Try
                If colorDefecto.IsKnownColor Then
                    Return colorDefecto.Name
                Else
                    Return colorDefecto.ToArgb.ToString
                End If
            Catch ex As Exception
                Return Drawing.Color.Black.Name
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Builds DXF text fragments, each a group-code line followed by a value line, both ending in
    ''' CR LF. The state fields are Shared, so only one output sequence should be in progress at a
    ''' time.
    ''' </summary>
    Public Class DXF
        ''' <summary>
        ''' Current pen position for the Linea overload that takes only an end point. PUNTO and
        ''' every written line update it.
        ''' </summary>
        Public Shared X, Y, Z As Double
        ''' <summary>
        ''' Last layer used. An empty capa argument reuses it, and a non-empty one replaces it.
        ''' </summary>
        Public Shared capaActual As String
        ''' <summary>
        ''' Last text height, kept as text and reused the same way as capaActual.
        ''' </summary>
        Public Shared alturaTextoActual As String

#Region " Secciones de cabecera "

        ''' <summary>
        ''' Closes a section opened by OPEN_SECTION: group 0 with ENDSEC.
        ''' </summary>
        Public Shared Function CLOSE_SECTION() As String
            Dim DXF As String = "  0" & vbCrLf
            DXF &= "ENDSEC" & vbCrLf
            Return DXF
        End Function

        ''' <summary>
        ''' End-of-file marker; it goes after the last ENDSEC.
        ''' </summary>
        Public Shared Function EOF() As String
            Dim DXF As String = "  0" & vbCrLf
            DXF &= "EOF" & vbCrLf
            Return DXF
        End Function

        ''' <summary>
        ''' Sets the shared current point and writes nothing. Call it before the end-point-only
        ''' Linea overload.
        ''' </summary>
        Public Shared Function PUNTO(ByRef X1 As Double, ByRef Y1 As Double, ByRef Z1 As Double) As Boolean
            X = X1 : Y = Y1 : Z = Z1
            Return True
        End Function

        ''' <summary>
        ''' Group 0 SECTION, then group 2 with the section name, for example ENTITIES or TABLES.
        ''' Each one must be balanced by CLOSE_SECTION.
        ''' </summary>
        Public Shared Function OPEN_SECTION(ByVal seccion As String) As String
            Dim DXF As String = "  0" & vbCrLf
            DXF &= "SECTION" & vbCrLf
            DXF &= "  2" & vbCrLf ' Valor de grupo 2 = Nombre de tabla o sección 
            DXF &= seccion & vbCrLf
            Return DXF
        End Function

        ''' <summary>
        ''' LAYER table entry: group 2 holds the name, 70 the flags (fixed at 0), 62 the colour
        ''' number and 6 the line-type name. The values are written as given, so colorCapa must
        ''' already be the colour number as text.
        ''' </summary>
        Public Shared Function LAYER(ByVal nombreCapa As String, ByVal colorCapa As String, ByVal LIN As String) As String

            Dim DXF As String = "  0" & vbCrLf
            DXF &= "LAYER" & vbCrLf
            DXF &= "  2" & vbCrLf
            DXF &= nombreCapa & vbCrLf
            DXF &= " 70" & vbCrLf
            DXF &= "    0" & vbCrLf
            DXF &= " 62" & vbCrLf
            DXF &= colorCapa & vbCrLf
            DXF &= "  6" & vbCrLf
            DXF &= LIN & vbCrLf
            Return DXF
        End Function
#End Region


#Region " Entidades "

        ''' <summary>
        ''' TEXT entity. X is written as is. Z goes negated into group 20 and Y negated into group
        ''' 30, so a downward drawing Y becomes an upward DXF Y. The group 20 value is also lowered
        ''' by 1.3 times the text height, read as a number through TallaVik.Extensiones.A_Double.
        ''' </summary>
        Public Shared Function Texto(ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double, ByVal cadenaTexto As String,
                                     Optional ByVal altura As String = "", Optional ByVal capa As String = "") As String
            ' Sticky defaults: an empty argument takes the remembered value, and a non-empty one
            ' updates it for later calls.
            If capa = "" Then capa = capaActual Else capaActual = capa
            If altura = "" Then altura = alturaTextoActual Else alturaTextoActual = altura
            Dim X1tx, Y1tx, Z1tx As String
            ' Format with an empty pattern gives the number's general text in the current culture.
            X1tx = Format(X1, "")
            ' With height 10 and Z 50, group 20 gets -50 - 13 = -63.
            Z1tx = Format(-Z1 - TallaVik.Extensiones.A_Double(altura, False) * 1.3, "")
            Y1tx = Format(-Y1, "")
            ' When the system decimal separator reported by
            ' TallaVik.Extensiones.SYS_SeparadorDecimal is not a dot, any dots are removed first
            ' and the separator is then turned into a dot, because DXF numbers need a dot. For
            ' example "1234,5" becomes "1234.5".
            If TallaVik.Extensiones.SYS_SeparadorDecimal <> "." Then
                X1tx = X1tx.Replace(".", "")
                X1tx = X1tx.Replace(TallaVik.Extensiones.SYS_SeparadorDecimal, ".")
                Z1tx = Z1tx.Replace(".", "")
                Z1tx = Z1tx.Replace(TallaVik.Extensiones.SYS_SeparadorDecimal, ".")
                Y1tx = Y1tx.Replace(".", "")
                Y1tx = Y1tx.Replace(TallaVik.Extensiones.SYS_SeparadorDecimal, ".")
            End If

            Dim DXF As String = "  0" & vbCrLf ' Text Entity Type
            DXF &= "TEXT" & vbCrLf
            DXF &= "  8" & vbCrLf & capa & vbCrLf
            DXF &= " 10" & vbCrLf & X1tx & vbCrLf ' Coordenadas del punto base
            DXF &= " 20" & vbCrLf & Z1tx & vbCrLf
            DXF &= " 30" & vbCrLf & Y1tx & vbCrLf
            DXF &= " 40" & vbCrLf & altura & vbCrLf
            DXF &= "  1" & vbCrLf & cadenaTexto & vbCrLf
            Return DXF
        End Function

        ''' <summary>
        ''' Line from the shared current point to (X2, Y2, Z2). The start is set by PUNTO or by the
        ''' previous Linea.
        ''' </summary>
        Public Shared Function Linea(ByVal X2 As Double, ByVal Y2 As Double, ByVal Z2 As Double, Optional ByVal capa As String = "") As String
            Return Linea(X, Y, Z, X2, Y2, Z2, capa)
        End Function

        ''' <summary>
        ''' Relative line: the end is the start plus the three increments. It also moves the shared
        ''' current point.
        ''' </summary>
        Public Shared Function LineaR(ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double, ByVal IncX As Double, ByVal IncY As Double, ByVal IncZ As Double, Optional ByVal capa As String = "") As String
            Return Linea(X1, Y1, Z1, X1 + IncX, Y1 + IncY, Z1 + IncZ, capa)
        End Function

        ''' <summary>
        ''' LINE entity from the first point to the second, with the same axis mapping and number
        ''' formatting as Texto: Y and Z are negated, Z goes to groups 20 and 21, and Y to 30 and
        ''' 31. Example: a start at (10, 2, 5) is written as 10, -5, -2.
        ''' </summary>
        Public Shared Function Linea(ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal Z2 As Double, Optional ByVal capa As String = "") As String
            Dim DXF As String

            ' Same sticky-layer rule as Texto.
            If capa = "" Then capa = capaActual Else capaActual = capa

            Dim X1tx, Y1tx, Z1tx, X2tx, Y2tx, Z2tx As String
            X1tx = Format(X1, "")
            Z1tx = Format(-Z1, "")
            Y1tx = Format(-Y1, "")
            X2tx = Format(X2, "")
            Z2tx = Format(-Z2, "")
            Y2tx = Format(-Y2, "")
            Dim separadorDecimal As String = TallaVik.Extensiones.SYS_SeparadorDecimal
            If separadorDecimal <> "." Then
                X1tx = X1tx.Replace(".", "") : X1tx = X1tx.Replace(separadorDecimal, ".")
                Z1tx = Z1tx.Replace(".", "") : Z1tx = Z1tx.Replace(separadorDecimal, ".")
                Y1tx = Y1tx.Replace(".", "") : Y1tx = Y1tx.Replace(separadorDecimal, ".")
                X2tx = X2tx.Replace(".", "") : X2tx = X2tx.Replace(separadorDecimal, ".")
                Z2tx = Z2tx.Replace(".", "") : Z2tx = Z2tx.Replace(separadorDecimal, ".")
                Y2tx = Y2tx.Replace(".", "") : Y2tx = Y2tx.Replace(separadorDecimal, ".")
            End If

            DXF = "  0" & vbCrLf ' Line Entity Type
            DXF &= "LINE" & vbCrLf
            DXF &= "  8" & vbCrLf & capa & vbCrLf
            DXF &= " 10" & vbCrLf & X1tx & vbCrLf ' Coordenadas del punto base
            DXF &= " 20" & vbCrLf & Z1tx & vbCrLf
            DXF &= " 30" & vbCrLf & Y1tx & vbCrLf
            DXF &= " 11" & vbCrLf & X2tx & vbCrLf ' Coordenadas del punto final
            DXF &= " 21" & vbCrLf & Z2tx & vbCrLf
            DXF &= " 31" & vbCrLf & Y2tx & vbCrLf

            ' The end becomes the shared current point, so consecutive Linea(X2, Y2, Z2) calls
            ' chain into a polyline.
            X = X2 : Y = Y2 : Z = Z2

            Return DXF
        End Function
#End Region


    End Class

    ''' <summary>
    ''' Scanline flood fill. It works on a locked byte copy of the bitmap through ARGB32, and Fill
    ''' holds one painted horizontal run.
    ''' </summary>
    Public Class Relleno

        ''' <summary>
        ''' Reads pixel (x, y) from the locked copy. In 32bpp ARGB memory each pixel's bytes are
        ''' blue, green, red, alpha. Alpha is ignored, so pixels that differ only in transparency
        ''' count as the same colour.
        ''' </summary>
        Private Shared Function PointHasColor(ByVal bm_bytes As Dibujo.ARGB32, ByVal x As Integer, ByVal y As Integer,
            ByVal target_r As Byte, ByVal target_g As Byte, ByVal target_b As Byte) As Boolean
            ' Example: with a stride of 40 bytes, pixel (3, 2) starts at 2 * 40 + 3 * 4 = 92.
            Dim offset As Integer = y * bm_bytes.intSize + x * 4
            Dim b As Byte = bm_bytes.bytImage(offset)
            Dim g As Byte = bm_bytes.bytImage(offset + 1)
            Dim r As Byte = bm_bytes.bytImage(offset + 2)
            Return (r = target_r) AndAlso
                (g = target_g) AndAlso
                (b = target_b)
        End Function

        ' Flood fill a bitmap.
        Public Shared Sub UnsafeFloodFill(ByVal bm As Drawing.Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal new_color As Drawing.Color)
            ' Get the color we're filling.
            Dim old_r As Byte = bm.GetPixel(x, y).R
            ' All three channels come from pixel (x, y), read with GetPixel before the bitmap is
            ' locked. The fill replaces every connected pixel of exactly this RGB, whatever its
            ' alpha.
            Dim old_g As Byte = bm.GetPixel(x, y).G
            Dim old_b As Byte = bm.GetPixel(x, y).B

            ' Get the fill color bytes.
            Dim new_r As Byte = new_color.R
            Dim new_g As Byte = new_color.G
            Dim new_b As Byte = new_color.B

            ' Bail if the old color and new color are the same.
            If new_r = old_r AndAlso new_g = old_g AndAlso new_b = old_b Then Return

            ' Lock the bitmap.
            Dim bm_bytes As New Dibujo.ARGB32(bm)
            ' From here until UnlockBitmap the pixels are edited only in bm_bytes.bytImage;
            ' GetPixel and SetPixel on bm are not used while it is locked.
            bm_bytes.LockBitmap()

            ' Fill the first run segment and add it to the stack.
            Dim start_fill As Dibujo.Fill = MakeRun(bm_bytes, bm.Width, bm.Height, x, y, old_r, old_g, old_b)
            ' Runs are painted as soon as they are found, before they are stacked. Painted pixels
            ' no longer match the old colour, so no pixel is found and stacked twice. This is also
            ' why colours equal to the old one are rejected early: painted pixels would keep
            ' matching and the loop would never end.
            start_fill.SetColor(bm_bytes, new_r, new_g, new_b)

            ' Make a stack for recursive calls.
            Dim stck As New Stack(1000)
            ' An explicit stack replaces recursion, so large regions cannot overflow the call
            ' stack. 1000 is only the starting capacity.
            stck.Push(start_fill)

            ' Process the stack.
            While stck.Count > 0
                ' Pop a modified run off the stack.
                Dim run_fill As Dibujo.Fill = DirectCast(stck.Pop, Dibujo.Fill)
                ' Each popped run was already painted; it only serves to find matching runs in the
                ' rows directly above and below it.
                y = run_fill.Y

                ' Check above the run.
                If (y > 0) Then
                    Dim x_ As Integer = run_fill.Xmin
                    ' Walks the row above, under the popped run. After a new run is found, the
                    ' scan resumes at its Xmax + 2, because Xmax + 1 ended that run and is known
                    ' not to match. A new run 3..7 makes the scan continue at 9.
                    While x_ <= run_fill.Xmax
                        ' If we find part of a new run, 
                        ' make and stack it.
                        If (PointHasColor(bm_bytes, x_, y - 1, old_r, old_g, old_b)) Then
                            Dim new_fill As Dibujo.Fill
                            new_fill = MakeRun(bm_bytes, bm.Width, bm.Height, x_, y - 1, old_r, old_g, old_b)
                            new_fill.SetColor(bm_bytes, new_r, new_g, new_b)
                            stck.Push(new_fill)
                            x_ = new_fill.Xmax + 2
                        Else
                            x_ += 1
                        End If
                    End While
                End If

                ' Check below the run.
                If (y < bm.Height - 1) Then
                    ' Same scan for the row below. The two bounds checks keep y - 1 and y + 1
                    ' inside the image.
                    Dim x_ As Integer = run_fill.Xmin
                    While x_ <= run_fill.Xmax
                        ' If we find part of a new run,
                        ' make and stack it.
                        If (PointHasColor(bm_bytes, x_, y + 1, old_r, old_g, old_b)) Then
                            Dim new_fill As Dibujo.Fill
                            new_fill = MakeRun(bm_bytes, bm.Width, bm.Height, x_, y + 1, old_r, old_g, old_b)
                            new_fill.SetColor(bm_bytes, new_r, new_g, new_b)
                            stck.Push(new_fill)
                            x_ = new_fill.Xmax + 2
                        Else
                            x_ += 1
                        End If
                    End While
                End If
            End While

            ' Unlock the bitmap.
            bm_bytes.UnlockBitmap(True)
        End Sub

        ' Make and fill a run for FloodFill.
        Private Shared Function MakeRun(ByVal bm_bytes As Dibujo.ARGB32, ByVal wid As Integer, ByVal hgt As Integer,
                ByVal x As Integer, ByVal y As Integer, ByVal old_r As Byte, ByVal old_g As Byte, ByVal old_b As Byte) As Dibujo.Fill
            ' Find left end of the run.
            Dim xmin As Integer
            ' Scans left from x while pixels match. The loop stops at the first mismatch, or runs
            ' on to -1, and the run begins one pixel to the right of where it stopped. Example:
            ' matches at 3..7 with a start at 5 stop the left scan at 2 and the right scan at 8,
            ' giving the run 3..7. The start pixel is assumed to match.
            For xmin = x To 0 Step -1
                If Not PointHasColor(bm_bytes, xmin, y, old_r, old_g, old_b) Then Exit For
            Next xmin

            ' Find right end of the run.
            Dim xmax As Integer
            ' The right scan stops at the first mismatch or at wid, so the run never extends past
            ' wid - 1.
            For xmax = x To wid - 1
                If Not PointHasColor(bm_bytes, xmax, y, old_r, old_g, old_b) Then Exit For
            Next xmax

            ' Both ends step back by one from the pixels that stopped the scans, giving inclusive
            ' bounds.
            Return New Dibujo.Fill(xmin + 1, xmax - 1, y)
        End Function
    End Class

    ''' <summary>
    ''' Holds a byte copy of a bitmap's pixels between LockBitmap and UnlockBitmap, so many pixels
    ''' can be read and written without a GDI+ call each.
    ''' </summary>
    Public Class ARGB32
        ' Provides access to an ARGB32 Bitmap.

        ' The bytImage:
        Public bytImage() As Byte

        ' Bytes per row (stride).
        Public intSize As Integer

        ' Bytes and bits per pixel.
        Public Const bytPixel As Integer = 4
        Public Const intPixel As Integer = 32

        ' The Bitmap.
        Private bmpBitmap As Drawing.Bitmap

        ' Lock and unlock data.
        Private bmddBitmapData As Drawing.Imaging.BitmapData

        ' Access the indicated bitmap. 
        Public Sub New(ByVal bm As Drawing.Bitmap)
            ' Only the reference is kept; nothing is locked or copied until LockBitmap.
            bmpBitmap = bm
        End Sub

        ' Lock the bitmap and copy it into bytImage.
        Public Sub LockBitmap()
            ' Lock the bitmap.
            Dim rctLock As New Drawing.Rectangle(0, 0, bmpBitmap.Width, bmpBitmap.Height)
            ' The bitmap is locked as 32bpp ARGB whatever its own format, so GDI+ converts on lock
            ' and back on unlock, and the four-byte layout that Relleno and Fill rely on always
            ' holds.
            bmddBitmapData =
                bmpBitmap.LockBits(
                    rctLock,
                    Drawing.Imaging.ImageLockMode.ReadWrite,
                    Drawing.Imaging.PixelFormat.Format32bppArgb
                )
            ' Rows are addressed through the stride returned by LockBits rather than through width
            ' * 4.
            intSize = bmddBitmapData.Stride

            ' Copy the bitmap data.
            Dim size As Integer = (bmddBitmapData.Stride * bmddBitmapData.Height)
            ReDim bytImage(size)
            System.Runtime.InteropServices.Marshal.Copy(bmddBitmapData.Scan0, bytImage, 0, size)
        End Sub
        ' Unlock the Bitmap.
        Public Sub UnlockBitmap(Optional ByVal blnSave As Boolean = True)
            ' With blnSave True the edited bytes are written back before unlocking; False discards
            ' the edits. The array and the lock data are then released, so LockBitmap must run
            ' again before the object is reused.
            If blnSave Then
                ' Copy the data back into the Bitmap.
                Dim size As Integer = (bmddBitmapData.Stride * bmddBitmapData.Height)

                System.Runtime.InteropServices.Marshal.Copy(bytImage, 0, bmddBitmapData.Scan0, size)
            End If

            ' Unlocking returns the pixels to GDI+. Skipping it would leave the bitmap locked and
            ' unusable for drawing.
            bmpBitmap.UnlockBits(bmddBitmapData)
            bytImage = Nothing
            bmddBitmapData = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' One horizontal run of pixels on row Y, from Xmin to Xmax inclusive.
    ''' </summary>
    Public Class Fill
        ' A integer Run.
        Public Xmin As Integer
        Public Xmax As Integer
        Public Y As Integer

        ' Compose the structure.
        Public Sub New(ByVal intXMin As Integer, ByVal intXMax As Integer, ByVal intY As Integer)
            Xmin = intXMin
            Xmax = intXMax
            Y = intY
        End Sub

        ' Set bytImage values.
        Public Sub SetColor(ByVal rgbBytes As Dibujo.ARGB32, ByVal bytR As Byte, ByVal bytG As Byte, ByVal bytB As Byte)
            ' Writes blue, green and red for each pixel of the run, four bytes apart, leaving each
            ' alpha byte as it was.
            Dim offset As Integer = (Y * rgbBytes.intSize + Xmin * 4)
            For x As Integer = Xmin To Xmax
                rgbBytes.bytImage(offset) = bytB
                rgbBytes.bytImage(offset + 1) = bytG
                rgbBytes.bytImage(offset + 2) = bytR
                offset += 4
            Next x
        End Sub
    End Class

End Class
