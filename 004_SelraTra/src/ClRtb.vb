' Prints the control's text one page at a time, with an optional frame, logo, title block, page
' header, footers and up to four header lines drawn over each page, and inserts images through the
' clipboard. Print is called once per page with the index of the first character still to print,
' and returns the index where the next page must start. On Windows the text is rendered by the
' native control through EM_FORMATRANGE. Elsewhere ImprimirTexto measures and draws it line by
' line. ImprimirMarco then draws the decorations on top. Print sets _EscalaTexto before any
' drawing, and Escribir reads it for every string.
Imports System.Runtime.InteropServices

Public Class ClRtb
    Inherits RichTextBox
    Public Property ColocarMarco As Boolean
    Public Property ColocarLogo As Boolean
    ''' <summary>
    ''' When this names an existing file, ImprimirMarco draws it as the logo instead of
    ''' LogoSelraTra.bmp from the application folder.
    ''' </summary>
    Public Property RutaLogo As String
    Public Property TituloNombre As String
    Public Property TituloDescripcion As String
    Public Property TituloFecha As String
    Public Property CabeceraPagina As String
    ''' <summary>
    ''' In the three footer texts, "#NP#" is replaced with the page number on each page.
    ''' </summary>
    Public Property PiePaginaDerecha As String
    Public Property PiePaginaCentro As String
    Public Property PiePaginaIzquierda As String
    ''' <summary>
    ''' The four header texts are stacked one font height apart, near the frame's top right, and
    ''' "#NP#" is replaced with the page number.
    ''' </summary>
    Public Property CabeceraTexto1 As String
    Public Property CabeceraTexto2 As String
    Public Property CabeceraTexto3 As String
    Public Property CabeceraTexto4 As String
    ''' <summary>
    ''' Millimetres added to the left and top of the frame. The constructor sets -5.08, which is -20
    ''' hundredths of an inch.
    ''' </summary>
    Public Property IncrementoMargen_mm As Single
#Region "BLL"
#Region "Impresión"

#Region "Imprimir marco"
    ''' <summary>
    ''' Prints characters charFrom to charTo in the page's margins and returns the first character
    ''' left for the next page. The frame, titles and footers go on only when ColocarCabecera is
    ''' True, and always after the text so they sit over it.
    ''' </summary>
    Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal ColocarCabecera As Boolean, NumeroPagina As Integer) As Integer
        ' The text starts lower to leave room for the 80-high title block and the 25-high page
        ' header drawn by ImprimirMarco. Space is also kept when only the logo is on, and when
        ' only the page header is on, since ImprimirMarco always draws it below the title block.
        Dim Incremento As Integer = e.MarginBounds.Top
        If Me._ColocarLogo = True Or Me._TituloNombre <> "" Or Me._TituloDescripcion <> "" Or Me._TituloFecha <> "" Or Me._CabeceraPagina <> "" Then
            Incremento += 80
        End If
        ' For example, with MarginBounds.Top 100 and both a title and a page header, the text
        ' starts at 100 + 80 + 25 = 205.
        If Me._CabeceraPagina <> "" Then
            Incremento += 25
        End If
        ' Fuera de Windows no hay EM_FORMATRANGE: el texto se mide y se dibuja con Graphics.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            ' La impresora de Mono (superficie PostScript, sin zona visible) coloca el texto en puntos, 1/72": se escala a 1/100"
            _EscalaTexto = If(e.Graphics.VisibleClipBounds.IsEmpty, 0.72F, 1.0F)
            Dim siguiente As Integer = ImprimirTexto(charFrom, charTo, e, Incremento)
            ' Count is passed as a literal, so the tally ImprimirMarco keeps is dropped.
            If ColocarCabecera = True Then ImprimirMarco(e, NumeroPagina, 0)
            Return siguiente
        End If
        Dim cr As CHARRANGE
        cr.cpMin = charFrom
        cr.cpMax = charTo
        Dim rc As RECT
        ' Page units are hundredths of an inch and EM_FORMATRANGE wants twips. A top of 205
        ' becomes 205 × 14.4 = 2952.
        rc.Top = CInt(Incremento * AnInch)
        rc.Bottom = CInt(e.MarginBounds.Bottom * AnInch)
        rc.Left = CInt(e.MarginBounds.Left * AnInch)
        rc.Right = CInt(e.MarginBounds.Right * AnInch)
        Dim rcPage As RECT
        ' rcPage is the whole physical page, while rc is only the area the text may fill.
        rcPage.Top = CInt(e.PageBounds.Top * AnInch)
        rcPage.Bottom = CInt(e.PageBounds.Bottom * AnInch)
        rcPage.Left = CInt(e.PageBounds.Left * AnInch)
        rcPage.Right = CInt(e.PageBounds.Right * AnInch)
        Dim hdc As IntPtr = e.Graphics.GetHdc
        Dim fr As New FORMATRANGE
        fr.chrg = cr
        fr.hdc = hdc
        ' The same printer DC is used for measuring and for rendering, so line breaks follow the
        ' printer's metrics rather than the screen's.
        fr.hdcTarget = hdc
        fr.rc = rc
        fr.rcPage = rcPage
        Dim res As IntPtr = IntPtr.Zero
        Dim wpar As IntPtr = IntPtr.Zero
        ' A nonzero wParam makes the control render the range, not only measure it.
        wpar = New IntPtr(1)
        Dim lpar As IntPtr = IntPtr.Zero
        ' The message takes a pointer, so the structure is copied to unmanaged memory, which is
        ' freed as soon as SendMessage returns.
        lpar = Marshal.AllocCoTaskMem(Marshal.SizeOf(fr))
        Marshal.StructureToPtr(fr, lpar, False)
        res = SendMessage(MyBase.Handle, EM_FORMATRANGE, wpar, lpar)
        Marshal.FreeCoTaskMem(lpar)
        ' The DC must be released before ImprimirMarco draws through e.Graphics, because the
        ' Graphics cannot be used while its HDC is held.
        e.Graphics.ReleaseHdc(hdc)
        If ColocarCabecera = True Then
            ImprimirMarco(e, NumeroPagina, 0)
        End If
        ' EM_FORMATRANGE returns the index of the first character that did not fit.
        Return res.ToInt32
    End Function
    ''' <summary>
    ''' Dibuja el texto desde charFrom, línea a línea con la fuente del control, entre Incremento y el
    ''' margen inferior. Un salto de página (form feed o una línea "&lt;PAGE&gt;") termina la página.
    ''' Devuelve el primer carácter que no se ha impreso, como EM_FORMATRANGE.
    ''' </summary>
    Private Function ImprimirTexto(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal Incremento As Integer) As Integer
        Dim Texto As String = Me.Text
        ' Clamping lets a caller pass any large charTo to mean "to the end".
        If charTo > Texto.Length Then charTo = Texto.Length
        Dim Y As Single = Incremento
        Dim Ancho As Single = e.MarginBounds.Width
        Dim pos As Integer = charFrom
        Do While pos < charTo
            ' The search is limited to the range pos to charTo, so the last line may end at charTo
            ' without a separator.
            Dim fin As Integer = Texto.IndexOfAny(New Char() {ControlChars.Lf, ControlChars.FormFeed}, pos, charTo - pos)
            If fin < 0 Then fin = charTo
            ' Strips the CR of a CRLF pair, since the split is on LF alone.
            Dim Linea As String = Texto.Substring(pos, fin - pos).TrimEnd(ControlChars.Cr)
            Dim SaltoPagina As Boolean = (Linea.Trim = "<PAGE>") Or (fin < charTo AndAlso Texto(fin) = ControlChars.FormFeed)
            If Linea.Trim <> "<PAGE>" Then
                ' The trailing space gives an empty line a real height, because measuring ""
                ' returns zero. The width limit wraps long lines, and the height covers every
                ' wrapped row.
                Dim Alto As Single = e.Graphics.MeasureString(Linea & " ", Me.Font, CInt(Ancho)).Height
                ' Una línea que no cabe pasa a la página siguiente, salvo si es la primera de la página
                If Y + Alto > e.MarginBounds.Bottom And Y > Incremento Then Return pos
                ' NoClip: en la impresora de Mono (PostScript) el texto recortado a un rectángulo no sale
                Escribir(e.Graphics, Linea, Me.Font, System.Drawing.Brushes.Black, New RectangleF(e.MarginBounds.Left, Y, Ancho, Alto), New StringFormat(StringFormatFlags.NoClip))
                Y += Alto
            End If
            ' Skips the LF or form feed that ended the line.
            pos = fin + 1
            ' A break only ends the page once something has been drawn, so a "<PAGE>" at the top
            ' of a page does not produce a blank page.
            If SaltoPagina And Y > Incremento Then Exit Do
        Loop
        ' If the last line has no separator, fin equals charTo and pos becomes charTo + 1. For
        ' example, with charTo 10 this returns 10, not 11.
        Return Math.Min(pos, charTo)
    End Function
    ''' <summary>
    ''' Shared text scale: Print sets it to 0.72 on a non-Windows surface with an empty visible
    ''' area, otherwise it stays 1.
    ''' </summary>
    Private _EscalaTexto As Single = 1
    ''' <summary>
    ''' Escribe un texto en la página con la escala de texto de la superficie (1 salvo en la impresora de Mono).
    ''' </summary>
    Private Sub Escribir(g As Graphics, Texto As String, Fuente As Font, Brocha As Brush, X As Single, Y As Single, Optional Formato As StringFormat = Nothing)
        ' A zero-width rectangle tells the other overload to draw at a point, with no layout box.
        Escribir(g, Texto, Fuente, Brocha, New RectangleF(X, Y, 0, 0), Formato)
    End Sub
    Private Sub Escribir(g As Graphics, Texto As String, Fuente As Font, Brocha As Brush, Destino As RectangleF, Optional Formato As StringFormat = Nothing)
        ' Save and Restore keep the scale to this one string, so lines and rectangles are drawn
        ' unscaled.
        Dim estado = g.Save()
        g.ScaleTransform(_EscalaTexto, _EscalaTexto)
        If Destino.Width = 0 Then
            g.DrawString(Texto, Fuente, Brocha, Destino.X, Destino.Y, Formato)
        Else
            g.DrawString(Texto, Fuente, Brocha, Destino, Formato)
        End If
        g.Restore(estado)
    End Sub
    ''' <summary>
    ''' Draws the page decorations in margin coordinates. Count goes up by 1 for the frame, 4 for
    ''' the title box and 2 for the page header. On an exception it shows the message and returns
    ''' False.
    ''' </summary>
    Private Function ImprimirMarco(ByRef ev As System.Drawing.Printing.PrintPageEventArgs, NumeroPagina As Integer, ByRef Count As Integer) As Boolean
        Try
            ' Millimetres to hundredths of an inch: -5.08 × 100 / 25.4 = -20.
            Dim incrementoMargen As Integer = CInt(IncrementoMargen_mm * 100 / 25.4)
            Dim Left As Integer = Math.Max(ev.MarginBounds.Left + incrementoMargen, 10)
            Dim Top As Integer = Math.Max(ev.MarginBounds.Top + incrementoMargen, 10)
            ' Right and Bottom are a width and a height, not edges. Because Left adds the same
            ' amount Right subtracts, the right edge Left + Right stays at MarginBounds.Right
            ' unless the floor of 10 applies.
            Dim Right As Integer = ev.MarginBounds.Width - incrementoMargen
            Dim Bottom As Integer = ev.MarginBounds.Height - incrementoMargen
            Dim rectangulo As Rectangle
            rectangulo = New Rectangle(Left, Top, Right, Bottom)
            If Me.ColocarMarco = True Then
                ev.Graphics.DrawRectangle(System.Drawing.Pens.Black, rectangulo)
                Count += 1
            End If
            ' An existing RutaLogo wins. With an empty RutaLogo, the bundled bitmap is used if
            ' present. With no file, DibujaLogoStr draws at the same spot.
            If Me.ColocarLogo = True Then
                Dim PathLogo As String
                PathLogo = My.Application.Info.DirectoryPath & "\LogoSelraTra.bmp"
                If Me._RutaLogo <> "" Then
                    If System.IO.File.Exists(Me._RutaLogo) Then
                        PathLogo = _RutaLogo
                    End If
                Else
                    If System.IO.File.Exists(PathLogo) = False Then
                        PathLogo = ""
                    End If
                End If
                If PathLogo <> "" Then
                    EVROLIN.Dibujo.DibujaImagen(ev.Graphics, Left + 40, Top + 15, PathLogo)
                Else
                    EVROLIN.Dibujo.DibujaLogoStr(ev.Graphics, System.Drawing.Pens.Black, Left + 40, Top + 15, 75)
                End If
            End If
            Dim sf1 As New StringFormat
            sf1.Alignment = StringAlignment.Center
            Dim FormatoTitulo As New Font("Verdana", 14, System.Drawing.FontStyle.Bold)
            ' The box is 80 high, the same 80 Print reserves. The description and the date stack
            ' under the title by the fonts' heights, centred on the frame's middle.
            If Me._TituloNombre <> "" Or Me._TituloDescripcion <> "" Or Me._TituloFecha <> "" Then
                Dim rectangulotitulo As Rectangle
                rectangulotitulo = New Rectangle(Left, Top, Right, 80)
                ev.Graphics.DrawRectangle(System.Drawing.Pens.Black, rectangulotitulo)
                Count += 4
                Escribir(ev.Graphics, Me._TituloNombre, FormatoTitulo, System.Drawing.Brushes.Black, Left + Right / 2, Top + 15, sf1)
                Dim FormatoSubTitulo As New Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                If Me._TituloDescripcion <> "" Then
                    Escribir(ev.Graphics, Me._TituloDescripcion, FormatoSubTitulo, System.Drawing.Brushes.Black, Left + Right / 2, Top + 15 + FormatoTitulo.GetHeight(ev.Graphics), sf1)
                End If
                If Me._TituloFecha <> "" Then
                    Escribir(ev.Graphics, Me._TituloFecha, FormatoSubTitulo, System.Drawing.Brushes.Black, Left + Right / 2, Top + 15 + FormatoTitulo.GetHeight(ev.Graphics) + FormatoSubTitulo.GetHeight(ev.Graphics), sf1)
                End If
            End If
            ' The header box sits at Top + 80 even without a title, matching the 25 Print reserves
            ' below the title space.
            If Me._CabeceraPagina <> "" Then
                Dim rectangulocabecera As Rectangle
                rectangulocabecera = New Rectangle(Left, Top + 80, Right, 25)
                ev.Graphics.DrawRectangle(System.Drawing.Pens.Black, rectangulocabecera)
                Count += 2
                Dim FormatoCabecera As New Font("Courier New", 10, System.Drawing.FontStyle.Bold)
                Escribir(ev.Graphics, Me._CabeceraPagina, FormatoCabecera, System.Drawing.Brushes.Black, ev.MarginBounds.Left - 10, Top + 86)
            End If
            Dim fuente As New Font("Verdana", 7, System.Drawing.FontStyle.Regular)
            Dim altofuente As Single = fuente.GetHeight(ev.Graphics)
            Dim Texto As String
            ' Footers sit on the frame's bottom edge (Top + Bottom): right-aligned at Left +
            ' Right, centred at the middle, and left-aligned at Left.
            If Me._PiePaginaDerecha <> "" Then
                Texto = Me._PiePaginaDerecha
                Texto = Texto.Replace("#NP#", Format(NumeroPagina))
                Dim Derecha As New StringFormat
                Derecha.Alignment = StringAlignment.Far
                Escribir(ev.Graphics, Texto, fuente, System.Drawing.Brushes.Black, Left + Right, Top + Bottom, Derecha)
            End If
            If Me._PiePaginaCentro <> "" Then
                Texto = Me._PiePaginaCentro
                Texto = Texto.Replace("#NP#", Format(NumeroPagina))
                Dim Centro As New StringFormat
                Centro.Alignment = StringAlignment.Center
                Escribir(ev.Graphics, Texto, fuente, System.Drawing.Brushes.Black, Left + (Right / 2), Top + Bottom, Centro)
            End If
            If Me._PiePaginaIzquierda <> "" Then
                Texto = Me._PiePaginaIzquierda
                Texto = Texto.Replace("#NP#", Format(NumeroPagina))
                Escribir(ev.Graphics, Texto, fuente, System.Drawing.Brushes.Black, Left, Top + Bottom)
            End If
            For i = 1 To 4
                Dim TextoCabecera As String = ""
                Select Case i
                    Case 1
                        TextoCabecera = CabeceraTexto1
                    Case 2
                        TextoCabecera = CabeceraTexto2
                    Case 3
                        TextoCabecera = CabeceraTexto3
                    Case 4
                        TextoCabecera = CabeceraTexto4
                End Select
                If TextoCabecera <> "" Then
                    TextoCabecera = TextoCabecera.Replace("#NP#", NumeroPagina.ToString)
                    ' X is 36 mm, converted by mm_a_SD, to the left of the frame's right edge.
                    Dim pX As Single = (Left + Right) - EVROLIN.Dibujo.Convertir.mm_a_SD(36, ev.Graphics, True)
                    Dim pY As Single = Top + 3 + (altofuente * i)
                    Escribir(ev.Graphics, TextoCabecera, fuente, System.Drawing.Brushes.Black, pX, pY)
                End If
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region

#Region "Import/export"
    ''' <summary>
    ''' El RTF de la caja. Mono escribe un carácter por encima de 255 como \'XXXX (una raya "—" como \'2014, que al leerse
    ''' da un espacio y "14"): aquí va como \uN?, que se lee bien.
    ''' </summary>
    Public Shadows Property Rtf As String
        Get
            Dim r As String = MyBase.Rtf
            For Each c In Me.Text.Where(Function(x) AscW(x) > 255).Distinct.OrderByDescending(Function(x) AscW(x))
                r = r.Replace("\'" & Hex(AscW(c)), "\u" & AscW(c) & "?")
            Next
            Return r
        End Get
        Set(value As String)
            MyBase.Rtf = value
        End Set
    End Property

    ''' <summary>
    ''' An empty path asks for a file through FormAbrirArchivo, and cancelling returns False, as
    ''' does a missing file. The image is pasted at the caret through the clipboard.
    ''' </summary>
    Public Function InsertarImagen(ByVal Archivo As String) As Boolean
        Try
            If Archivo = "" Then
                Archivo = MITEVEX.Util.FormAbrirArchivo("Archivo de imagen")
                If Archivo = "" Then Return False
            End If
            If System.IO.File.Exists(Archivo) = True Then
                Dim bmp As Image = Bitmap.FromFile(Archivo)
                ' Keeps the clipboard contents so they can be put back after the paste. If the
                ' clipboard was empty, the image is left on it.
                Dim oldClip As Object = Clipboard.GetDataObject
                Clipboard.SetImage(bmp)
                MyBase.Paste()
                If oldClip IsNot Nothing Then Clipboard.SetDataObject(oldClip)
                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Same clipboard paste as the file overload, for an image already in memory. Nothing returns
    ''' False.
    ''' </summary>
    Public Function InsertarImagen(ByVal Imagen As Bitmap) As Boolean
        Try
            If Imagen IsNot Nothing Then
                Dim bmp As Image = Imagen
                Dim oldClip As Object = Clipboard.GetDataObject
                Clipboard.SetImage(bmp)
                MyBase.Paste()
                If oldClip IsNot Nothing Then Clipboard.SetDataObject(oldClip)
                Return True
            End If
        Catch ex As Exception
            MITEVEX.Util.MostrarError(ex)

        End Try
    End Function
#End Region
#End Region
#End Region

    Public Sub New()
        Try
            Me.IncrementoMargen_mm = -5.08
        Catch ex As Exception

        End Try
    End Sub
#Region "strucs"
    Private Structure CHARRANGE
        Public cpMin As Integer
        Public cpMax As Integer
    End Structure
    ''' <summary>
    ''' Field order must match the native FORMATRANGE layout, since StructureToPtr copies it as is.
    ''' </summary>
    Private Structure FORMATRANGE
        Public hdc As IntPtr
        Public hdcTarget As IntPtr
        Public rc As RECT
        Public rcPage As RECT
        Public chrg As CHARRANGE
    End Structure
    ''' <summary>
    ''' Here the values are twips, not page units.
    ''' </summary>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

#End Region
#Region "API"
    Private Declare Function SendMessage Lib "USER32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal msg As Integer, _
                                                                            ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr

    ''' <summary>
    ''' 1440 twips per inch divided by 100 converts hundredths of an inch to twips.
    ''' </summary>
    Private Const AnInch As Double = 14.4
    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' WM_USER + 57, the rich edit message that formats or renders a character range onto a DC.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

#End Region

End Class
