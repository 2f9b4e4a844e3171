' Static drawing helpers for lines, relative lines, rectangles, circles, text and arrows on a GDI+
' Graphics, all sharing one set of fields. The overloads for each shape funnel into a single core
' method. Double overloads narrow their arguments to Single. Overloads that take a Pen, Brush or
' Font store it in the shared fields before delegating, so it stays selected for later calls.
' Shared X and Y act as a pen position: each successful draw moves it, and overloads without a
' start point begin there. When Linea or Texto receive a Nothing Graphics, they return DXF text
' through the ByRef DatosDxf instead of drawing.
Imports MITEVEX
Imports EVROLIN

Public Class Dibujo
    ''' <summary>
    ''' Current pen position, shared by every call. A draw leaves it at a line end, a circle or text
    ''' origin, a rectangle's far corner or an arrow tip, and the overloads without a start point
    ''' read it.
    ''' </summary>
    Public Shared X As Single
    Public Shared Y As Single
    ''' <summary>
    ''' Current pen, brush and font, shared by every call. They stay set until another overload
    ''' replaces them; a Nothing pen becomes Pens.Black at draw time.
    ''' </summary>
    Public Shared _Pluma As Pen
    Public Shared _Brocha As Brush
    Public Shared _Fuente As Font

    ''' <summary>
    ''' Marks a point by drawing a circle of radius 0.01 through Circulo, which also moves X and Y
    ''' to it. On failure it returns False, the default value of a Boolean function that ends
    ''' without Return.
    ''' </summary>
    Public Shared Function Punto(ByRef SD As Graphics, ByVal X1 As Single, ByRef Y1 As Single) As Boolean
        Try
            X = X1
            Y = Y1
            Circulo(SD, X1, Y1, 0.01)
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function
    Public Shared Function Linea(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef DatosDxf As String = "") As Boolean
        Return Linea(SD, Pluma, CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), DatosDxf)
    End Function
    ''' <summary>
    ''' The given pen replaces _Pluma for good, so later calls without a pen draw with it as well.
    ''' </summary>
    Public Shared Function Linea(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Pluma = Pluma
            Return Linea(SD, X1, Y1, X2, Y2, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Linea(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef DatosDxf As String = "") As Boolean
        Return Linea(SD, Pluma, CSng(X2), CSng(Y2), DatosDxf)
    End Function
    ''' <summary>
    ''' Starts the line at the current X, Y. For example, after a line ending at (10, 5), a call
    ''' with X2=20 and Y2=5 draws from (10, 5) to (20, 5).
    ''' </summary>
    Public Shared Function Linea(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Pluma = Pluma
            Return Linea(SD, X, Y, X2, Y2, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Linea(ByRef SD As Graphics, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            Return Linea(SD, X, Y, X2, Y2, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Linea(ByRef SD As Graphics, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef DatosDxf As String = "") As Boolean
        Return Linea(SD, CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), DatosDxf)
    End Function

    ''' <summary>
    ''' Core line method that every Linea and LineaR overload reaches. Unlike the others, it catches
    ''' exceptions without reporting them and simply returns False.
    ''' </summary>
    Public Shared Function Linea(ByRef SD As Graphics, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            If _Pluma Is Nothing Then _Pluma = Pens.Black
            ' A Nothing Graphics switches this method to DXF output. DatosDxf receives the string
            ' that EVROLIN.Dibujo.DXF.Linea builds from both points with Z set to 0, and that
            ' string travels back ByRef through every caller in the chain.
            If SD Is Nothing Then
                DatosDxf = EVROLIN.Dibujo.DXF.Linea(X1, Y1, 0, X2, Y2, 0, "")
            Else
                SD.DrawLine(_Pluma, X1, Y1, X2, Y2)
            End If

            ' The position is updated in both the screen mode and the DXF mode, so relative calls
            ' chain the same way in either.
            X = X2
            Y = Y2
            Return True
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Relative line: the end point is the start plus the increments. For example, (5, 5) with
    ''' IncX=10 and IncY=-2 ends at (15, 3). Drawing and DXF output are left to Linea.
    ''' </summary>
    Public Shared Function LineaR(ByRef SD As Graphics, ByVal X1 As Single, ByVal Y1 As Single, ByVal IncX As Single, ByVal IncY As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            If _Pluma Is Nothing Then _Pluma = Pens.Black
            Dim X2 As Single = X1 + IncX
            Dim Y2 As Single = Y1 + IncY

            Return Linea(SD, X1, Y1, X2, Y2, DatosDxf)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function LineaR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal IncX As Single, ByVal IncY As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Pluma = Pluma
            Return LineaR(SD, X1, Y1, IncX, IncY, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Starts at the current position, so repeated calls trace a connected polyline.
    ''' </summary>
    Public Shared Function LineaR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal IncX As Single, ByVal IncY As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Pluma = Pluma
            Return LineaR(SD, X, Y, IncX, IncY, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function LineaR(ByRef SD As Graphics, ByVal IncX As Single, ByVal IncY As Single, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            Return LineaR(SD, X, Y, IncX, IncY, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' This Double form always passes Rellenar as False, so it never fills.
    ''' </summary>
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal X1 As Double, ByVal Y1 As Double, ByVal IncX As Double, ByVal IncY As Double) As Boolean
        Return RectanguloR(SD, CSng(X1), CSng(Y1), CSng(IncX), CSng(IncY), False)
    End Function
    ''' <summary>
    ''' Core rectangle method. It has no DXF mode, so a Nothing Graphics throws an exception, which
    ''' is reported and yields False.
    ''' </summary>
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal X1 As Single, ByVal Y1 As Single, ByVal IncX As Single, ByVal IncY As Single, Optional ByVal Rellenar As Boolean = False) As Boolean
        Try
            If _Pluma Is Nothing Then _Pluma = Pens.Black
            ' Filling happens only when asked and only if a brush is set. The fill is done before
            ' the outline so the border stays visible on top.
            If Rellenar And Not _Brocha Is Nothing Then SD.FillRectangle(_Brocha, X1, Y1, IncX, IncY)
            SD.DrawRectangle(_Pluma, X1, Y1, IncX, IncY)
            ' The position moves to the opposite corner. For example, X1=10, Y1=20, IncX=30 and
            ' IncY=40 leave X=40 and Y=60.
            X = X1 + IncX
            Y = Y1 + IncY
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try
    End Function

    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal IncX As Double, ByVal IncY As Double, Optional ByVal Rellenar As Boolean = False) As Boolean
        Return RectanguloR(SD, Pluma, CSng(X1), CSng(Y1), CSng(IncX), CSng(IncY), Rellenar)
    End Function
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal IncX As Single, ByVal IncY As Single, Optional ByVal Rellenar As Boolean = False) As Boolean
        Try
            _Pluma = Pluma
            Return RectanguloR(SD, X1, Y1, IncX, IncY, Rellenar)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal IncX As Double, ByVal IncY As Double) As Boolean
        Return RectanguloR(SD, Pluma, CSng(IncX), CSng(IncY))
    End Function
    ''' <summary>
    ''' The rectangle starts at the current position and is never filled.
    ''' </summary>
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal IncX As Single, ByVal IncY As Single) As Boolean
        Try
            _Pluma = Pluma
            Return RectanguloR(SD, X, Y, IncX, IncY, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal IncX As Double, ByVal IncY As Double) As Boolean
        Return RectanguloR(SD, CSng(IncX), CSng(IncY))
    End Function
    Public Shared Function RectanguloR(ByRef SD As Graphics, ByVal IncX As Single, ByVal IncY As Single) As Boolean
        Try
            Return RectanguloR(SD, X, Y, IncX, IncY, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Public Shared Function Circulo(ByRef SD As Graphics, ByVal Xc As Double, ByVal Yc As Double, ByVal Radio As Double, Optional ByVal Rellenar As Boolean = False) As Boolean
        Return Circulo(SD, CSng(Xc), CSng(Yc), CSng(Radio), Rellenar)
    End Function
    ''' <summary>
    ''' Core circle method. It draws in the bounding square of side 2*Radio, with its corner at the
    ''' center minus the radius. For example, Xc=50, Yc=50 and Radio=10 give the box (40, 40, 20,
    ''' 20). The position is left at the center, not on the edge.
    ''' </summary>
    Public Shared Function Circulo(ByRef SD As Graphics, ByVal Xc As Single, ByVal Yc As Single, ByVal Radio As Single, Optional ByVal Rellenar As Boolean = False) As Boolean
        Try
            If _Pluma Is Nothing Then _Pluma = Pens.Black
            Dim Diametro As Single = 2 * Radio
            If Rellenar And Not _Brocha Is Nothing Then SD.FillEllipse(_Brocha, Xc - Radio, Yc - Radio, Diametro, Diametro)
            SD.DrawEllipse(_Pluma, Xc - Radio, Yc - Radio, Diametro, Diametro)
            X = Xc
            Y = Yc
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Circulo(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal Xc As Double, ByVal Yc As Double, ByVal Radio As Double, Optional ByVal Rellenar As Boolean = False) As Boolean
        Return Circulo(SD, Pluma, CSng(Xc), CSng(Yc), CSng(Radio), Rellenar)
    End Function
    Public Shared Function Circulo(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal Xc As Single, ByVal Yc As Single, ByVal Radio As Single, Optional ByVal Rellenar As Boolean = False) As Boolean
        Try
            _Pluma = Pluma
            Return Circulo(SD, Xc, Yc, Radio, Rellenar)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Writes the text at the current position using the stored brush and font.
    ''' </summary>
    Public Shared Function Texto(ByRef SD As Graphics, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Return Texto(SD, X, Y, CadenaTexto, DatosDxf)
    End Function

    Public Shared Function Texto(ByRef SD As Graphics, ByVal Xt As Double, ByVal Yt As Double, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Return Texto(SD, CSng(Xt), CSng(Yt), CadenaTexto, DatosDxf)
    End Function
    ''' <summary>
    ''' Core text method. Default tools are filled in lazily here, and they persist in the shared
    ''' fields after the call.
    ''' </summary>
    Public Shared Function Texto(ByRef SD As Graphics, ByVal Xt As Single, ByVal Yt As Single, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            ' With no brush set, the text takes the brush of the current pen, falling back to
            ' Pens.Black's. That brush then stays in _Brocha for later calls.
            If _Brocha Is Nothing Then
                If _Pluma Is Nothing Then _Pluma = Pens.Black
                _Brocha = _Pluma.Brush
            End If

            If _Fuente Is Nothing Then _Fuente = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            ' In DXF mode, the character Ø is replaced with %%C, the DXF control code for the
            ' diameter symbol. EVROLIN.Dibujo.DXF.Texto then builds the returned string with Z set
            ' to 0. On screen, DrawString treats (Xt, Yt) as the top left of the text.
            If SD Is Nothing Then
                Dim S As String = CadenaTexto
                S = S.Replace("Ø", "%%C")
                DatosDxf = EVROLIN.Dibujo.DXF.Texto(Xt, Yt, 0, S, ".15", "")
            Else
                SD.DrawString(CadenaTexto, _Fuente, _Brocha, Xt, Yt)
            End If

            ' The position moves to the text origin, not past the end of the string.
            X = Xt
            Y = Yt
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' The brush and font both become the stored tools. The text goes at the current position.
    ''' </summary>
    Public Shared Function Texto(ByRef SD As Graphics, ByVal Brocha As Brush, ByRef Fuente As Font, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Brocha = Brocha
            _Fuente = Fuente
            Return Texto(SD, CadenaTexto, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Texto(ByRef SD As Graphics, ByVal Brocha As Brush, ByRef Fuente As Font, ByVal Xt As Single, ByVal Yt As Single, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Brocha = Brocha
            _Fuente = Fuente
            Return Texto(SD, Xt, Yt, CadenaTexto, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Texto(ByRef SD As Graphics, ByVal Brocha As Brush, ByVal Xt As Single, ByVal Yt As Single, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Try
            _Brocha = Brocha
            Return Texto(SD, Xt, Yt, CadenaTexto, DatosDxf)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Public Shared Function Texto(ByRef SD As Graphics, ByVal Brocha As Brush, ByVal Xt As Double, ByVal Yt As Double, ByVal CadenaTexto As String, Optional ByRef DatosDxf As String = "") As Boolean
        Return Texto(SD, Brocha, CSng(Xt), CSng(Yt), CadenaTexto, DatosDxf)
    End Function

    Public Shared Function Flecha(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal DD As Double) As Boolean
        Return Flecha(SD, Pluma, CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), CSng(DD))
    End Function
    ''' <summary>
    ''' Draws a shaft plus a triangular arrowhead, with DD as both the length and the base width of
    ''' the head. It returns False without drawing when the Graphics is Nothing (there is no DXF
    ''' mode here) or when both points coincide, because that would divide by zero.
    ''' </summary>
    Public Shared Function Flecha(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal DD As Single) As Boolean
        Try
            If SD Is Nothing Then Return False
            Dim Lo As Single = Math.Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2)
            If Lo = 0 Then Return False

            ' S and Co are the sine and cosine of the line's direction. A and B step DD back from
            ' the tip along the line, and dx and dy are a half-width step perpendicular to it.
            Dim S As Double = (Y2 - Y1) / Lo
            Dim Co As Double = (X2 - X1) / Lo
            Dim dx As Single = (DD / 2) * S
            Dim dy As Single = (DD / 2) * Co
            Dim A As Single = DD * Co
            Dim B As Single = DD * S
            ' The shaft stops at the base of the head, then the five segments outline a triangle:
            ' base, first corner, tip, second corner, base. For example, (0, 0) to (10, 0) with
            ' DD=2 gives the shaft from (0, 0) to (8, 0) and a head with corners at (8, -1), (10,
            ' 0) and (8, 1).
            SD.DrawLine(Pluma, X1, Y1, X2 - A, Y2 - B)
            SD.DrawLine(Pluma, X2 - A, Y2 - B, X2 - A + dx, Y2 - B - dy)
            SD.DrawLine(Pluma, X2 - A + dx, Y2 - B - dy, X2, Y2)
            SD.DrawLine(Pluma, X2, Y2, X2 - A - dx, Y2 + dy - B)
            SD.DrawLine(Pluma, X2 - A - dx, Y2 + dy - B, X2 - A, Y2 - B)
            X = X2
            Y = Y2
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Draws from the current position to (X2, Y2). The parameters are ByRef, but they are only
    ''' read.
    ''' </summary>
    Public Shared Function Flecha(ByRef SD As Graphics, ByVal Pluma As Pen, ByRef X2 As Double, ByRef Y2 As Double, ByRef DD As Double) As Boolean
        Return Flecha(SD, Pluma, CDbl(X), CDbl(Y), X2, Y2, DD)
    End Function
    Public Shared Function Flecha(ByRef SD As Graphics, ByVal Pluma As Pen, ByRef X2 As Single, ByRef Y2 As Single, ByRef DD As Single) As Boolean
        Return Flecha(SD, Pluma, X, Y, X2, Y2, DD)
    End Function
    ''' <summary>
    ''' The end point is summed in Double and then narrowed to Single before the Single Flecha is
    ''' called.
    ''' </summary>
    Public Shared Function FlechaR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Double, ByVal Y1 As Double, ByVal IncX As Double, ByVal IncY As Double, ByVal DD As Double) As Boolean
        Try
            Dim X2 As Single = X1 + IncX
            Dim Y2 As Single = Y1 + IncY
            Return Flecha(SD, Pluma, CSng(X1), CSng(Y1), X2, Y2, CSng(DD))
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Relative arrow: the tip is the start plus the increments. For example, (2, 3) with IncX=4
    ''' and IncY=0 points to (6, 3).
    ''' </summary>
    Public Shared Function FlechaR(ByRef SD As Graphics, ByVal Pluma As Pen, ByVal X1 As Single, ByVal Y1 As Single, ByVal IncX As Single, ByVal IncY As Single, ByVal DD As Single) As Boolean
        Try
            Dim X2 As Single = X1 + IncX
            Dim Y2 As Single = Y1 + IncY
            Return Flecha(SD, Pluma, X1, Y1, X2, Y2, DD)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

End Class
