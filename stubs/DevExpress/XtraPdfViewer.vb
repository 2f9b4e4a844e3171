' Sustituto (stand-in) de la suite DevExpress: visor de PDF (DevExpress.XtraPdfViewer).
' Sólo los miembros que usan las partes (MITEVEX), escritos a partir de sus llamadas.
' No es un motor de dibujo de PDF: pinta cada página en blanco con sus imágenes y sus palabras en su sitio,
' leídas con PdfPig; convierte puntos de la pantalla en posiciones del documento (y al revés) e imprime lo mismo.
' Una página con giro (/Rotate) se dibuja y se imprime girada entera.
Imports System.IO
Imports System.Drawing.Printing
Imports DevExpress.Pdf
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraPdfViewer

    <Flags>
    Public Enum PdfViewerToolbarKind
        None = 0
        Main = 1
        Comment = 2
        InteractiveForm = 4
        All = 7
    End Enum

    Public Enum PdfZoomMode
        Custom
        ActualSize
        FitToWidth
        FitToVisible
    End Enum

    Public Class PdfDocumentChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property DocumentFilePath As String
        Public Sub New(ruta As String)
            DocumentFilePath = ruta
        End Sub
    End Class

    Public Class PdfDocumentClosingEventArgs
        Inherits EventArgs
        Public Property Cancel As Boolean
    End Class

    ''' <summary>
    ''' Visor de PDF: las páginas una debajo de otra, con desplazamiento y zoom.
    ''' </summary>
    Public Class PdfViewer
        Inherits UserControl

        Private Const Separacion As Integer = 12

        ''' <summary>
        ''' Lo que se pinta de una página: su tamaño en puntos tal como se ve (girada), su giro (/Rotate, horario),
        ''' y sus palabras y sus imágenes en la página sin girar.
        ''' </summary>
        Private Class PaginaVista
            Public Ancho, Alto As Double
            Public Giro As Integer
            Public Palabras As List(Of PalabraVista)
            Public Imagenes As List(Of KeyValuePair(Of Image, RectangleF))
        End Class

        ''' <summary>
        ''' Palabra a pintar: su texto, el tamaño de letra (puntos) y el inicio de su línea base.
        ''' </summary>
        Private Class PalabraVista
            Public Texto As String
            Public Tamano As Single
            Public X, Y, Ancho As Single
        End Class

        Private _lector As UglyToad.PdfPig.PdfDocument
        Private _paginas As New List(Of PaginaVista)
        Private _zoomMode As PdfZoomMode = PdfZoomMode.FitToWidth
        Private _zoom As Single = 1.0F

        Public Property DocumentFilePath As String = ""
        Public Property ShowPrintStatusDialog As Boolean = True

        Public Event DocumentChanged As EventHandler(Of PdfDocumentChangedEventArgs)
        Public Event DocumentClosing As EventHandler(Of PdfDocumentClosingEventArgs)

        Public Sub New()
            Me.DoubleBuffered = True
            Me.AutoScroll = True
            Me.BackColor = Color.DimGray
            Me.ResizeRedraw = True
        End Sub

#Region "Documento"
        Public Sub LoadDocument(ruta As String)
            If _lector IsNot Nothing Then CerrarLector()
            ' Un documento protegido pide su contraseña hasta que vale (o se cancela)
            Dim bytes = File.ReadAllBytes(ruta), password As String = Nothing
            Do
                Try
                    _lector = LectorPdfPig.Abrir(bytes, password)
                Catch ex As UglyToad.PdfPig.Exceptions.PdfDocumentEncryptedException
                    If password IsNot Nothing Then MessageBox.Show("La contraseña no es correcta.", "Documento protegido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    password = PedirPassword(ruta)
                    If password Is Nothing Then Throw
                End Try
            Loop While _lector Is Nothing
            For n = 1 To _lector.NumberOfPages
                Dim p = _lector.GetPage(n)
                _paginas.Add(New PaginaVista With {.Ancho = p.Width, .Alto = p.Height, .Giro = p.Rotation.Value})
            Next
            DocumentFilePath = ruta
            Me.AutoScrollPosition = New Point(0, 0)
            Recolocar()
            RaiseEvent DocumentChanged(Me, New PdfDocumentChangedEventArgs(ruta))
        End Sub

        Public Sub CloseDocument()
            If _lector Is Nothing Then Return
            ' Closing goes ahead whatever the handlers set in Cancel, whereas in DevExpress
            ' setting Cancel to true keeps the document open.
            RaiseEvent DocumentClosing(Me, New PdfDocumentClosingEventArgs)
            CerrarLector()
            DocumentFilePath = ""
            Recolocar()
            RaiseEvent DocumentChanged(Me, New PdfDocumentChangedEventArgs(""))
        End Sub

        ''' <summary>
        ''' Ventana que pide la contraseña de un documento protegido; Nothing si se cancela.
        ''' </summary>
        Private Shared Function PedirPassword(ruta As String) As String
            Using f As New Form With {.Text = "Documento protegido", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                      .ClientSize = New Size(360, 110), .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim texto As New TextBox With {.Name = "TPassword", .UseSystemPasswordChar = True, .Bounds = New Rectangle(12, 40, 336, 22)}
                Dim aceptar As New Button With {.Name = "BAceptar", .Text = "Aceptar", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(192, 74, 75, 26)}
                Dim cancelar As New Button With {.Name = "BCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(273, 74, 75, 26)}
                f.Controls.AddRange({New Label With {.Text = "Contraseña de " & Path.GetFileName(ruta) & ":", .Bounds = New Rectangle(12, 14, 336, 20)}, texto, aceptar, cancelar})
                f.AcceptButton = aceptar
                f.CancelButton = cancelar
                Return If(f.ShowDialog() = DialogResult.OK, texto.Text, Nothing)
            End Using
        End Function

        Private Sub CerrarLector()
            For Each p In _paginas
                If p.Imagenes IsNot Nothing Then
                    For Each i In p.Imagenes
                        i.Key.Dispose()
                    Next
                End If
            Next
            _paginas.Clear()
            If _lector IsNot Nothing Then _lector.Dispose()
            _lector = Nothing
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return _paginas.Count
            End Get
        End Property

        ''' <summary>
        ''' Lee (una sola vez) las palabras y las imágenes de una página.
        ''' </summary>
        Private Function Contenido(n As Integer) As PaginaVista
            Dim v = _paginas(n - 1)
            If v.Palabras Is Nothing Then
                v.Palabras = New List(Of PalabraVista)
                v.Imagenes = New List(Of KeyValuePair(Of Image, RectangleF))
                Try
                    Dim p = _lector.GetPage(n)
                    ' PdfPig da las posiciones ya giradas (y sólo este extractor junta en palabras el texto girado):
                    ' se vuelven a la página sin girar
                    For Each w In p.GetWords(UglyToad.PdfPig.DocumentLayoutAnalysis.WordExtractor.NearestNeighbourWordExtractor.Instance)
                        If w.Letters.Count = 0 Then Continue For
                        Dim l = w.Letters(0), inicio = SinGiro(v, l.StartBaseLine)
                        v.Palabras.Add(New PalabraVista With {.Texto = w.Text, .Tamano = CSng(l.PointSize), .X = inicio.X, .Y = inicio.Y, .Ancho = Math.Abs(SinGiro(v, w.Letters.Last.EndBaseLine).X - inicio.X)})
                    Next
                    For Each img In p.GetImages()
                        Dim bmp As Image = Nothing
                        Try
                            Dim png As Byte() = Nothing
                            If img.TryGetPng(png) AndAlso png IsNot Nothing Then
                                bmp = New Bitmap(New MemoryStream(png))
                            Else
                                bmp = New Bitmap(New MemoryStream(LectorPdfPig.BytesCrudos(img)))
                            End If
                        Catch ex As Exception
                        End Try
                        If bmp IsNot Nothing Then
                            Dim a = SinGiro(v, img.Bounds.BottomLeft), b = SinGiro(v, img.Bounds.TopRight)
                            v.Imagenes.Add(New KeyValuePair(Of Image, RectangleF)(bmp, RectangleF.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))))
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
            Return v
        End Function

        ''' <summary>
        ''' Punto de la página girada (como lo da PdfPig) en la página sin girar.
        ''' </summary>
        Private Shared Function SinGiro(v As PaginaVista, p As UglyToad.PdfPig.Core.PdfPoint) As PointF
            Select Case v.Giro
                Case 90 : Return New PointF(CSng(v.Alto - p.Y), CSng(p.X))
                Case 180 : Return New PointF(CSng(v.Ancho - p.X), CSng(v.Alto - p.Y))
                Case 270 : Return New PointF(CSng(p.Y), CSng(v.Ancho - p.X))
            End Select
            Return New PointF(CSng(p.X), CSng(p.Y))
        End Function
#End Region

#Region "Zoom y situación de las páginas"
        Public Property ZoomMode As PdfZoomMode
            Get
                Return _zoomMode
            End Get
            Set(value As PdfZoomMode)
                _zoomMode = value
                Recolocar()
            End Set
        End Property

        ''' <summary>
        ''' Zoom en tanto por uno (1 = un píxel por punto PDF).
        ''' </summary>
        Public Property ZoomFactor As Single
            Get
                Return _zoom
            End Get
            Set(value As Single)
                ' The factor is a fraction clamped to the range 0.1 to 8, where 1 is one pixel per
                ' point, whereas DevExpress takes a percentage: 100 there is 1 here, and 250 here
                ' would be cut to 8.
                _zoom = Math.Max(0.1F, Math.Min(8.0F, value))
                _zoomMode = PdfZoomMode.Custom
                Recolocar()
            End Set
        End Property

        Private Sub Recolocar()
            If _paginas.Count > 0 Then
                Dim anchoMax = _paginas.Max(Function(p) p.Ancho)
                Dim altoMax = _paginas.Max(Function(p) p.Alto)
                Dim util = Me.ClientSize
                Select Case _zoomMode
                    Case PdfZoomMode.ActualSize : _zoom = 96.0F / 72.0F
                    Case PdfZoomMode.FitToWidth : _zoom = CSng(Math.Max(0.1, (util.Width - 2 * Separacion - SystemInformation.VerticalScrollBarWidth) / anchoMax))
                    Case PdfZoomMode.FitToVisible : _zoom = CSng(Math.Max(0.1, Math.Min((util.Width - 2 * Separacion) / anchoMax, (util.Height - 2 * Separacion) / altoMax)))
                End Select
                Dim alto = Separacion + _paginas.Sum(Function(p) CInt(p.Alto * _zoom) + Separacion)
                Me.AutoScrollMinSize = New Size(CInt(anchoMax * _zoom) + 2 * Separacion, alto)
            Else
                Me.AutoScrollMinSize = Size.Empty
            End If
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If _zoomMode <> PdfZoomMode.Custom AndAlso _zoomMode <> PdfZoomMode.ActualSize Then Recolocar()
        End Sub

        ''' <summary>
        ''' Rectángulo de la página n en coordenadas de cliente.
        ''' </summary>
        Private Function Marco(n As Integer) As RectangleF
            Dim y As Single = Separacion
            For i = 0 To n - 2
                y += CInt(_paginas(i).Alto * _zoom) + Separacion
            Next
            Dim p = _paginas(n - 1)
            Dim anchoTotal = Math.Max(Me.AutoScrollMinSize.Width, Me.ClientSize.Width)
            Dim x = (anchoTotal - CSng(p.Ancho * _zoom)) / 2
            Return New RectangleF(x + Me.AutoScrollPosition.X, y + Me.AutoScrollPosition.Y, CSng(p.Ancho * _zoom), CSng(p.Alto * _zoom))
        End Function

        ''' <summary>
        ''' Página (desde 1) que ocupa el centro de la vista.
        ''' </summary>
        Public Property CurrentPageNumber As Integer
            Get
                If _paginas.Count = 0 Then Return 0
                Dim centro = Me.ClientSize.Height / 2
                For n = 1 To _paginas.Count
                    If Marco(n).Bottom + Separacion >= centro Then Return n
                Next
                Return _paginas.Count
            End Get
            Set(value As Integer)
                If _paginas.Count = 0 Then Return
                value = Math.Max(1, Math.Min(value, _paginas.Count))
                Dim m = Marco(value)
                Me.AutoScrollPosition = New Point(-Me.AutoScrollPosition.X, CInt(m.Top - Me.AutoScrollPosition.Y - Separacion))
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Posición en el documento (página y punto PDF) de un punto de la pantalla del visor.
        ''' Fuera de las páginas se toma la más cercana en vertical.
        ''' </summary>
        Public Function GetDocumentPosition(p As Point, Optional enPagina As Boolean = False) As PdfDocumentPosition
            If _paginas.Count = 0 Then Return Nothing
            Dim elegida = 1
            For n = 1 To _paginas.Count
                Dim m = Marco(n)
                If p.Y <= m.Bottom + Separacion / 2 Then elegida = n : Exit For
                elegida = n
            Next
            Dim r = Marco(elegida)
            Dim x = (p.X - r.Left) / _zoom
            Dim y = _paginas(elegida - 1).Alto - (p.Y - r.Top) / _zoom
            If enPagina Then
                x = Math.Max(0, Math.Min(x, _paginas(elegida - 1).Ancho))
                y = Math.Max(0, Math.Min(y, _paginas(elegida - 1).Alto))
            End If
            Return New PdfDocumentPosition(elegida, New PdfPoint(x, y))
        End Function

        Public Function GetClientPoint(pos As PdfDocumentPosition) As PointF
            If pos Is Nothing OrElse _paginas.Count = 0 Then Return PointF.Empty
            Dim n = Math.Max(1, Math.Min(pos.PageNumber, _paginas.Count))
            Dim r = Marco(n)
            Return New PointF(CSng(r.Left + pos.Point.X * _zoom), CSng(r.Top + (_paginas(n - 1).Alto - pos.Point.Y) * _zoom))
        End Function
#End Region

#Region "Pintado e impresión"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            For n = 1 To _paginas.Count
                Dim m = Marco(n)
                If m.Bottom < e.ClipRectangle.Top OrElse m.Top > e.ClipRectangle.Bottom Then Continue For
                DibujarPagina(e.Graphics, n, m)
            Next
            ' Después, lo que dibujen los manejadores de Paint (selecciones) queda encima
            MyBase.OnPaint(e)
        End Sub

        Private Sub DibujarPagina(g As Graphics, n As Integer, marco As RectangleF, Optional enPantalla As Boolean = True)
            Dim v = Contenido(n)
            Dim escala = marco.Width / CSng(v.Ancho)
            If enPantalla Then
                g.FillRectangle(Brushes.White, marco)
                g.DrawRectangle(Pens.Black, marco.X, marco.Y, marco.Width, marco.Height)
            End If
            ' La página sin girar se dibuja girada como un todo alrededor del centro de su marco
            Dim estado = g.Save()
            g.TranslateTransform(marco.Left + marco.Width / 2, marco.Top + marco.Height / 2)
            g.RotateTransform(v.Giro)
            If v.Giro Mod 180 <> 0 Then marco.Size = New SizeF(marco.Height, marco.Width)
            marco.Location = New PointF(-marco.Width / 2, -marco.Height / 2)
            Dim alto0 = marco.Height / escala
            Dim aCliente = Function(r As RectangleF) New RectangleF(marco.Left + r.Left * escala, marco.Top + (alto0 - r.Bottom) * escala, r.Width * escala, r.Height * escala)
            For Each i In v.Imagenes
                Try
                    g.DrawImage(i.Key, aCliente(i.Value))
                Catch ex As Exception
                End Try
            Next
            ' Words keep neither the PDF's font nor its colour: each is drawn black in a generic
            ' sans-serif face, whereas DevExpress draws the text with the document's own fonts and
            ' colours.
            For Each w In v.Palabras
                Dim alto = w.Tamano * escala
                If alto < 2 Then Continue For
                ' La letra de pantalla se estrecha si hace falta para que la palabra ocupe lo mismo que en el PDF
                Using f0 As New Font(FontFamily.GenericSansSerif, alto, GraphicsUnit.Pixel)
                    Dim medida = g.MeasureString(w.Texto, f0, PointF.Empty, StringFormat.GenericTypographic).Width
                    If medida > 0 AndAlso w.Ancho > 0 Then alto = Math.Min(alto, alto * w.Ancho * escala / medida)
                End Using
                Using f As New Font(FontFamily.GenericSansSerif, alto, GraphicsUnit.Pixel)
                    ' La línea base queda a unas cuatro quintas partes de la altura de la letra
                    g.DrawString(w.Texto, f, Brushes.Black, marco.Left + w.X * escala - alto * 0.15F, marco.Top + (alto0 - w.Y) * escala - alto * 0.95F)
                End Using
            Next
            g.Restore(estado)
        End Sub

        ''' <summary>
        ''' Imprime todas las páginas (o las del rango de los ajustes), cada una ajustada a la hoja.
        ''' </summary>
        Public Sub Print(ajustes As PdfPrinterSettings)
            If _paginas.Count = 0 Then Return
            Using pd As New PrintDocument()
                If ajustes IsNot Nothing AndAlso ajustes.Settings IsNot Nothing Then pd.PrinterSettings = ajustes.Settings
                pd.DocumentName = Path.GetFileName(DocumentFilePath)
                If ShowPrintStatusDialog Then
                    pd.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController())
                Else
                    pd.PrintController = New StandardPrintController()
                End If
                Dim desde = 1, hasta = _paginas.Count
                If pd.PrinterSettings.PrintRange = PrintRange.SomePages Then
                    desde = Math.Max(1, pd.PrinterSettings.FromPage)
                    hasta = Math.Min(_paginas.Count, Math.Max(desde, pd.PrinterSettings.ToPage))
                End If
                Dim actual = desde
                AddHandler pd.PrintPage, Sub(s, e)
                                             Dim v = _paginas(actual - 1)
                                             Dim area = e.MarginBounds
                                             Dim esc = Math.Min(area.Width / v.Ancho, area.Height / v.Alto)
                                             Dim m As New RectangleF(area.Left, area.Top, CSng(v.Ancho * esc), CSng(v.Alto * esc))
                                             DibujarPagina(e.Graphics, actual, m, False)
                                             actual += 1
                                             e.HasMorePages = (actual <= hasta)
                                         End Sub
                pd.Print()
            End Using
        End Sub
#End Region

#Region "Barras y cinta"
        ''' <summary>
        ''' Cinta del visor en el formulario que lo contiene, con una página de órdenes básicas.
        ''' </summary>
        Public Sub CreateRibbon(Optional tipo As PdfViewerToolbarKind = PdfViewerToolbarKind.Main)
            ' The toolbar kind argument is ignored and the same three groups are always built,
            ' whereas DevExpress uses it to choose which toolbars to create.
            Dim cinta As New RibbonControl()
            Dim pagina As New RibbonPage("Visor PDF")
            cinta.Pages.Add(pagina)
            For Each grupo In Ordenes()
                Dim g As New RibbonPageGroup(grupo.Key)
                pagina.Groups.Add(g)
                For Each orden In grupo.Value
                    Dim bi As New BarButtonItem(cinta.Manager, orden.Key)
                    Dim accion = orden.Value
                    AddHandler bi.ItemClick, Sub(s, e) accion()
                    g.ItemLinks.Add(bi)
                Next
            Next
            Dim contenedor = If(Me.Parent, CType(Me, Control))
            contenedor.Controls.Add(cinta)
        End Sub

        ''' <summary>
        ''' Barra de herramientas del visor en el formulario que lo contiene.
        ''' </summary>
        Public Sub CreateBars()
            Dim manager As New BarManager()
            Dim barra As New Bar() With {.BarName = "Visor PDF", .Text = "Visor PDF", .DockStyle = BarDockStyle.Top}
            manager.Bars.Add(barra)
            Dim primero = True
            For Each grupo In Ordenes()
                For i = 0 To grupo.Value.Count - 1
                    Dim bi As New BarButtonItem(manager, grupo.Value(i).Key)
                    Dim accion = grupo.Value(i).Value
                    AddHandler bi.ItemClick, Sub(s, e) accion()
                    barra.ItemLinks.Add(bi).BeginGroup = (i = 0 AndAlso Not primero)
                Next
                primero = False
            Next
            manager.Form = If(Me.Parent, CType(Me, Control))
        End Sub

        Private Function Ordenes() As List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of String, Action))))
            Dim r As New List(Of KeyValuePair(Of String, List(Of KeyValuePair(Of String, Action))))
            r.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of String, Action)))("Archivo", New List(Of KeyValuePair(Of String, Action)) From {
                New KeyValuePair(Of String, Action)("Abrir", AddressOf Abrir),
                New KeyValuePair(Of String, Action)("Imprimir", AddressOf Imprimir)}))
            r.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of String, Action)))("Navegación", New List(Of KeyValuePair(Of String, Action)) From {
                New KeyValuePair(Of String, Action)("Página anterior", Sub() CurrentPageNumber -= 1),
                New KeyValuePair(Of String, Action)("Página siguiente", Sub() CurrentPageNumber += 1)}))
            r.Add(New KeyValuePair(Of String, List(Of KeyValuePair(Of String, Action)))("Zoom", New List(Of KeyValuePair(Of String, Action)) From {
                New KeyValuePair(Of String, Action)("Acercar", Sub() ZoomFactor = _zoom * 1.25F),
                New KeyValuePair(Of String, Action)("Alejar", Sub() ZoomFactor = _zoom / 1.25F),
                New KeyValuePair(Of String, Action)("Ajustar", Sub() ZoomMode = PdfZoomMode.FitToVisible)}))
            Return r
        End Function

        Private Sub Abrir()
            Using dlg As New OpenFileDialog With {.Filter = "PDF|*.pdf"}
                Try
                    If dlg.ShowDialog(Me) = DialogResult.OK Then LoadDocument(dlg.FileName)
                Catch ex As Exception
                    ' Un archivo que no se puede abrir (no es PDF, contraseña cancelada) se dice y el visor sigue abierto
                    MessageBox.Show(ex.GetBaseException().Message, "Visor PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Sub

        Private Sub Imprimir()
            Using dlg As New PrintDialog With {.AllowSomePages = True, .UseEXDialog = True}
                dlg.PrinterSettings.MinimumPage = 1
                dlg.PrinterSettings.MaximumPage = Math.Max(1, _paginas.Count)
                If dlg.ShowDialog(Me) = DialogResult.OK Then Print(New PdfPrinterSettings(dlg.PrinterSettings))
            End Using
        End Sub
#End Region

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then CerrarLector()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
