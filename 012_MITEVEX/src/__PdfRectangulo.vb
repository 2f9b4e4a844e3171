' Draws a translucent rectangle over the pages of a DevExpress PdfViewer, optionally with a text
' label, and can let the user define it by dragging with the left mouse button. Both constructors
' attach a Paint handler to the viewer. The first can also attach mouse handlers that record a
' start and end PdfDocumentPosition and raise NuevaSeleccion on release. Derived properties sort
' the two stored positions into min/max corners and convert them to viewer client pixels for
' drawing, or to centimetres for display and text. Dispose detaches the handlers from the viewer
' and releases the fallback font.
Option Strict On
Option Explicit On
Imports DevExpress.XtraPdfViewer
Imports DevExpress.Pdf
Imports DevExpress.Pdf.Native
Imports System.Drawing
Imports EVROLIN.Datos
Imports TallaVik

Public Class __PdfRectangulo
Implements IDisposable
    Private _pdfViewer As DevExpress.XtraPdfViewer.PdfViewer
    ''' <summary>
    ''' True only between a left-button MouseDown and the next MouseUp; MouseMove updates the end
    ''' corner only while it is set, so moving the mouse without pressing does nothing.
    ''' </summary>
    Private _botonRatonApretado As Boolean
    ''' <summary>
    ''' Records whether the mouse handlers were attached, so Dispose removes them only when the
    ''' selection constructor added them.
    ''' </summary>
    Private _hayEventosSeleccion As Boolean
    ''' <summary>
    ''' Fallback font created by this instance when no FuenteTexto is supplied; it is owned here and
    ''' disposed in Dispose, unlike a font assigned from outside.
    ''' </summary>
    Private _fuenteCreada As Font
    Public Event NuevaSeleccion(sender As __PdfRectangulo, e As MouseEventArgs)

    Public Property Id As String
    Public Property Texto As String
    Public Property FuenteTexto As Font
    Public Property ColorTexto As Color = Color.DarkBlue
    ''' <summary>
    ''' Alpha channel shared by the fill and the text brush; Color.FromArgb rejects values outside 0
    ''' to 255.
    ''' </summary>
    Public Property Alpha As Integer = 128
    Public Property ColorRelleno As Color = Color.Aqua
    Private _EsRectanguloSeleccion As Boolean

    '********************************** Constructor mínimo, con recubrimiento de eventos de selección ********************************
    Public Sub New(pdfViewer_ As DevExpress.XtraPdfViewer.PdfViewer, generarEventosSeleccion As Boolean)
        ' Interactive mode: the rectangle starts empty and is defined by the user's drag.
        _pdfViewer = pdfViewer_

        If generarEventosSeleccion Then
            ' Interceptar raton
            AddHandler _pdfViewer.MouseDown, AddressOf PdfViewer1_MouseDown
            AddHandler _pdfViewer.MouseMove, AddressOf PdfViewer1_MouseMove
            AddHandler _pdfViewer.MouseUp, AddressOf PdfViewer1_MouseUp
            _hayEventosSeleccion = True
        End If
        ' Interceptar el pintado de la hoja
        AddHandler _pdfViewer.Paint, AddressOf PdfViewer1_Paint
    End Sub
    '********************************** Constructor para rectángulo *******************************************************
    Public Sub New(pdfViewer_ As DevExpress.XtraPdfViewer.PdfViewer, posicionIni_ As DevExpress.Pdf.PdfDocumentPosition,
                   posicionFin_ As DevExpress.Pdf.PdfDocumentPosition)
        ' Fixed mode: the rectangle comes from two known positions and no mouse handlers are
        ' attached. Nothing invalidates the viewer here, so it shows on the next repaint.
        _pdfViewer = pdfViewer_

        PosicionIni = posicionIni_
        PosicionFin = posicionFin_

        ' Interceptar el pintado de la hoja
        AddHandler _pdfViewer.Paint, AddressOf PdfViewer1_Paint
    End Sub
    '********************************** Evento para marcar el recuadro **************************************************
    Private Sub PdfViewer1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        'Actualizar posición inicio
        Try
            If e.Button = MouseButtons.Left Then
                ' A new press starts a fresh selection: the start corner is set and the end is
                ' cleared, so Hay is False and nothing is filled until the mouse moves.
                PosicionIni = _pdfViewer.GetDocumentPosition(e.Location)
                PosicionFin = Nothing
                _botonRatonApretado = True
                ' Invalidate forces a Paint so the previous rectangle disappears at once.
                _pdfViewer.Invalidate()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub PdfViewer1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        'Actualizar posición final
        Try

            If _botonRatonApretado Then
                ' Each move replaces the end corner, and the repaint shows the rectangle following
                ' the cursor.
                PosicionFin = _pdfViewer.GetDocumentPosition(e.Location)
                _pdfViewer.Invalidate()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PdfViewer1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Runs for any button and is not gated by _botonRatonApretado, so NuevaSeleccion fires on
        ' every mouse-up over the viewer; subscribers should check Hay before using the area.
        _botonRatonApretado = False
        RaiseEvent NuevaSeleccion(Me, e)

    End Sub
    '********************************** Evento de repintado para el control pdfviewer *************************************
    Private Sub PdfViewer1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs)
        ' Exceptions from drawing are swallowed so a bad position, font or Alpha cannot break the
        ' viewer's own painting.
        Try
            ' The fill is drawn first so the label is painted on top of it.
            Dibujar(e.Graphics)
            ' Texto ********************************************************************************************************
            If Texto <> "" Then
                ' asegurarse que haya una fuente
                If FuenteTexto Is Nothing Then
                    ' The fallback font is created once and reused on later repaints, and it is
                    ' assigned to FuenteTexto so later paints skip this branch.
                    If _fuenteCreada Is Nothing Then _fuenteCreada = New Font("Courier New", 10)
                    FuenteTexto = _fuenteCreada
                End If
                Using bru As New SolidBrush(Color.FromArgb(Alpha, ColorTexto))
                    ' The label is anchored at the rectangle's top-left corner in client pixels.
                    Dim p As PointF = New PointF(Me.X1_cliente, Me.Y1_cliente)
                    e.Graphics.DrawString(Me.Texto, FuenteTexto, bru, p)
                End Using
            End If


        Catch ex As Exception

        End Try
    End Sub
    Public ReadOnly Property EsRectanguloSeleccion As Boolean
        Get
            Return _EsRectanguloSeleccion
        End Get
    End Property

    ''' <summary>
    ''' A page number of 0 means that position is unset. For example, ini = 3 and fin = 0 gives 3,
    ''' and ini = 2 and fin = 5 gives 2.
    ''' </summary>
    Public ReadOnly Property PaginaMin As Integer
        Get
            Dim ini As Integer = Me.PaginaIni
            Dim fin As Integer = Me.PaginaFin
            If ini = 0 Then Return fin
            If fin = 0 Then Return ini
            Return Math.Min(ini, fin)
        End Get
    End Property
    Public ReadOnly Property PaginaMax As Integer
        Get
            Dim ini As Integer = Me.PaginaIni
            Dim fin As Integer = Me.PaginaFin
            If ini = 0 Then Return fin
            If fin = 0 Then Return ini
            Return Math.Max(ini, fin)
        End Get
    End Property
    Public ReadOnly Property PaginaIni As Integer
        Get
            If Me.PosicionIni IsNot Nothing Then Return Me.PosicionIni.PageNumber
            Return 0
        End Get
    End Property
    Public ReadOnly Property PaginaFin As Integer
        Get
            If Me.PosicionFin IsNot Nothing Then Return Me.PosicionFin.PageNumber
            Return 0
        End Get
    End Property
    Public Property PosicionIni As PdfDocumentPosition
    Public Property PosicionFin As PdfDocumentPosition
    ''' <summary>
    ''' True only when both corners exist; every pdf, cm and drawing property below returns zeros or
    ''' an empty value otherwise.
    ''' </summary>
    Public ReadOnly Property Hay As Boolean
        Get
            If Me.PosicionIni Is Nothing OrElse Me.PosicionFin Is Nothing Then Return False
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Point1 is the minimum-X, minimum-Y corner and Point2 the maximum corner, whatever direction
    ''' the user dragged.
    ''' </summary>
    Public ReadOnly Property Point1 As PdfPoint
        Get
            Return New PdfPoint(X1_pdf, Y1_pdf)
        End Get
    End Property
    Public ReadOnly Property Point2 As PdfPoint
        Get
            Return New PdfPoint(X2_pdf, Y2_pdf)
        End Get
    End Property
    Public ReadOnly Property P1 As PdfDocumentPosition
        Get
            ' P1 pairs the minimum corner with the end page, and P2 pairs the maximum corner with
            ' the start page.
            Return New PdfDocumentPosition(Me.PaginaFin, Me.Point1)   ' Porque se ha unido el web de configuración de presupuesto con el de la imposición
        End Get
    End Property
    Public ReadOnly Property P2 As PdfDocumentPosition
        Get
            Return New PdfDocumentPosition(Me.PaginaIni, Me.Point2)   ' porque se ha unido el web de configuración de presupuesto con el de la imposición
        End Get
    End Property
    Public ReadOnly Property Rectangulo_pdf As PdfRectangle
        Get
            Return New PdfRectangle(X1_pdf, Y1_pdf, X2_pdf, Y2_pdf)
        End Get
    End Property
    Public ReadOnly Property Area_pdf As PdfDocumentArea
        Get
            ' The area is placed on the start page only, even when the drag ended on another page.
            Return New PdfDocumentArea(Me.PaginaIni, Me.Rectangulo_pdf)
        End Get
    End Property
    Public ReadOnly Property X1_pdf As Double
        Get
            ' Min and max normalise the drag direction. A drag from X = 300 to X = 100 gives
            ' X1_pdf = 100 and X2_pdf = 300.
            If Me.Hay Then Return Math.Min(Me.PosicionIni.Point.X, Me.PosicionFin.Point.X)
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property X2_pdf As Double
        Get
            If Me.Hay Then Return Math.Max(Me.PosicionIni.Point.X, Me.PosicionFin.Point.X)
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property Y1_pdf As Double
        Get
            If Me.Hay Then Return Math.Min(Me.PosicionIni.Point.Y, Me.PosicionFin.Point.Y)
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property Y2_pdf As Double
        Get
            If Me.Hay Then Return Math.Max(Me.PosicionIni.Point.Y, Me.PosicionFin.Point.Y)
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property PosicionIni_Cliente As PointF
        Get
            If Me.PosicionIni Is Nothing Then Return New PointF(0, 0)
            ' Converts the page position to viewer client pixels, so the result changes with zoom
            ' and scroll and must be read again at each paint.
            Return _pdfViewer.GetClientPoint(PosicionIni)
        End Get
    End Property
    Public ReadOnly Property PosicionFin_Cliente As PointF
        Get
            If Me.PosicionFin Is Nothing Then Return New PointF(0, 0)
            Return _pdfViewer.GetClientPoint(PosicionFin)
        End Get
    End Property
    Public ReadOnly Property X1_cliente() As Single
        Get
            Return Math.Min(PosicionIni_Cliente.X, PosicionFin_Cliente.X)
        End Get
    End Property
    Public ReadOnly Property X2_cliente() As Single
        Get
            Return Math.Max(PosicionIni_Cliente.X, PosicionFin_Cliente.X)
        End Get

    End Property
    Public ReadOnly Property Y1_cliente() As Single
        Get
            Return Math.Min(PosicionIni_Cliente.Y, PosicionFin_Cliente.Y)
        End Get
    End Property
    Public ReadOnly Property Y2_cliente() As Single
        Get
            Return Math.Max(PosicionIni_Cliente.Y, PosicionFin_Cliente.Y)
        End Get
    End Property
    Function EstaDentro(ByVal pdp As PdfDocumentPosition) As Boolean   'En imposición no se tienen en cuenta las diferentes páginas, sólo vale el punto dentro o no
        If Me.Hay Then
            ' Bounds are inclusive, so a point exactly on an edge counts as inside.
            If pdp.Point.X >= X1_pdf AndAlso pdp.Point.X <= X2_pdf Then
                If pdp.Point.Y >= Y1_pdf AndAlso pdp.Point.Y <= Y2_pdf Then Return True
                Return False
            End If
            Return False
        End If
        Return False
    End Function
    Function EstaDentro(ByVal p As Point) As Boolean
        If Me.Hay Then
            ' The client pixel point is first mapped to a document position by the viewer, then
            ' tested in PDF points.
            Return EstaDentro(_pdfViewer.GetDocumentPosition(p))
        End If
        Return False
    End Function
    ' Rectángulo en el que se indican las coordenadas del pdf
    Public Shared Function __PdfDocArea(ByVal pagina As Integer, coordenadasPuntoComa_cm As String) As PdfDocumentArea
        Dim cx1_cm As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim cy1_cm As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim cx2_cm As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim cy2_cm As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Return __PdfDocArea(pagina, cx1_cm, cy1_cm, cx2_cm, cy2_cm)
    End Function
    Public Shared Function __PdfDocArea(ByVal pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As PdfDocumentArea
        ' The corners are swapped into ascending order so the rectangle is valid whatever order
        ' the caller gives.
        If x1_cm > x2_cm Then Swap(x1_cm, x2_cm)
        If y1_cm > y2_cm Then Swap(y1_cm, y2_cm)
        ' For example, x1 = 10 cm and x2 = 2 cm are swapped, then converted to about 56.69 and
        ' 283.46 points.
        Dim cx1_pdf As Double = __A_pdf(x1_cm)
        Dim cy1_pdf As Double = __A_pdf(y1_cm)
        Dim cx2_pdf As Double = __A_pdf(x2_cm)
        Dim cy2_pdf As Double = __A_pdf(y2_cm)
        Dim rect_pdf As PdfRectangle = New PdfRectangle(cx1_pdf, cy1_pdf, cx2_pdf, cy2_pdf)
        Return New PdfDocumentArea(pagina, rect_pdf)
    End Function
    Public ReadOnly Property Posicion_SupIzq_cm As PointF
        Get
            If Me.Hay Then
                ' PDF Y grows upward, so the visual top-left corner uses the largest Y (Y2_pdf).
                Return New PointF(CSng(__A_cm(Me.X1_pdf)), CSng(__A_cm(Me.Y2_pdf)))
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Posicion_InfIzq_cm As PointF
        Get
            If Me.Hay Then
                Return New PointF(CSng(__A_cm(Me.X1_pdf)), CSng(__A_cm(Me.Y1_pdf)))
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property X1_cm As Double
        Get
            Return __A_cm(Me.X1_pdf)
        End Get
    End Property
    Public ReadOnly Property Y1_cm As Double
        Get
            Return __A_cm(Me.Y1_pdf)
        End Get
    End Property
    Public ReadOnly Property X2_cm As Double
        Get
            Return __A_cm(Me.X2_pdf)
        End Get
    End Property
    Public ReadOnly Property Y2_cm As Double
        Get
            Return __A_cm(Me.Y2_pdf)
        End Get
    End Property
    Public ReadOnly Property TextoCoordenadas_cm As String
        Get
            If Not Hay Then Return ""
            ' Each value is rounded to at most two decimals, separated by semicolons, for example
            ' "2;3;10;5". The decimal separator follows the current culture.
            Return X1_cm.ToString("0.##") + ";" + Y1_cm.ToString("0.##") + ";" + X2_cm.ToString("0.##") + ";" + Y2_cm.ToString("0.##")
        End Get
    End Property
    Public ReadOnly Property Ancho_cm As Double
        Get
            If Me.Hay Then
                ' The width is taken in points, then converted. For example, 283.46 - 56.69 =
                ' 226.77 points, which is about 8 cm.
                Return __A_cm(X2_pdf - X1_pdf)
            End If
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property Alto_cm As Double
        Get
            If Me.Hay Then
                Return __A_cm(Y2_pdf - Y1_pdf)
            End If
            Return 0.0
        End Get
    End Property
    Public ReadOnly Property Tamano_cm As SizeF
        Get
            If Me.Hay Then
                Return New SizeF(CSng(Ancho_cm), CSng(Alto_cm))
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Rectangulo_InfIzq_cm As RectangleF
        Get
            If Me.Hay Then
                ' The location is the bottom-left corner in PDF orientation, and the width and
                ' height are the same as in Rectangulo_SupIzq_cm.
                Return New RectangleF(Posicion_InfIzq_cm, Tamano_cm)
            End If
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Rectangulo_SupIzq_cm As RectangleF
        Get
            If Me.Hay Then
                Return New RectangleF(Posicion_SupIzq_cm, Tamano_cm)
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns whether anything was drawn. Client coordinates are recomputed on each call, so the
    ''' fill tracks the viewer's current zoom and scroll.
    ''' </summary>
    Function Dibujar(ByVal g As Graphics) As Boolean
        If Hay Then
            Using brocha As New SolidBrush(Color.FromArgb(Me.Alpha, Me.ColorRelleno))
                g.FillRectangle(brocha, RectangleF.FromLTRB(Me.X1_cliente, Me.Y1_cliente, Me.X2_cliente, Me.Y2_cliente))
            End Using
            Return True
        End If
        Return False
    End Function
    ' ****************************************************************************************************
    ' *********************************** gestión de conversiones ****************************************
    Public Shared __inch_cm As Double = 0.035277777777777776  ' 0,03527777777
    Public Shared Function __A_pdf(ByVal valor_cm As Double) As Double
        Return valor_cm / __inch_cm
    End Function
    Public Shared Function __A_cm(ByVal coordenada_pdf As Double) As Double
        Return coordenada_pdf * __inch_cm
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeated Dispose calls do nothing after the first one.
        If Not Me.disposedValue Then
            If disposing Then
                ' Eliminar todas las referencias de eventos de formulario

                '********** Eliminar los recubrimientos de eventos
                If _hayEventosSeleccion Then
                    ' These handlers must be removed, or the viewer keeps this instance alive and
                    ' keeps calling its handlers.
                    RemoveHandler _pdfViewer.MouseDown, AddressOf PdfViewer1_MouseDown
                    RemoveHandler _pdfViewer.MouseMove, AddressOf PdfViewer1_MouseMove
                    RemoveHandler _pdfViewer.MouseUp, AddressOf PdfViewer1_MouseUp
                    _hayEventosSeleccion = False
                End If
                ' The Paint handler is always removed, because both constructors attach it.
                RemoveHandler _pdfViewer.Paint, AddressOf PdfViewer1_Paint
                '*********** Vaciar las referencias
                Me.PosicionIni = Nothing
                Me.PosicionFin = Nothing
                Me.Id = ""
                Me.Texto = Nothing
                ' An externally assigned font is only released from this reference, not disposed,
                ' because the caller owns it.
                Me.FuenteTexto = Nothing
                If _fuenteCreada IsNot Nothing Then
                    _fuenteCreada.Dispose()
                    _fuenteCreada = Nothing
                End If

            End If

            Me.disposedValue = True
        End If
    End Sub

    ' Visual Basic agrega este código para implementar correctamente el modelo descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        ' Stops the garbage collector from running a finalizer for an object that has already been
        ' cleaned up.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
