' Draws through an instance: __Dibujo holds a Graphics, a __Vista and default font, pen, text and
' fill brushes, replaces any Nothing argument with those defaults and forwards to the shared
' Dibujo helpers. W2D methods map world points by the view's origin and scale; W3D methods project
' first. With EsDxf set, lines, arrows and text append DXF to a ByRef string instead of drawing.
' Most failures are caught into UltimoError and returned as False, and Ultima_X/Ultima_Y let
' end-point-only calls continue the last line. __Vista takes its projection from a tipo preset or
' from Calcular, and its screen mapping from Centrar or zooming.
Partial Public Class Dibujo

    ''' <summary>
    ''' One instance per drawing surface. The constructor sets Courier New 8 as the font and black
    ''' for the pen and text. There is no default fill brush, so shapes are filled only when a brush
    ''' is passed or CambiarBrochaRellenoDefecto has been called.
    ''' </summary>
    Public Class __Dibujo
        Implements IDisposable

        ''' <summary>
        ''' Last exception caught by any method. It is overwritten and never cleared, so it is
        ''' meaningful only right after a False return.
        ''' </summary>
        Private _ultimoError As Exception

        Public ReadOnly Property UltimoError() As Exception
            Get
                Return _ultimoError
            End Get
        End Property


        ''' <summary>
        ''' Kind of output device given to the constructor and kept in Dispositivo.
        ''' </summary>
        Public Enum Dispositivos
            control
            bitmap
            impresora
        End Enum

#Region "Propiedades"

#Region " Propiedades básicas"
        ''' <summary>
        ''' The Graphics that everything is drawn on. Dispose disposes it, so the instance takes
        ''' ownership of the surface it is given.
        ''' </summary>
        Public Property Superficie As Drawing.Graphics

        ''' <summary>
        ''' View used by every W2D and W3D method to reach surface coordinates. The constructor
        ''' always supplies one.
        ''' </summary>
        Public Property Vista As __Vista

        ''' <summary> Fuente por defecto del documento </summary>
        Public Property FuenteDefecto As Drawing.Font

#Region " Brochas o plumas por defecto "
        ''' <summary>
        ''' Colour of the current text brush, kept so that asking for the same colour reuses the
        ''' existing brush instead of creating a new one.
        ''' </summary>
        Private _colorBrochaTextoDefecto As Drawing.Color
        Private _brochaTextoDefecto As Drawing.Brush

        ''' <summary>
        ''' The first read with no brush set falls back to black, and the colour is recorded to
        ''' match.
        ''' </summary>
        Public ReadOnly Property BrochaTextoDefecto() As Drawing.Brush
            Get

                If Me._brochaTextoDefecto Is Nothing Then
                    _colorBrochaTextoDefecto = Drawing.Color.Black
                    Me._brochaTextoDefecto = Drawing.Brushes.Black
                End If

                Return Me._brochaTextoDefecto
            End Get
        End Property


        ''' <summary>
        ''' Nothing here means shapes are drawn without a fill unless a brush is passed to the call.
        ''' </summary>
        Private _colorBrochaRellenoDefecto As System.Drawing.Color
        Private _brochaRellenoDefecto As Drawing.Brush
        Public ReadOnly Property BrochaRellenoDefecto() As Drawing.Brush
            Get
                ' Si es Nothing significa "SIN RELLENAR"
                Return Me._brochaRellenoDefecto
            End Get
        End Property

        ''' <summary>
        ''' Can be Nothing after CambiarPlumaDefecto with Color.Empty or Nothing; DimePluma then
        ''' uses a black pen.
        ''' </summary>
        Private _plumaDefecto As Drawing.Pen
        Public ReadOnly Property PlumaDefecto() As Drawing.Pen
            Get
                Return Me._plumaDefecto
            End Get
        End Property
#End Region
#End Region

#Region " Salidas para exportar a DXF "
        ''' <summary>
        ''' When True, Linea, Flecha and the Texto overloads write DXF into their datosDxf argument
        ''' instead of drawing. The other shapes still draw on Superficie.
        ''' </summary>
        Public Property EsDxf As Boolean
        ''' <summary>
        ''' Layer for the DXF output. An empty value makes the DXF helpers reuse the layer they last
        ''' saw.
        ''' </summary>
        Public Property DxfCapa As String
#End Region

#Region " Coordenadas del último punto dibujado "
        ''' <summary>
        ''' End of the last line or arrow drawn by this instance, in surface coordinates. It is
        ''' separate from the shared end point kept by Dibujo.
        ''' </summary>
        Public Property Ultima_X() As Single
        Public Property Ultima_Y() As Single
#End Region

#Region " Dispositivo de salida "
        ''' <summary>
        ''' Output kind given to the constructor; control by default.
        ''' </summary>
        Public Property Dispositivo As Dispositivos
#End Region
#End Region

#Region " Métodos públicos "

#Region " Plumas "

        ''' <summary>
        ''' Integer form: the value is unpacked as ARGB. Unlike __DimePluma(Integer), 0 is not
        ''' treated as "no pen" here; it becomes transparent black and a pen is still made.
        ''' </summary>
        Public Function CambiarPlumaDefecto(ByVal colorPluma As Integer, Optional ByVal grosor As Single = 0) As Drawing.Pen
            Dim Color As Drawing.Color = __DimeColor(colorPluma)
            Return Me.CambiarPlumaDefecto(Color, grosor)
        End Function

        ''' <summary>
        ''' A different colour replaces the pen with a new one. The same colour only updates the
        ''' width, and only when grosor is non-zero. Color.Empty leaves no default pen, and
        ''' DimePluma then falls back to black.
        ''' </summary>
        Public Function CambiarPlumaDefecto(ByVal colorPluma As Drawing.Color, Optional ByVal grosor As Single = 0) As Drawing.Pen
            If Me.PlumaDefecto Is Nothing OrElse Not colorPluma.Equals(Me.PlumaDefecto.Color) Then
                Me._plumaDefecto = Dibujo.__DimePluma(colorPluma, grosor)
            Else
                If Not grosor = 0 AndAlso Not Me.PlumaDefecto.Width = grosor Then Me.PlumaDefecto.Width = grosor
            End If
            Return Me.PlumaDefecto
        End Function

        ''' <summary>
        ''' Adopts the caller's pen as the default, so a later Nothing call disposes that pen.
        ''' Passing Nothing disposes the current default and clears it; when there is none, the
        ''' identity check above returns first.
        ''' </summary>
        Public Function CambiarPlumaDefecto(ByVal pluma As Drawing.Pen) As Drawing.Pen
            If pluma Is Me.PlumaDefecto Then Return Me.PlumaDefecto

            If pluma Is Nothing Then
                Me._plumaDefecto.Dispose()
                Me._plumaDefecto = Nothing
            Else
                Me._plumaDefecto = pluma
            End If
            Return Me.PlumaDefecto
        End Function

#End Region

#Region " BrochaTexto "

        ''' <summary>
        ''' Integer form: unpacked as ARGB, then handled by the Color overload.
        ''' </summary>
        Public Function CambiarBrochaTextoDefecto(ByVal colorBrocha As Integer) As Drawing.Brush
            Dim Color As Drawing.Color = __DimeColor(colorBrocha)
            Return CambiarBrochaTextoDefecto(Color)
        End Function

        ''' <summary>
        ''' Only a colour different from the remembered one creates a new brush. Color.Empty yields
        ''' a Nothing brush, after which the BrochaTextoDefecto getter falls back to black.
        ''' </summary>
        Public Function CambiarBrochaTextoDefecto(ByVal colorBrocha As Drawing.Color) As Drawing.Brush
            If Not Me._colorBrochaTextoDefecto.Equals(colorBrocha) Then
                Me._colorBrochaTextoDefecto = colorBrocha
                Me._brochaTextoDefecto = Dibujo.__DimeBrocha(colorBrocha)
            End If
            Return Me.BrochaTextoDefecto
        End Function

        ''' <summary>
        ''' Adopts the caller's brush and records its colour through a temporary pen, so a later
        ''' request for that same colour keeps this brush. Passing Nothing is ignored and the
        ''' current default stays.
        ''' </summary>
        Public Function CambiarBrochaTextoDefecto(ByVal brocha As Drawing.Brush) As Drawing.Brush
            If brocha Is Me.BrochaTextoDefecto Then Return Me.BrochaTextoDefecto

            If brocha IsNot Nothing Then
                Me._brochaTextoDefecto = brocha
                ' Obtenemos el color que nos servirá para comparar con una nueva selección
                Dim Pluma As New Drawing.Pen(brocha)
                Me._colorBrochaTextoDefecto = Pluma.Color
                Pluma.Dispose()
            End If
            Return Me.BrochaTextoDefecto
        End Function
#End Region

#Region " BrochaRelleno "

        ''' <summary>
        ''' Integer form of the fill colour, unpacked as ARGB.
        ''' </summary>
        Public Function CambiarBrochaRellenoDefecto(ByVal colorBrocha As Integer) As Drawing.Brush
            Dim Color As Drawing.Color = __DimeColor(colorBrocha)
            Return CambiarBrochaRellenoDefecto(Color)
        End Function

        ''' <summary>
        ''' Creates a new fill brush when there is none or the colour changes. Color.Empty sets the
        ''' default to Nothing, which means no fill.
        ''' </summary>
        Public Function CambiarBrochaRellenoDefecto(ByVal colorBrocha As Drawing.Color) As Drawing.Brush
            If ((Me.BrochaRellenoDefecto Is Nothing) _
                OrElse (Not Me._colorBrochaRellenoDefecto.Equals(colorBrocha))) Then
                Me._colorBrochaRellenoDefecto = colorBrocha
                Me._brochaRellenoDefecto = Dibujo.__DimeBrocha(colorBrocha)
            End If
            Return Me.BrochaRellenoDefecto
        End Function

        ''' <summary>
        ''' Nothing turns the default fill off and disposes the current brush; when there is none,
        ''' the identity check above returns first. Any other brush is adopted, and its colour is
        ''' recorded through a temporary pen.
        ''' </summary>
        Public Function CambiarBrochaRellenoDefecto(ByVal brocha As Drawing.Brush) As Drawing.Brush
            If brocha Is Me.BrochaRellenoDefecto Then Return Me.BrochaRellenoDefecto

            If brocha Is Nothing Then
                Me._colorBrochaRellenoDefecto = Drawing.Color.Empty
                Me._brochaRellenoDefecto.Dispose()
                Me._brochaRellenoDefecto = Nothing
            Else
                Me._brochaRellenoDefecto = brocha
                ' Obtenemos el color que nos servirá para comparar con una nueva selección
                Dim Pluma As New Drawing.Pen(brocha)
                Me._colorBrochaRellenoDefecto = Pluma.Color
                Pluma.Dispose()
            End If
            Return Me.BrochaRellenoDefecto
        End Function
#End Region

#Region " Auxiliares "

        ''' <summary>
        ''' Text brush resolution: the brush given, else the default text brush, which itself falls
        ''' back to black.
        ''' </summary>
        Private Function DimeBrochaTexto(ByRef BrochaObjeto As Drawing.Brush) As Drawing.Brush
            Try
                If BrochaObjeto Is Nothing Then Return Me.BrochaTextoDefecto
                Return BrochaObjeto
            Catch ex As Exception
                Return Drawing.Brushes.Black
            End Try
        End Function

        ''' <summary>
        ''' Fill resolution: the brush given, else the default fill brush, which may be Nothing.
        ''' Nothing tells the shared helpers not to fill.
        ''' </summary>
        Private Function DimeBrochaRelleno(ByRef BrochaObjeto As Drawing.Brush) As Drawing.Brush
            Try
                If BrochaObjeto Is Nothing Then
                    If Me.BrochaRellenoDefecto Is Nothing Then
                        Return Nothing
                    Else
                        Return Me.BrochaRellenoDefecto
                    End If
                Else
                    Return BrochaObjeto
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Pen resolution: the pen given, else the default pen, else the black system pen.
        ''' </summary>
        Private Function DimePluma(ByRef PlumaObjeto As Drawing.Pen) As Drawing.Pen
            Try
                If PlumaObjeto Is Nothing Then
                    If Me.PlumaDefecto Is Nothing Then
                        Return Drawing.Pens.Black
                    Else
                        Return Me.PlumaDefecto
                    End If
                Else
                    Return PlumaObjeto
                End If
            Catch ex As Exception
                Return Drawing.Pens.Black
            End Try
        End Function

        ''' <summary>
        ''' Font resolution: the font given, else the default font, else a new Courier New 8 regular
        ''' font created on each call and owned by nobody.
        ''' </summary>
        Private Function DimeFuente(ByRef FuenteObjeto As Drawing.Font) As Drawing.Font
            Try
                If FuenteObjeto Is Nothing Then
                    If Me.FuenteDefecto Is Nothing Then
                        Return (New Drawing.Font("Courier New", 8, Drawing.FontStyle.Regular))
                    Else
                        Return Me.FuenteDefecto
                    End If
                Else
                    Return FuenteObjeto
                End If
            Catch ex As Exception
                Return (New Drawing.Font("Courier New", 8, Drawing.FontStyle.Regular))
            End Try
        End Function

#End Region

#Region " Línea "
        ''' <summary>
        ''' World line: each end goes through Vista.Xsc and Vista.Ysc (origin plus scale), then
        ''' Linea draws it or writes DXF in surface units.
        ''' </summary>
        Public Function LineaW2D(ByVal X1w As Single, ByVal Y1w As Single,
            ByVal X2w As Single, ByVal Y2w As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Vista.Xsc(X1w)
            Dim X2 As Single = Me.Vista.Xsc(X2w)
            Dim Y1 As Single = Me.Vista.Ysc(Y1w)
            Dim Y2 As Single = Me.Vista.Ysc(Y2w)
            Return Me.Linea(X1, Y1, X2, Y2, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' World arrow: only the two ends are mapped. longPunta stays in surface units, so the head
        ''' size does not change with zoom.
        ''' </summary>
        Public Function FlechaW2D(
                    ByVal X1w As Single, ByVal Y1w As Single, ByVal X2w As Single, ByVal Y2w As Single, ByVal longPunta As Single,
                Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
                Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Vista.Xsc(X1w)
            Dim X2 As Single = Me.Vista.Xsc(X2w)
            Dim Y1 As Single = Me.Vista.Ysc(Y1w)
            Dim Y2 As Single = Me.Vista.Ysc(Y2w)
            Return Me.Flecha(X1, Y1, X2, Y2, longPunta, texto, fuente, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Double form: narrows to Single and uses the core Linea.
        ''' </summary>
        Public Function Linea(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Return Me.Linea(CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Core line method. In DXF mode the line is written on layer DxfCapa with the surface X as
        ''' DXF X and the surface Y passed as Z, which DXF.Linea negates. Otherwise it is drawn with
        ''' the resolved pen.
        ''' </summary>
        Public Function Linea(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Try
                If Me.EsDxf Then
                    datosDxf &= Dibujo.DXF.Linea(X1, 0, Y1, X2, 0, Y2, Me.DxfCapa)
                Else
                    Dibujo.DibujaLinea(Me.Superficie, Me.DimePluma(pluma), X1, Y1, X2, Y2)
                End If
                ' The end is stored only after a successful draw or write, so a failed call leaves
                ' the continuation point where it was.
                Me.Ultima_X = X2
                Me.Ultima_Y = Y2
                Return True
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Double form: narrows all values, longPunta included, to Single.
        ''' </summary>
        Public Function Flecha(
            ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal longPunta As Double,
        Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
        Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Return Me.Flecha(CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), CSng(longPunta), texto, fuente, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' In DXF mode only the shaft is written as a LINE, without the head or the label.
        ''' </summary>
        Public Function Flecha(
                    ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal longPunta As Single,
                Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
                Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Try
                If Me.EsDxf Then
                    datosDxf &= Dibujo.DXF.Linea(X1, 0, Y1, X2, 0, Y2, Me.DxfCapa)
                Else
                    Dibujo.DibujaFlecha(Me.Superficie, Me.DimePluma(pluma), X1, Y1, X2, Y2, longPunta, texto, fuente)
                End If
                Me.Ultima_X = X2
                Me.Ultima_Y = Y2
                Return True
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try

        End Function

        ''' <summary>
        ''' 3D line: each end is projected to surface coordinates through Vista.Tr_W3D_SCREEN before
        ''' Linea.
        ''' </summary>
        Public Function LineaW3D(ByVal X1w As Double, ByVal Y1w As Double, ByVal Z1w As Double,
            ByVal X2w As Double, ByVal Y2w As Double, ByVal Z2w As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1w2d, Z1w2d, X2w2d, Z2w2d As Single
            Me.Vista.Tr_W3D_SCREEN(X1w, Y1w, Z1w, X1w2d, Z1w2d)
            Me.Vista.Tr_W3D_SCREEN(X2w, Y2w, Z2w, X2w2d, Z2w2d)
            Return Me.Linea(X1w2d, Z1w2d, X2w2d, Z2w2d, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Continues from Ultima_X and Ultima_Y to a projected 3D point.
        ''' </summary>
        Public Function LineaW3D(ByVal X2w As Double, ByVal Y2w As Double, ByVal Z2w As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X2w2d, Z2w2d As Single
            Me.Vista.Tr_W3D_SCREEN(X2w, Y2w, Z2w, X2w2d, Z2w2d)
            Return Me.Linea(X2w2d, Z2w2d, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Continues from the last end point, which is already in surface units, to a mapped world
        ''' point.
        ''' </summary>
        Public Function LineaW2D(ByVal X2w As Double, ByVal Y2w As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X2 As Double = Me.Vista.Xsc(X2w)
            Dim Y2 As Double = Me.Vista.Ysc(Y2w)
            Return Me.Linea(X2, Y2, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Continuation line from the last end point to (X2, Y2) in surface units.
        ''' </summary>
        Public Function Linea(ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Ultima_X
            Dim Y1 As Single = Me.Ultima_Y
            Try
                Return Linea(X1, Y1, CSng(X2), CSng(Y2), pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Single form of the world continuation line.
        ''' </summary>
        Public Function LineaW2D(ByVal X2w As Single, ByVal Y2w As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X2 As Single = Me.Vista.Xsc(X2w)
            Dim Y2 As Single = Me.Vista.Ysc(Y2w)
            Return Me.Linea(X2, Y2, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Single form of the continuation line.
        ''' </summary>
        Public Function Linea(ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Ultima_X
            Dim Y1 As Single = Me.Ultima_Y
            Try
                Return Linea(X1, Y1, X2, Y2, pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#Region " Línea R "

        ''' <summary>
        ''' World relative line. The start goes through the full mapping, but the increments are
        ''' only multiplied by the scales, because an offset does not include the origin. Example:
        ''' EscalaX 2 and EscalaZ -2 turn increments (5, 3) into a surface step of (10, -6).
        ''' </summary>
        Public Function LineaRW2D(ByVal X1w As Single, ByVal Y1w As Single,
            ByVal incXw As Single, ByVal incYw As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Vista.Xsc(X1w)
            Dim Y1 As Single = Me.Vista.Ysc(Y1w)
            Dim incX As Single = CSng(incXw * Me.Vista.EscalaX)
            Dim incY As Single = CSng(incYw * Me.Vista.EscalaZ)

            Return Me.LineaR(X1, Y1, incX, incY, pluma, datosDxf)

        End Function

        ''' <summary>
        ''' Relative line in surface units from an explicit start.
        ''' </summary>
        Public Function LineaR(ByVal X1 As Single, ByVal Y1 As Single, ByVal incX As Single, ByVal incY As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Try
                Return Me.Linea(X1, Y1, X1 + incX, Y1 + incY, pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Relative line in world units from the last end point, which is in surface units.
        ''' </summary>
        Public Function LineaRW2D(ByVal incXw As Single, ByVal incYw As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim incX As Single = CSng(incXw * Me.Vista.EscalaX)
            Dim incY As Single = CSng(incYw * Me.Vista.EscalaZ)
            Return Me.LineaR(incX, incY, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Relative line in surface units from the last end point.
        ''' </summary>
        Public Function LineaR(ByVal incX As Single, ByVal incY As Single, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Ultima_X
            Dim Y1 As Single = Me.Ultima_Y
            Try
                Return Me.Linea(X1, Y1, X1 + incX, Y1 + incY, pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Double form of the world relative line with an explicit start; the increments are scaled
        ''' the same way.
        ''' </summary>
        Public Function LineaRW2D(ByVal X1w As Double, ByVal Y1w As Double,
            ByVal incXw As Double, ByVal incYw As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Double = Me.Vista.Xsc(X1w)
            Dim Y1 As Double = Me.Vista.Ysc(Y1w)
            Dim incX As Double = CSng(incXw * Me.Vista.EscalaX)
            Dim incY As Double = CSng(incYw * Me.Vista.EscalaZ)

            Return Me.LineaR(X1, Y1, incX, incY, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Double relative line: the start and end are summed in Double, then narrowed.
        ''' </summary>
        Public Function LineaR(ByVal X1 As Double, ByVal Y1 As Double, ByVal incX As Double, ByVal incY As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Try
                Return Me.Linea(CSng(X1), CSng(Y1), CSng(X1 + incX), CSng(Y1 + incY), pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Double world increments from the last end point.
        ''' </summary>
        Public Function LineaRW2D(ByVal incXw As Double, ByVal incYw As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim incX As Double = CSng(incXw * Me.Vista.EscalaX)
            Dim incY As Double = CSng(incYw * Me.Vista.EscalaZ)
            Return Me.LineaR(incX, incY, pluma, datosDxf)
        End Function

        ''' <summary>
        ''' Double surface increments from the last end point.
        ''' </summary>
        Public Function LineaR(ByVal IncX As Double, ByVal IncY As Double, Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByRef datosDxf As String = "") As Boolean
            Dim X1 As Single = Me.Ultima_X
            Dim Y1 As Single = Me.Ultima_Y
            Try
                Return Me.Linea(X1, Y1, CSng(X1 + IncX), CSng(Y1 + IncY), pluma, datosDxf)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#Region " Texto "

        ''' <summary>
        ''' Text at the last line end. Texto never moves Ultima_X or Ultima_Y, so consecutive calls
        ''' land on the same point unless the caller moves it.
        ''' </summary>
        Public Function Texto(ByVal cadenaTexto As String,
            Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brocha As Drawing.Brush = Nothing,
            Optional ByVal formato As Drawing.StringFormat = Nothing,
            Optional ByRef respIncrementoY As Single = 0,
            Optional ByRef datosDxf As String = ""
        ) As Boolean
            Try
                Return Me.Texto(
                    cadenaTexto,
                    Me.Ultima_X,
                    Me.Ultima_Y,
                    Me.DimeBrochaTexto(brocha),
                    Me.DimeFuente(fuente),
                    formato,
                    respIncrementoY,
                    datosDxf
                )
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try

        End Function

        ''' <summary>
        ''' The position is mapped through the view, but the font size does not scale with the zoom.
        ''' </summary>
        Public Function TextoW2D(ByVal cadenaTexto As String,
                ByVal Xw As Double, ByVal Yw As Double,
                Optional ByRef brocha As Drawing.Brush = Nothing,
                Optional ByRef fuente As Drawing.Font = Nothing,
                Optional ByVal formato As Drawing.StringFormat = Nothing,
                Optional ByRef respIncrementoY As Single = 0,
                Optional ByRef datosDxf As String = ""
        ) As Boolean
            Dim X As Single = CSng(Me.Vista.Xsc(Xw))
            Dim Y As Single = CSng(Me.Vista.Ysc(Yw))
            Return Me.Texto(
                cadenaTexto,
                X,
                Y,
                Me.DimeBrochaTexto(brocha),
                Me.DimeFuente(fuente),
                formato,
                respIncrementoY,
                datosDxf
            )
        End Function

        ''' <summary>
        ''' Single form of the world text position.
        ''' </summary>
        Public Function TextoW2D(ByVal cadenaTexto As String,
            ByVal Xw As Single, ByVal Yw As Single,
            Optional ByRef brocha As Drawing.Brush = Nothing,
            Optional ByRef fuente As Drawing.Font = Nothing,
            Optional ByVal formato As Drawing.StringFormat = Nothing,
            Optional ByRef respIncrementoY As Single = 0,
            Optional ByRef datosDxf As String = ""
        ) As Boolean
            Dim X As Single = Me.Vista.Xsc(Xw)
            Dim Y As Single = Me.Vista.Ysc(Yw)
            Return Me.Texto(
                cadenaTexto,
                X,
                Y,
                Me.DimeBrochaTexto(brocha),
                Me.DimeFuente(fuente),
                formato,
                respIncrementoY,
                datosDxf
            )
        End Function

        ''' <summary>
        ''' 3D text: the anchor point is projected to the surface, and the text keeps its font size.
        ''' </summary>
        Public Function TextoW3D(ByVal cadenaTexto As String,
            ByVal Xw As Double, ByVal Yw As Double, ByVal Zw As Double,
            Optional ByRef brocha As Drawing.Brush = Nothing,
            Optional ByRef fuente As Drawing.Font = Nothing,
            Optional ByVal formato As Drawing.StringFormat = Nothing,
            Optional ByRef respIncrementoY As Single = 0,
            Optional ByRef datosDxf As String = ""
        ) As Boolean
            Dim X As Single
            Dim Y As Single
            Me.Vista.Tr_W3D_SCREEN(Xw, Yw, Zw, X, Y)
            Return Me.Texto(
                cadenaTexto,
                X,
                Y,
                Me.DimeBrochaTexto(brocha),
                Me.DimeFuente(fuente),
                formato,
                respIncrementoY,
                datosDxf
            )
        End Function

        ''' <summary> Escribe texto en la superficie a partir de la posición X e Y </summary>
        Public Function Texto(ByVal cadenaTexto As String, ByVal X As Single, ByVal Y As Single,
            Optional ByRef brocha As Drawing.Brush = Nothing,
            Optional ByRef fuente As Drawing.Font = Nothing,
            Optional ByVal formato As Drawing.StringFormat = Nothing,
            Optional ByRef respIncrementoY As Single = 0,
            Optional ByRef datosDxf As String = ""
            ) As Boolean
            Try
                ' In DXF mode the text height sent is the font's Height, its line spacing in whole
                ' pixels, turned into text, and nothing is drawn. Otherwise DibujaTexto draws the
                ' string and reports the line height in respIncrementoY.
                If Me.EsDxf Then
                    datosDxf &= Dibujo.DXF.Texto(X, 0, Y, cadenaTexto, DimeFuente(fuente).Height.ToString, Me._DxfCapa)
                    Return True
                End If
                Return Dibujo.DibujaTexto(Me.Superficie, Me.DimeBrochaTexto(brocha), Me.DimeFuente(fuente), cadenaTexto, X, Y, formato, respIncrementoY)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try

        End Function


        ''' <summary>
        ''' Aligned, wrapped text inside a surface box, with alignment codes as in
        ''' Dibujo.DibujaParrafo. It draws even in DXF mode.
        ''' </summary>
        Public Function Parrafo(ByVal texto As String, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
            Optional ByVal alineacion_L_C_R As String = "L", Optional ByVal alineacionVertical_T_C_B As String = "T",
            Optional ByRef brocha As Drawing.Brush = Nothing, Optional ByRef fuente As Drawing.Font = Nothing) As Boolean
            Try
                Return Dibujo.DibujaParrafo(Me.Superficie, Me.DimeBrochaTexto(brocha), Me.DimeFuente(fuente),
                        texto, X1, Y1, X2, Y2, alineacion_L_C_R, alineacionVertical_T_C_B)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#Region " Elipse "

        ''' <summary>
        ''' Ellipse centred in surface units. Filling needs rellenar True and a fill brush, given or
        ''' default.
        ''' </summary>
        Public Function Elipse(ByVal Xcentro As Single, ByVal Ycentro As Single, ByVal diametroX As Single,
            ByVal diametroY As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaElipse(
                    Me.Superficie,
                    Me.DimePluma(pluma),
                    Xcentro,
                    Ycentro,
                    diametroX,
                    diametroY,
                    rellenar,
                    Me.DimeBrochaRelleno(brocha)
                )
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function


        ''' <summary>
        ''' World ellipse: the centre is mapped through the view, and the two diameters are
        ''' multiplied by EscalaX and EscalaZ.
        ''' </summary>
        Public Function ElipseW2D(ByVal Xwcentro As Single, ByVal Ywcentro As Single, ByVal diametroXw As Single,
            ByVal diametroYw As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Dim Xcentro As Single = Me.Vista.Xsc(Xwcentro)
                Dim Ycentro As Single = Me.Vista.Ysc(Ywcentro)
                Dim diametroX As Single = (diametroXw * Me.Vista.EscalaX)
                Dim diametroY As Single = (diametroYw * Me.Vista.EscalaZ)
                ElipseW2D = Dibujo.DibujaElipse(
                    Me.Superficie,
                    Me.DimePluma(pluma),
                    Xcentro,
                    Ycentro,
                    diametroX,
                    diametroY,
                    rellenar,
                    Me.DimeBrochaRelleno(brocha)
                )
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try

        End Function


#End Region

#Region " Arco "
        ''' <summary>
        ''' Arc in surface units. (X, Y) is the top-left of the bounding box, and the angles are in
        ''' degrees.
        ''' </summary>
        Public Function Arco(ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single, ByVal anguloIni As Single, ByVal anguloArco As Single, Optional ByRef pluma As Drawing.Pen = Nothing) As Boolean
            Try
                Arco = Dibujo.DibujaArco(Me.Superficie, Me.DimePluma(pluma), X, Y, ancho, alto, anguloIni, anguloArco)
            Catch ex As Exception
                _ultimoError = ex
                Arco = False
            End Try
        End Function

        ''' <summary>
        ''' World arc: the box corner is mapped, its size is scaled and the angles pass through
        ''' unchanged.
        ''' </summary>
        Public Function ArcoW2D(ByVal Xw As Single, ByVal Yw As Single, ByVal anchow As Single, ByVal altow As Single, ByVal anguloIni As Single, ByVal anguloArco As Single, Optional ByRef pluma As Drawing.Pen = Nothing) As Boolean
            Try
                Dim X As Single = Me.Vista.Xsc(Xw)
                Dim Y As Single = Me.Vista.Ysc(Yw)
                Dim ancho As Single = (anchow * Me.Vista.EscalaX)
                Dim alto As Single = (altow * Me.Vista.EscalaZ)
                Return Dibujo.DibujaArco(Me.Superficie, Me.DimePluma(pluma), X, Y, ancho, alto, anguloIni, anguloArco)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#Region " Polígonos "
        ''' <summary>
        ''' There is no Try here, so failures reach the caller instead of UltimoError. The fill
        ''' brush is resolved twice, once for the check and once for the fill, with the same result
        ''' both times.
        ''' </summary>
        Public Function Poligono(ByVal puntos() As Drawing.PointF, Optional ByVal pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean

            If rellenar AndAlso Not Me.DimeBrochaRelleno(brocha) Is Nothing Then
                Me.Superficie.FillPolygon(Me.DimeBrochaRelleno(brocha), puntos)
            End If
            Me.Superficie.DrawPolygon(Me.DimePluma(pluma), puntos)
            Return True
        End Function

        ''' <summary>
        ''' Each vertex is mapped through Vista.Puntos_sc, which passes an empty array through
        ''' unchanged.
        ''' </summary>
        Public Function PoligonoW2D(ByVal puntosW() As Drawing.PointF, Optional ByVal pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Return Me.Poligono(Me.Vista.Puntos_sc(puntosW), pluma, rellenar, brocha)
        End Function
#End Region

#Region " Círculo y Cuadrado "

        ''' <summary>
        ''' World circle. Only EscalaX scales the radius, so it stays circular on screen even when
        ''' EscalaZ differs.
        ''' </summary>
        Public Function CirculoW2D(ByVal Xw As Single, ByVal Yw As Single, ByVal radioW As Single, Optional ByVal pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim X As Single = Me.Vista.Xsc(Xw)
            Dim Y As Single = Me.Vista.Ysc(Yw)
            Dim radio As Single = (radioW * Me.Vista.EscalaX)
            Return Me.Circulo(X, Y, radio, pluma, rellenar, brocha)
        End Function

        ''' <summary>
        ''' Fill-only world circle with the same radius scaling. A rejected radius returns False.
        ''' </summary>
        Public Function RellenaCirculoW2D(ByVal Xw As Single, ByVal Yw As Single,
            ByVal radioW As Single, Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Dim X As Single = Me.Vista.Xsc(Xw)
                Dim Y As Single = Me.Vista.Ysc(Yw)
                Dim radio As Single = (radioW * Me.Vista.EscalaX)
                Return Dibujo.RellenaCirculo(Me.Superficie, Me.DimeBrochaRelleno(brocha), X, Y, radio)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        Public Function RellenaCirculoW2D(ByVal Xw As Double, ByVal Yw As Double,
            ByVal radioW As Double, Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Return Me.RellenaCirculoW2D(CSng(Xw), CSng(Yw), CSng(radioW), brocha)
        End Function

        ''' <summary>
        ''' Core circle. A radius of zero or less returns False from DibujaCirculo without setting
        ''' UltimoError.
        ''' </summary>
        Public Function Circulo(ByVal X As Single, ByVal Y As Single, ByVal radio As Single, Optional ByVal pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaCirculo(Me.Superficie, Me.DimePluma(pluma), X, Y, radio, rellenar, Me.DimeBrochaRelleno(brocha))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' World square: the centre is mapped and the side is scaled by EscalaX only.
        ''' </summary>
        Public Function CuadradoW2D(ByVal XcentroW As Single, ByVal YcentroW As Single,
            ByVal longitudLadoW As Single, Optional ByVal pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim Xcentro As Single = Me.Vista.Xsc(XcentroW)
            Dim Ycentro As Single = Me.Vista.Ysc(YcentroW)
            Dim longitudLado As Single = (longitudLadoW * Me.Vista.EscalaX)
            Return Me.Cuadrado(Xcentro, Ycentro, longitudLado, pluma, rellenar, brocha)
        End Function

        ''' <summary>
        ''' Square centred in surface units, with fill rules as for the other shapes.
        ''' </summary>
        Public Function Cuadrado(ByVal Xcentro As Single, ByVal Ycentro As Single, ByVal longitudLado As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaCuadrado(Me.Superficie, Me.DimePluma(pluma), Xcentro, Ycentro, longitudLado, rellenar, Me.DimeBrochaRelleno(brocha))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#Region " Rectángulos "
        ''' <summary>
        ''' World rectangle from two corners. The corners are ordered after mapping, so a negative
        ''' scale still gives a valid box.
        ''' </summary>
        Public Function RectanguloW2D(ByVal X1w As Single, ByVal Y1w As Single, ByVal X2w As Single, ByVal Y2w As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
                Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim X1 As Single = Me.Vista.Xsc(X1w)
            Dim X2 As Single = Me.Vista.Xsc(X2w)
            Dim Y1 As Single = Me.Vista.Ysc(Y1w)
            Dim Y2 As Single = Me.Vista.Ysc(Y2w)

            Return Me.Rectangulo(X1, Y1, X2, Y2, pluma, rellenar, brocha)
        End Function

        ''' <summary>
        ''' Core rectangle from corners, which DibujaRectangulo orders.
        ''' </summary>
        Public Function Rectangulo(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaRectangulo(Me.Superficie, Me.DimePluma(pluma), X1, Y1, X2, Y2, rellenar, Me.DimeBrochaRelleno(brocha))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Rounded rectangle in surface units from a corner plus a size. Negative corner radii mean
        ''' "use radio".
        ''' </summary>
        Public Function RectanguloR_EsquinasRedondeadas(ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single,
            ByVal radio As Single, Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1 As Single = -1, Optional ByVal radio2 As Single = -1,
            Optional ByVal radio3 As Single = -1, Optional ByVal radio4 As Single = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

            Try
                Return Dibujo.DibujaRectanguloR_EsquinasRedondeadas(Me.Superficie, Me.DimePluma(pluma),
                                                                X, Y, ancho, alto,
                                                                radio, texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                                                                radio1, radio2, radio3, radio4, paddingGrosor,
                                                                rellenar, Me.DimeBrochaRelleno(brochaRelleno))


            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Double form: narrows and forwards to the Single corner overload. The brushes are
        ''' resolved here and again there, with the same result.
        ''' </summary>
        Public Function Rectangulo_EsquinasRedondeadas(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double,
            ByVal radio As Double, Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1 As Double = -1, Optional ByVal radio2 As Double = -1,
            Optional ByVal radio3 As Double = -1, Optional ByVal radio4 As Double = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

            Try
                Return Rectangulo_EsquinasRedondeadas(CSng(X1), CSng(Y1), CSng(X2), CSng(Y2),
                            CSng(radio), texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                            pluma, CSng(radio1), CSng(radio2), CSng(radio3), CSng(radio4), paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Rounded rectangle from two corners in surface units. They are not reordered.
        ''' </summary>
        Public Function Rectangulo_EsquinasRedondeadas(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
            ByVal radio As Single, Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1 As Single = -1, Optional ByVal radio2 As Single = -1,
            Optional ByVal radio3 As Single = -1, Optional ByVal radio4 As Single = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaRectangulo_EsquinasRedondeadas(Me.Superficie, Me.DimePluma(pluma),
                                                                X1, Y1, X2, Y2, radio, texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                                                                radio1, radio2, radio3, radio4, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))


            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Double world rectangle: corners are mapped with the Double view functions, then ordered
        ''' by the core.
        ''' </summary>
        Public Function RectanguloW2D(ByVal X1w As Double, ByVal Y1w As Double, ByVal X2w As Double, ByVal Y2w As Double, Optional ByRef pluma As Drawing.Pen = Nothing,
                Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim X1 As Double = Me.Vista.Xsc(X1w)
            Dim X2 As Double = Me.Vista.Xsc(X2w)
            Dim Y1 As Double = Me.Vista.Ysc(Y1w)
            Dim Y2 As Double = Me.Vista.Ysc(Y2w)

            Return Me.Rectangulo(X1, Y1, X2, Y2, pluma, rellenar, brocha)
        End Function

        ''' <summary>
        ''' Double corner rectangle, narrowed to Single.
        ''' </summary>
        Public Function Rectangulo(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Me.Rectangulo(CSng(X1), CSng(Y1), CSng(X2), CSng(Y2), pluma, rellenar, brocha)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' World diamond: corners are mapped through the view, then narrowed by the Double Rombo
        ''' overload.
        ''' </summary>
        Public Function RomboW2D(ByVal X1w As Double, ByVal Y1w As Double, ByVal X2w As Double, ByVal Y2w As Double,
            Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
            Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
            Dim X1 As Double = Me.Vista.Xsc(X1w)
            Dim X2 As Double = Me.Vista.Xsc(X2w)
            Dim Y1 As Double = Me.Vista.Ysc(Y1w)
            Dim Y2 As Double = Me.Vista.Ysc(Y2w)

            Return Me.Rombo(X1, Y1, X2, Y2, texto, fuente, brochaTexto, alineacion, pluma, paddingGrosor, rellenar, brochaRelleno)
        End Function

        ''' <summary>
        ''' World diamond from a corner and a size. The size is added in world units before mapping,
        ''' so the far corner is exact even with a flipped axis.
        ''' </summary>
        Public Function RomboRW2D(ByVal Xw As Double, ByVal Yw As Double, ByVal anchoW As Double, ByVal altoW As Double,
            Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
            Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
            Dim X1 As Double = Xw
            Dim X2 As Double = Xw + anchoW
            Dim Y1 As Double = Yw
            Dim Y2 As Double = Yw + altoW

            Return Me.RomboW2D(X1, Y1, X2, Y2, texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion, pluma, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))
        End Function

        ''' <summary>
        ''' No Try here, so exceptions reach the caller.
        ''' </summary>
        Public Function Rombo(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
            Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
            Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

            Return Dibujo.DibujaRombo(Me.Superficie, Me.DimePluma(pluma), X1, Y1, X2, Y2, texto, fuente,
                                      Me.DimeBrochaTexto(brochaTexto),
                                      alineacion, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))

        End Function


        ''' <summary>
        ''' Double form, narrowed to Single, with errors caught here.
        ''' </summary>
        Public Function Rombo(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double,
            Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
            Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
            Try
                Return Rombo(CSng(X1), CSng(Y1), CSng(X2), CSng(Y2),
                                texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                                pluma, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Radii are scaled by EscalaX. A radius of 0 or less is passed through unscaled, so -1
        ''' still means "use radio" after conversion: radio1W 2 at EscalaX 3 becomes 6, while -1
        ''' stays -1.
        ''' </summary>
        Public Function RectanguloRW2D_EsquinasRedondeadas(ByVal Xw As Single, ByVal Yw As Single, ByVal anchoW As Single, ByVal altoW As Single,
            ByVal radioW As Single, Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1W As Single = -1, Optional ByVal radio2W As Single = -1,
            Optional ByVal radio3W As Single = -1, Optional ByVal radio4W As Single = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

            Try

                Dim X As Single = Me.Vista.Xsc(Xw)
                Dim Y As Single = Me.Vista.Ysc(Yw)
                Dim ancho As Single = (anchoW * Me.Vista.EscalaX)
                Dim alto As Single = (altoW * Me.Vista.EscalaZ)
                Dim radio As Single = (radioW * Me.Vista.EscalaX)
                Dim radio1 As Single
                ' A radius of exactly 0 also stays 0, giving a square corner.
                If radio1W > 0 Then radio1 = (radio1W * Me.Vista.EscalaX) Else radio1 = radio1W
                Dim radio2 As Single
                If radio2W > 0 Then radio2 = (radio2W * Me.Vista.EscalaX) Else radio2 = radio2W
                Dim radio3 As Single
                If radio3W > 0 Then radio3 = (radio3W * Me.Vista.EscalaX) Else radio3 = radio3W
                Dim radio4 As Single
                If radio4W > 0 Then radio4 = (radio4W * Me.Vista.EscalaX) Else radio4 = radio4W

                RectanguloRW2D_EsquinasRedondeadas = Dibujo.DibujaRectanguloR_EsquinasRedondeadas(
                    Me.Superficie, Me.DimePluma(pluma), X, Y, ancho, alto, radio, texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                        radio1, radio2, radio3, radio4, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))


            Catch ex As Exception
                _ultimoError = ex
                RectanguloRW2D_EsquinasRedondeadas = False
            End Try

        End Function

        ''' <summary>
        ''' World rectangle from a corner and a size: the corner is mapped and the width and height
        ''' are scaled.
        ''' </summary>
        Public Function RectanguloRW2D(ByVal Xw As Single, ByVal Yw As Single, ByVal anchow As Single, ByVal altow As Single, Optional ByRef pluma As Drawing.Pen = Nothing,
                Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim X As Single = Me.Vista.Xsc(Xw)
            Dim Y As Single = Me.Vista.Ysc(Yw)
            Dim ancho As Single = (anchow * Me.Vista.EscalaX)
            Dim alto As Single = (altow * Me.Vista.EscalaZ)
            Return Me.RectanguloR(X, Y, ancho, alto, pluma, rellenar, brocha)
        End Function


        ''' <summary>
        ''' Rectangle from a corner and a size in surface units. Its bottom-right becomes Dibujo's
        ''' shared end point.
        ''' </summary>
        Public Function RectanguloR(ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single,
            Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.DibujaRectanguloR(Me.Superficie, Me.DimePluma(pluma), X, Y, ancho, alto, rellenar, Me.DimeBrochaRelleno(brocha))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Double form, narrowed and forwarded to the Single world overload.
        ''' </summary>
        Public Function RectanguloW2D_EsquinasRedondeadas(ByVal X1w As Double, ByVal Y1w As Double, ByVal X2w As Double, ByVal Y2w As Double, ByVal radio As Double,
            Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
            Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1 As Double = -1, Optional ByVal radio2 As Double = -1,
            Optional ByVal radio3 As Double = -1, Optional ByVal radio4 As Double = -1,
        Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
        Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean

            Return RectanguloW2D_EsquinasRedondeadas(
                CSng(X1w), CSng(Y1w), CSng(X2w), CSng(Y2w), CSng(radio), texto, fuente, brochaTexto, alineacion,
                            pluma, CSng(radio1), CSng(radio2), CSng(radio3), CSng(radio4), paddingGrosor, rellenar, brochaRelleno)
        End Function

        ''' <summary>
        ''' World rounded rectangle from corners. The radii are scaled with EscalaX only, and
        ''' negative ones are kept to mean "use radio".
        ''' </summary>
        Public Function RectanguloW2D_EsquinasRedondeadas(ByVal X1w As Single, ByVal Y1w As Single, ByVal X2w As Single, ByVal Y2w As Single, ByVal radio As Single,
        Optional ByVal texto As String = "", Optional ByVal fuente As Drawing.Font = Nothing,
        Optional ByVal brochaTexto As Drawing.Brush = Nothing, Optional ByVal alineacion As Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter,
            Optional ByRef pluma As Drawing.Pen = Nothing, Optional ByVal radio1 As Single = -1, Optional ByVal radio2 As Single = -1,
        Optional ByVal radio3 As Single = -1, Optional ByVal radio4 As Single = -1,
    Optional ByVal paddingGrosor As Boolean = False, Optional ByVal rellenar As Boolean = False,
    Optional ByVal brochaRelleno As Drawing.Brush = Nothing) As Boolean
            Try
                Dim X1 As Single = Me.Vista.Xsc(X1w)
                Dim X2 As Single = Me.Vista.Xsc(X2w)
                Dim Y1 As Single = Me.Vista.Ysc(Y1w)
                Dim Y2 As Single = Me.Vista.Ysc(Y2w)

                ' The main radius is always scaled, even when it is 0 or negative.
                radio = CSng(radio * Me.Vista.EscalaX)
                If radio1 > 0 Then radio1 = CSng(radio1 * Me.Vista.EscalaX)
                If radio2 > 0 Then radio2 = CSng(radio2 * Me.Vista.EscalaX)
                If radio3 > 0 Then radio3 = CSng(radio3 * Me.Vista.EscalaX)
                If radio4 > 0 Then radio4 = CSng(radio4 * Me.Vista.EscalaX)

                Return Dibujo.DibujaRectangulo_EsquinasRedondeadas(
                    Me.Superficie, Me.DimePluma(pluma), X1, Y1, X2, Y2, radio, texto, fuente, Me.DimeBrochaTexto(brochaTexto), alineacion,
                            radio1, radio2, radio3, radio4, paddingGrosor, rellenar, Me.DimeBrochaRelleno(brochaRelleno))


            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Double world rectangle from a corner and a size.
        ''' </summary>
        Public Function RectanguloRW2D(ByVal Xw As Double, ByVal Yw As Double, ByVal anchow As Double, ByVal altow As Double, Optional ByRef pluma As Drawing.Pen = Nothing,
                Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Dim X As Double = Me.Vista.Xsc(Xw)
            Dim Y As Double = Me.Vista.Ysc(Yw)
            Dim ancho As Double = CSng(anchow * Me.Vista.EscalaX)
            Dim alto As Double = CSng(altow * Me.Vista.EscalaZ)
            Return Me.RectanguloR(X, Y, ancho, alto, pluma, rellenar, brocha)
        End Function


        ''' <summary>
        ''' Double form, narrowed to Single.
        ''' </summary>
        Public Function RectanguloR(ByVal X As Double, ByVal Y As Double, ByVal ancho As Double, ByVal alto As Double,
            Optional ByRef pluma As Drawing.Pen = Nothing,
            Optional ByVal rellenar As Boolean = False, Optional ByVal brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Me.RectanguloR(CSng(X), CSng(Y), CSng(ancho), CSng(alto), pluma, rellenar, brocha)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#Region " Relleno Rectángulos "

        ''' <summary>
        ''' Fills with the given brush or the default fill brush. When both are Nothing,
        ''' FillRectangle fails, and the method returns False with UltimoError set.
        ''' </summary>
        Public Function RellenaRectanguloR(ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single,
            Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.RellenaRectanguloR(Me.Superficie, Me.DimeBrochaRelleno(brocha), X, Y, ancho, alto)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Double form of the fill, narrowed to Single.
        ''' </summary>
        Public Function RellenaRectanguloR(ByVal X As Double, ByVal Y As Double, ByVal ancho As Double, ByVal alto As Double,
            Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Dibujo.RellenaRectanguloR(Me.Superficie, Me.DimeBrochaRelleno(brocha), CSng(X), CSng(Y), CSng(ancho), CSng(alto))
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' World fill from a corner and a size: the position is mapped and the size is scaled.
        ''' </summary>
        Public Function RellenaRectanguloRW2D(ByVal Xw As Double, ByVal Yw As Double, ByVal anchow As Double, ByVal altow As Double,
            Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Dim X As Single = Me.Vista.Xsc(Xw)
                Dim Y As Single = Me.Vista.Ysc(Yw)
                Dim ancho As Single = (anchow * Me.Vista.EscalaX)
                Dim alto As Single = (altow * Me.Vista.EscalaZ)
                Return Dibujo.RellenaRectanguloR(Me.Superficie, Me.DimeBrochaRelleno(brocha), X, Y, ancho, alto)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Corner form. The size is the difference of the corners, without reordering.
        ''' </summary>
        Public Function RellenaRectangulo(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single,
            Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Return Me.RellenaRectanguloR(X1, Y1, X2 - X1, Y2 - Y1, brocha)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region


#Region " Relleno Rectángulos en coordendas W2D "

        ''' <summary>
        ''' World fill from corners. Both corners are mapped and the size is taken as their
        ''' difference, so the size needs no separate scaling.
        ''' </summary>
        Public Function RellenaRectanguloW2D(ByVal X1w As Double, ByVal Y1w As Double, ByVal X2w As Double, ByVal Y2w As Double,
        Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Dim X1 As Double = Me.Vista.Xsc(X1w)
                Dim X2 As Double = Me.Vista.Xsc(X2w)
                Dim Y1 As Double = Me.Vista.Ysc(Y1w)
                Dim Y2 As Double = Me.Vista.Ysc(Y2w)
                Return Me.RellenaRectanguloR(X1, Y1, X2 - X1, Y2 - Y1, brocha)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Single form of the world corner fill.
        ''' </summary>
        Public Function RellenaRectanguloW2D(ByVal X1w As Single, ByVal Y1w As Single, ByVal X2w As Single, ByVal Y2w As Single,
            Optional ByRef brocha As Drawing.Brush = Nothing) As Boolean
            Try
                Dim X1 As Single = Me.Vista.Xsc(X1w)
                Dim X2 As Single = Me.Vista.Xsc(X2w)
                Dim Y1 As Single = Me.Vista.Ysc(Y1w)
                Dim Y2 As Single = Me.Vista.Ysc(Y2w)
                Return Me.RellenaRectanguloR(X1, Y1, X2 - X1, Y2 - Y1, brocha)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function
#End Region

#End Region

#Region " Imágenes "

        ''' <summary>
        ''' The image methods work in surface coordinates and do not go through the view.
        ''' </summary>
        Public Function Imagen(ByVal X As Single, ByVal Y As Single, ByVal rutaArchivoImagen As String) As Boolean
            Try
                Return Dibujo.DibujaImagen(Me.Superficie, X, Y, rutaArchivoImagen)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Image stretched between two corners, which Dibujo.DibujaImagen orders.
        ''' </summary>
        Public Function Imagen(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal rutaArchivoImagen As String) As Boolean
            Try
                Return Dibujo.DibujaImagen(Me.Superficie, X1, Y1, X2, Y2, rutaArchivoImagen)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Image in a box; exceptions from the helper, wrapped there, end up in UltimoError.
        ''' </summary>
        Public Function ImagenR(ByVal X As Single, ByVal Y As Single, ByVal ancho As Single, ByVal alto As Single, ByVal rutaArchivoImagen As String, Optional ByVal mantenerProporciones As Boolean = False) As Boolean
            Try
                Return Dibujo.DibujaImagenR(Me.Superficie, X, Y, ancho, alto, rutaArchivoImagen, mantenerProporciones)
            Catch ex As Exception
                _ultimoError = ex
                Return False
            End Try
        End Function

#End Region

#End Region

#Region " Constructores y finalizadores "
        ''' <summary>
        ''' Without a view, a default one named VistaDefecto is created with origin 0, 0. Its
        ''' EscalaX and EscalaZ start at 0, so every W2D point maps to that origin until Centrar or
        ''' the scale properties set them. Errors during set-up are kept in UltimoError instead of
        ''' being thrown.
        ''' </summary>
        Public Sub New(ByRef superficie_ As Drawing.Graphics,
                       Optional ByVal vista_ As __Vista = Nothing,
                       Optional ByVal dispositivo_ As Dispositivos = Dispositivos.control)
            Try
                Me.Superficie = superficie_

                If vista_ Is Nothing Then
                    ' The default view is built with Axonometrica, but its constructor does not
                    ' apply presets, so it starts with front-elevation factors.
                    Me.Vista = New __Vista("VistaDefecto", __Vista.TiposVista.Axonometrica, 0, 0)
                Else
                    Me.Vista = vista_
                End If

                Me.Dispositivo = dispositivo_
                ' Asignamos a las fuentes el valor por defecto
                Me.FuenteDefecto = New Drawing.Font("Courier New", 8)
                ' Asignamos el color por defecto
                Me.CambiarBrochaTextoDefecto(Drawing.Color.Black)
                ' Asignamos una pluma por defecto
                Me.CambiarPlumaDefecto(Drawing.Color.Black, 0)

            Catch ex As Exception
                ' A failed constructor still returns an object; check UltimoError afterwards.
                _ultimoError = ex
            End Try
        End Sub

#Region " IDisposable Support "
        ''' <summary>
        ''' Set after the first Dispose, so later calls do not dispose the surface again.
        ''' </summary>
        Private disposedValue As Boolean ' Para detectar llamadas redundantes

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Only Superficie is released here; the caller must not use that Graphics afterwards.
            If Not Me.disposedValue Then
                If disposing Then
                    Me.Superficie.Dispose()
                End If
            End If
            ' Marked as disposed even when called with disposing False.
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' No cambiar este código. Colocar el código de limpieza en Dispose(ByVal disposing As Boolean).
            Me.Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

    End Class

#Region " Vista "

    ''' <summary>
    ''' Camera for drawing: the 3D factors and angles project a world point onto the view plane
    ''' (W2D), and XsOrigen, YsOrigen, EscalaX and EscalaZ map W2D onto the surface. Underscored
    ''' names such as _Alfa3D or _EscalaX are the backing fields of the auto-implemented properties,
    ''' so the property and the field share one storage.
    ''' </summary>
    Public Class __Vista
        Public Enum TiposVista
            Axonometrica
            Isometrica
            Planta
            AlzadoXZ
            AlzadoYZ
            Caballera
        End Enum

        ''' <summary>
        ''' Last type assigned through tipo, or the one given to the constructor.
        ''' </summary>
        Private _Tipo As TiposVista

#Region " Propiedades "

        ''' <summary>
        ''' Assigning a type overwrites the projection factors with that preset; Axonometrica keeps
        ''' the current ones. Presets do not touch the screen origin or scales. Calcular recomputes
        ''' the factors from latitude and longitude and replaces any preset.
        ''' </summary>
        Public Property tipo() As TiposVista
            Get
                Return _Tipo
            End Get
            Set(ByVal valor As TiposVista)
                Me._Tipo = valor
                Select Case Me._Tipo
                    Case TiposVista.Axonometrica 'quedan intactos Latitud_rad, Longitud_rad

                    ' Isometric preset: all three axes are shortened equally by √(2/3) ≈ 0.816,
                    ' and both projected axes sit at 30 degrees.
                    Case TiposVista.Isometrica
                        Me._escalaX3D = Math.Sqrt(2 / 3)
                        Me._escalaY3D = Math.Sqrt(2 / 3)
                        Me._escalaZ3D = Math.Sqrt(2 / 3)
                        Me._Alfa3D = 30 / 180 * Math.PI
                        Me._Beta3D = 30 / 180 * Math.PI
                        Me._Latitud_rad = 30 / 180 * Math.PI
                        Me._Longitud_rad = 45 / 180 * Math.PI

                    ' Plan view: the Z scale is 0, so heights vanish and X and Y keep full size.
                    Case TiposVista.Planta
                        Me._escalaX3D = 1
                        Me._escalaY3D = 1
                        Me._escalaZ3D = 0
                        Me._Alfa3D = 0
                        Me._Beta3D = 90 / 180 * Math.PI
                        Me._Latitud_rad = 90 / 180 * Math.PI
                        Me._Longitud_rad = 0

                    ' Front elevation: the Y scale is 0, so depth vanishes and W2D is simply (X,
                    ' Z).
                    Case TiposVista.AlzadoXZ
                        Me._escalaX3D = 1
                        Me._escalaY3D = 0
                        Me._escalaZ3D = 1
                        Me._Alfa3D = 0
                        Me._Beta3D = 0
                        Me._Latitud_rad = 0
                        Me._Longitud_rad = 0

                    ' Side elevation: the X scale is 0, so W2D shows Y against Z.
                    Case TiposVista.AlzadoYZ
                        Me._escalaX3D = 0
                        Me._escalaY3D = 1
                        Me._escalaZ3D = 1
                        Me._Alfa3D = 0
                        Me._Beta3D = 0
                        Me._Latitud_rad = 0
                        Me._Longitud_rad = 0

                    ' Oblique view with receding Y axis at 45 degrees.
                    Case TiposVista.Caballera
                        Me._escalaX3D = 1
                        Me._escalaY3D = 1 / 2 'Hacemos longitudinales la mitad de largas
                        Me._escalaZ3D = 1
                        Me._Alfa3D = 0
                        Me._Beta3D = 45 / 180 * Math.PI
                        Me._Latitud_rad = 0
                        Me._Longitud_rad = 0

                End Select
            End Set
        End Property

        ''' <summary>
        ''' Latitude of the viewing direction in radians; Calcular and DistanciaAlPlanoProyeccion
        ''' read it.
        ''' </summary>
        Private _Latitud_rad As Double

        ''' <summary>
        ''' Stores the value only; the factors change when Calcular runs.
        ''' </summary>
        Public Property Latitud_rad() As Double
            Get
                Return _Latitud_rad
            End Get
            Set(ByVal value As Double)
                _Latitud_rad = value
            End Set
        End Property

        Public Property Longitud_rad() As Double
            Get
                Return _Longitud_rad
            End Get
            Set(ByVal value As Double)
                _Longitud_rad = value
            End Set
        End Property

        Private _Longitud_rad As Double

        ''' <summary>
        ''' Degree wrapper: 90 is stored as π/2 ≈ 1.5708 radians.
        ''' </summary>
        Public Property latitud_gra() As Double
            Get
                Return (_Latitud_rad * 180 / Math.PI)
            End Get
            Set(ByVal valor As Double)
                Me.Latitud_rad = valor / 180 * Math.PI
            End Set
        End Property
        ''' <summary>
        ''' Degree wrapper for longitude; setting it also leaves the factors untouched until
        ''' Calcular.
        ''' </summary>
        Public Property longitud_gra() As Double
            Get
                Return (_Longitud_rad * 180 / Math.PI)
            End Get
            Set(ByVal valor As Double)
                Me._Longitud_rad = valor / 180 * Math.PI
            End Set
        End Property
        ''' <summary>
        ''' Label of the view, copied by Clonar and returned by DatosVista.
        ''' </summary>
        Public Property Nombre As String
#End Region

#Region " Elementos calculados a partir de las propiedades "

        ''' <summary>
        ''' Projection angles in radians, set by the tipo presets or by Calcular.
        ''' </summary>
        Public Property Beta3D As Double
        Public Property Alfa3D As Double

        ''' <summary>
        ''' Foreshortening factors applied to world X, Y and Z before projecting.
        ''' </summary>
        Public Property escalaX3D As Double
        Public Property escalaY3D As Double
        Public Property escalaZ3D As Double

        ''' <summary>
        ''' Surface units per W2D unit, horizontally and vertically. A negative value flips that
        ''' axis, and both start at 0 after construction.
        ''' </summary>
        Public Property EscalaX As Double
        Public Property EscalaZ As Double

        ''' <summary>
        ''' Surface position of the W2D origin.
        ''' </summary>
        Public Property XsOrigen As Double
        Public Property YsOrigen As Double
#End Region

#Region " Zoom "
        ''' <summary> Aumenta el zoom un porcentaje (10% por defecto), manteniendo el punto de la pantalla indicado </summary>
        Public Function ZoomMas(ByVal PuntoScreen As Drawing.PointF, Optional ByVal PorcentajeZoom As Double = 10) As Boolean
            ZoomMas = Zoom(PuntoScreen, True, PorcentajeZoom)
        End Function

        ''' <summary> Aumenta el zoom un porcentaje (10% por defecto), manteniendo el centro de la pantalla indicada </summary>
        Public Function ZoomMas(ByVal Screen As Drawing.RectangleF, Optional ByVal PorcentajeZoom As Double = 10) As Boolean
            ' The centre of the given rectangle becomes the fixed point of the zoom.
            Dim X As Single = Screen.Left + (Screen.Width / 2)
            Dim Y As Single = Screen.Top + (Screen.Height / 2)
            ZoomMas = Zoom(New Drawing.PointF(X, Y), True, PorcentajeZoom)
        End Function

        ''' <summary> Reduce el zoom un porcentaje (10% por defecto), manteniendo el punto de la pantalla indicado </summary>
        Public Function ZoomMenos(ByVal PuntoScreen As Drawing.PointF, Optional ByVal PorcentajeZoom As Double = 10) As Boolean
            ZoomMenos = Zoom(PuntoScreen, False, PorcentajeZoom)
        End Function

        ''' <summary> Reduce el zoom un porcentaje (10% por defecto), manteniendo el centro de la pantalla indicada </summary>
        Public Function ZoomMenos(ByVal Screen As Drawing.RectangleF, Optional ByVal PorcentajeZoom As Double = 10) As Boolean
            Dim X As Single = Screen.Left + (Screen.Width / 2)
            Dim Y As Single = Screen.Top + (Screen.Height / 2)
            ZoomMenos = Zoom(New Drawing.PointF(X, Y), False, PorcentajeZoom)
        End Function

        ''' <summary>
        ''' Keeps the world point under PuntoScreen fixed while both scales change by 1 +
        ''' PorcentajeZoom / 100, multiplied to zoom in and divided to zoom out. Example: with
        ''' EscalaX 2 and XsOrigen 0, screen X 100 is world 50; zooming in 10 % makes EscalaX 2.2
        ''' and XsOrigen 100 - 50 * 2.2 = -10, so world 50 still lands at 100.
        ''' </summary>
        Private Function Zoom(ByVal PuntoScreen As Drawing.PointF, ByVal Ampliar As Boolean, Optional ByVal PorcentajeZoom As Double = 10) As Boolean
            Dim XsConstante, YsConstante As Single
            Dim XwConstante, YwConstante As Single
            Dim NuevaEscala As Double

            ' A percentage of 0 changes nothing and counts as success.
            If PorcentajeZoom = 0 Then Return True

            ' Realizamos la ampliación o reducción en torno a un punto elegido
            XsConstante = PuntoScreen.X
            YsConstante = PuntoScreen.Y
            Tr_SCREEN_W2D(XsConstante, YsConstante, XwConstante, YwConstante)

            ' A percentage of -100 makes the factor 0; zooming out then refuses it, while zooming
            ' in would set both scales to 0.
            NuevaEscala = 1 + (PorcentajeZoom / 100)

            If Ampliar Then
                Me._EscalaX *= NuevaEscala
                Me._EscalaZ *= NuevaEscala
            Else
                ' Guards the division below and leaves the view unchanged.
                If NuevaEscala = 0 Then Return False
                Me._EscalaX /= NuevaEscala
                Me._EscalaZ /= NuevaEscala
            End If

            ' Recalculamos el origen real
            ' Para ello, partimos del punto en Screen, según la lógica:
            ' XsOrigen = XsConstante - ( XwConstante * EscalaX)
            Me._XsOrigen = XsConstante - (XwConstante * Me._EscalaX)
            ' Same rule on the vertical axis with EscalaZ.
            Me._YsOrigen = YsConstante - (YwConstante * Me._EscalaZ)

            Return True
        End Function

#End Region

#Region " Métodos públicos "

        ''' <summary>
        ''' Copies the current view parameters into the ByRef arguments; LL, MM and NN are the three
        ''' axis scale factors. Always returns True.
        ''' </summary>
        Public Function DatosVista(Optional ByRef Xorigen As Double = 0, Optional ByRef Yorigen As Double = 0,
            Optional ByRef EscalaX As Double = 0, Optional ByRef EscalaZ As Double = 0,
            Optional ByRef LL As Double = 0, Optional ByRef MM As Double = 0, Optional ByRef NN As Double = 0,
            Optional ByRef Alfa3D As Double = 0, Optional ByRef Beta3D As Double = 0, Optional ByRef Nombre As String = "") As Boolean

            Xorigen = Me._XsOrigen
            Yorigen = Me._YsOrigen
            EscalaX = Me._EscalaX
            EscalaZ = Me._EscalaZ
            LL = Me._escalaX3D
            MM = Me._escalaY3D
            NN = Me._escalaZ3D
            Alfa3D = Me._Alfa3D
            Beta3D = Me._Beta3D
            Nombre = Me._Nombre
            Return True
        End Function

        ''' <summary> Devuelve una vista con los mismos valores a la que se ejecuta </summary>
        Public Function Clonar() As __Vista
            ' New view with the same name and type, after which every projection and screen value
            ' is copied over. Later changes to either view do not affect the other.
            Clonar = New __Vista(Me._Nombre, Me._Tipo, 0, 0)
            With Clonar
                .Alfa3D = Me._Alfa3D
                .Beta3D = Me._Beta3D
                .XsOrigen = Me._XsOrigen
                .YsOrigen = Me._YsOrigen
                .escalaX3D = Me._escalaX3D
                .escalaY3D = Me._escalaY3D
                .escalaZ3D = Me._escalaZ3D
                .EscalaX = Me._EscalaX
                .EscalaZ = Me._EscalaZ
                .Latitud_rad = Me._Latitud_rad
                .Longitud_rad = Me._Longitud_rad
            End With
        End Function

        ''' <summary> Dado longitud y latitud calcula los ángulos del plano y los factores 
        ''' que definen el sistema de referencia de la vista. Devuelve True si no hay error. </summary>
        Public Function Calcular() As Boolean
            Dim CosLongit As Double
            Dim SenLongit As Double
            ' Absolute values keep the trigonometric terms positive, and the quadrant is restored
            ' below. Worked example: latitude 30° and longitude 45° give escalaZ3D = cos 30° ≈
            ' 0.866, escalaX3D = escalaY3D = √(0.5 + 0.25 · 0.5) ≈ 0.791, and Alfa3D = Beta3D =
            ' atan(0.5) ≈ 26.6°.
            CosLongit = Math.Abs(Math.Cos(Me._Longitud_rad))
            SenLongit = Math.Abs(Math.Sin(Me._Longitud_rad))
            Me._escalaZ3D = Math.Abs(Math.Cos(Me._Latitud_rad))
            Me._escalaX3D = Math.Sqrt((Math.Pow(SenLongit, 2)) + ((Math.Pow(Math.Sin(Me._Latitud_rad), 2)) * (Math.Pow(CosLongit, 2))))
            Me._escalaY3D = Math.Sqrt((Math.Pow(CosLongit, 2)) + ((Math.Pow(Math.Sin(Me._Latitud_rad), 2)) * (Math.Pow(SenLongit, 2))))

            ' beta y alfa
            If SenLongit = 0 Then
                ' A zero sine would make the divisions below divide by zero, so fixed angles are
                ' used: the X axis points along -90 degrees and the Y axis lies horizontal.
                Me._Alfa3D = -(Math.PI / 2)
                Me._Beta3D = 0
            ElseIf CosLongit = 0 Then
                ' A cosine of exactly zero sets both angles to 0.
                Me._Alfa3D = 0
                Me._Beta3D = 0
            Else
                ' First-quadrant angles, from the positive terms computed above.
                Me._Alfa3D = Math.Atan((Math.Sin(Me._Latitud_rad) * CosLongit) / SenLongit)
                Me._Beta3D = Math.Atan((Math.Sin(Me._Latitud_rad) * SenLongit) / CosLongit)

                ' Longitudes below 0 or above 2π keep the first-quadrant angles. Inside that range
                ' each later quadrant flips the angles or shifts them by π, with separate rules
                ' for negative latitude.
                Select Case Me._Latitud_rad
                    Case Is >= 0
                        Select Case Me._Longitud_rad
                            Case Is < 0.0
                                'nada
                            Case Is <= (90 / 180 * Math.PI)
                                'nada
                            Case Is <= (180 / 180 * Math.PI)
                                Me._Alfa3D = -Me._Alfa3D
                                Me._Beta3D = Math.PI - Me._Beta3D
                            Case Is <= (270 / 180 * Math.PI)
                                Me._Alfa3D = -(Math.PI - Me._Alfa3D)
                                Me._Beta3D = -(Math.PI - Me._Beta3D)
                            Case Is <= (360 / 180 * Math.PI)
                                Me._Alfa3D = Math.PI - Me._Alfa3D
                                Me._Beta3D = -Me._Beta3D
                            Case Else
                                'nada
                        End Select

                    Case Is < 0
                        Select Case Me.Longitud_rad
                            Case Is < 0.0
                                'nada
                            Case Is <= (90 / 180 * Math.PI)
                                'nada
                            Case Is <= (180 / 180 * Math.PI)
                                Me._Alfa3D = -Me._Alfa3D
                                Me._Beta3D = -Math.PI - Me._Beta3D
                            Case Is <= (270 / 180 * Math.PI)
                                Me._Alfa3D = -Math.PI + Me._Alfa3D
                                Me._Beta3D = (-Math.PI) + Me._Beta3D
                            Case Is <= (360 / 180 * Math.PI)
                                Me._Alfa3D = -Math.PI - Me._Alfa3D
                                Me._Beta3D = -Me._Beta3D
                            Case Else
                                'nada
                        End Select
                End Select
            End If

            Return True
        End Function

        ''' <summary> Transforma coordenadas W3D a W2D. Devuelve True si no hay error en el cálculo </summary>
        Public Function Tr_W3D_W2D(ByVal Xw As Double, ByVal Yw As Double, ByVal Zw As Double,
                                           ByRef Xw2D As Single, ByRef Zw2D As Single) As Boolean
            Try
                ' Parallel projection: world X runs along (cos Alfa3D, sin Alfa3D) scaled by
                ' escalaX3D, Y along (-cos Beta3D, sin Beta3D) scaled by escalaY3D, and Z straight
                ' along W2D Z scaled by escalaZ3D. With a new view's defaults (scales 1, 0, 1 and
                ' both angles 0) the result is simply (X, Z), and Y is dropped.
                Xw2D = (Xw * Me._escalaX3D * Math.Cos(Me._Alfa3D)) - (Me._escalaY3D * Yw * Math.Cos(Me._Beta3D))
                Zw2D = (Xw * Me._escalaX3D * Math.Sin(Me._Alfa3D)) + (Me._escalaY3D * Yw * Math.Sin(Me._Beta3D)) + (Zw * Me._escalaZ3D)
                Return True
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary> Devuelve el punto indicado en coordenadas screen. </summary>
        Public Function Tr_W2D_SCREEN(ByVal Xw2 As Single, ByVal Zw2 As Single, ByRef Xs As Single, ByRef Ys As Single) As Boolean
            Try
                ' W2D to surface through Xsc and Ysc.
                Xs = Me.Xsc(Xw2)
                Ys = Me.Ysc(Zw2)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary> Devuelve los puntos indicados en coordenadas screen. </summary>
        Public Function Puntos_sc(ByVal puntosW2D() As Drawing.PointF) As Drawing.PointF()
            Dim cnt As Integer
            Dim PuntosScreen() As Drawing.PointF
            ' GetUpperBound is -1 for an empty array, which is returned as it is. Otherwise a new
            ' array of the same length is filled, and the input is left untouched.
            Dim ub As Integer = puntosW2D.GetUpperBound(0)

            If ub < 0 Then Return puntosW2D

            ' One slot per input point, in the same order.
            ReDim PuntosScreen(ub)

            cnt = 0
            For Each Punto As Drawing.PointF In puntosW2D
                PuntosScreen(cnt) = Punto_sc(Punto)
                cnt += 1
            Next
            Return PuntosScreen
        End Function

        ''' <summary> Devuelve el punto indicado en coordenadas screen </summary>
        Public Function Punto_sc(ByVal puntoW2D As Drawing.PointF) As Drawing.PointF
            ' The function name acts as the result variable, a PointF filled field by field.
            Punto_sc.X = Me.Xsc(puntoW2D.X)
            Punto_sc.Y = Me.Ysc(puntoW2D.Y)
        End Function

        ''' <summary> Calcula la coordenada X Screen a partir de la coordenada X W2D de la vista </summary>
        Public Function Xsc(ByVal Xw2D As Single) As Single
            Try
                ' Xs = XsOrigen + EscalaX · Xw. With origin 80 and scale 6.4, world 100 gives 720.
                ' The Double fields are narrowed to Single on return.
                Return (Me._XsOrigen + (Me._EscalaX * Xw2D))
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary> Calcula la coordenada Y Screen a partir de la coordenada Y W2D de la vista </summary>
        Public Function Ysc(ByVal Zw2D As Single) As Single
            Try
                ' Same formula with YsOrigen and EscalaZ. A negative EscalaZ makes a larger world
                ' Z go up the screen.
                Return (Me._YsOrigen + (Me._EscalaZ * Zw2D))
            Catch ex As Exception
                Return 0
            End Try
        End Function

#Region " Sobrecargada para calcular las coordenadas con doubles "
        ''' <summary> Calcula la coordenada X Screen a partir de la coordenada X W2D de la vista </summary>
        Public Function Xsc(ByVal Xw2D As Double) As Double
            Try
                ' Double form, with no narrowing.
                Return (Me._XsOrigen + (Me._EscalaX * Xw2D))
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary> Calcula la coordenada Y Screen a partir de la coordenada Y W2D de la vista </summary>
        Public Function Ysc(ByVal Zw2D As Double) As Double
            Try
                Return (Me._YsOrigen + (Me._EscalaZ * Zw2D))
            Catch ex As Exception
                Return 0
            End Try
        End Function
#End Region


        ''' <summary> Dadas las coordenadas de screen de un punto concreto (CoordenadasPuntero) y las de objeto (PuntoW2D), determina si las primeras
        ''' están sobre el punto, considerando una cierta distancia expresada en RadioAccion </summary>
        Public Function PunteroSobrePunto(ByVal CoordenadasPuntero As Drawing.PointF, ByVal PuntoW2D As Drawing.PointF, ByVal RadioAccion As Double) As Boolean
            ' Square hit box, not a circle: the X and Y screen distances must each be within
            ' RadioAccion. A radius of 3 accepts an offset of (3, 3).
            If Math.Abs(CoordenadasPuntero.X - Me.Xsc(PuntoW2D.X)) <= RadioAccion Then
                If Math.Abs(CoordenadasPuntero.Y - Me.Ysc(PuntoW2D.Y)) <= RadioAccion Then
                    Return True
                End If
            End If
            Return False
        End Function

        ''' <summary> Dadas las coordenadas de screen de un punto concreto (CoordenadasPuntero) y las de objeto (PuntoW3D), determina si las primeras
        ''' están sobre el punto, considerando una cierta distancia expresada en Radio de acción </summary>
        Public Function PunteroSobrePunto(ByVal CoordenadasPuntero As Drawing.PointF, ByVal Xw3d As Double, ByVal Yw3d As Double, ByVal Zw3d As Double, ByVal RadioAccion As Double) As Boolean
            Dim Xw2d As Single, Yw2d As Single
            ' The 3D point is projected to W2D first; its returned success flag is not checked.
            Me.Tr_W3D_W2D(Xw3d, Yw3d, Zw3d, Xw2d, Yw2d)
            Dim PuntoW2D As New Drawing.PointF(Xw2d, Yw2d)
            Return Me.PunteroSobrePunto(CoordenadasPuntero, PuntoW2D, RadioAccion)
        End Function

        ''' <summary> Dadas las coordenadas de screen de un punto concreto (CoordenadasPuntero) y los extremos W3D de una línea, determina si las primeras
        ''' están sobre la línea, considerando una cierta distancia expresada en RadioAccion </summary>
        Public Function PunteroSobreLinea(ByVal CoordenadasPuntero As Drawing.PointF,
            ByVal Xw3d_1 As Double, ByVal Yw3d_1 As Double, ByVal Zw3d_1 As Double,
            ByVal Xw3d_2 As Double, ByVal Yw3d_2 As Double, ByVal Zw3d_2 As Double, ByVal RadioAccion As Double) As Boolean
            Dim Xw2d_1 As Single, Yw2d_1 As Single
            Dim Xw2d_2 As Single, Yw2d_2 As Single
            Me.Tr_W3D_W2D(Xw3d_1, Yw3d_1, Zw3d_1, Xw2d_1, Yw2d_1)
            Dim EntidadPunto_W2D_1 As New Drawing.PointF(Xw2d_1, Yw2d_1)
            Me.Tr_W3D_W2D(Xw3d_2, Yw3d_2, Zw3d_2, Xw2d_2, Yw2d_2)
            Dim EntidadPunto_W2D_2 As New Drawing.PointF(Xw2d_2, Yw2d_2)
            Return Me.PunteroSobreLinea(CoordenadasPuntero, EntidadPunto_W2D_1, EntidadPunto_W2D_2, RadioAccion)
        End Function

        ''' <summary> Dadas las coordenadas de screen de un punto concreto (CoordenadasPuntero) y los extremos W2D de una línea, determina si las primeras
        ''' están sobre la línea, considerando una cierta distancia expresada en radio de acción </summary>
        Public Function PunteroSobreLinea(ByVal CoordenadasPuntero As Drawing.PointF, ByVal Punto1_W2D As Drawing.PointF,
                                          ByVal Punto2_W2D As Drawing.PointF, ByVal RadioAccion As Double) As Boolean

            Dim X1, Y1, X2, Y2 As Double
            Dim MSC As Double

            ' Both ends are taken to screen coordinates, so RadioAccion is measured in surface
            ' units.
            X1 = Me.Xsc(Punto1_W2D.X)
            Y1 = Me.Ysc(Punto1_W2D.Y)
            X2 = Me.Xsc(Punto2_W2D.X)
            Y2 = Me.Ysc(Punto2_W2D.Y)

            'Se averigua la pendiente de la recta
            If Not ((X2 - X1) = 0) Then
                ' Slope in screen space. A vertical segment gets the value 9999, which the tests
                ' below accept outright once the pointer is inside the box.
                MSC = (Y2 - Y1) / (X2 - X1)
            Else
                MSC = 9999
            End If

            ' Si está dentro del círculo de accion de algún punto
            If (((CoordenadasPuntero.X < (X1 + (2 * RadioAccion))) And
                 (CoordenadasPuntero.X > (X2 - (2 * RadioAccion)))) Or
                 ((CoordenadasPuntero.X > (X1 - (2 * RadioAccion))) And
                 (CoordenadasPuntero.X < (X2 + (2 * RadioAccion))))) Then

                ' Together with the X test just above, this requires the pointer to lie inside the
                ' endpoints' box, widened by twice RadioAccion on each side, whichever end is
                ' larger.
                If (((CoordenadasPuntero.Y < (Y1 + (2 * RadioAccion))) And
                  (CoordenadasPuntero.Y > (Y2 - (2 * RadioAccion)))) Or
                  ((CoordenadasPuntero.Y > (Y1 - (2 * RadioAccion))) And
                  (CoordenadasPuntero.Y < (Y2 + (2 * RadioAccion))))) Then

                    ' Steep lines (|m| > 1) are tested by horizontal distance from the line at the
                    ' pointer's height, and shallow ones by vertical distance at its X. Example:
                    ' screen segment (0, 0)-(10, 5) with m 0.5, pointer (4, 3) and radius 1 gives
                    ' (3 - 5) - 0.5 · (4 - 10) = 1, within the radius, so the result is True.
                    If (Math.Abs(MSC) > 1) Then
                        If (((Math.Abs((CoordenadasPuntero.X - X1) - ((CoordenadasPuntero.Y - Y1) / MSC))) <= RadioAccion) Or (Math.Abs(MSC) >= 9999)) Then
                            Return True
                        End If
                    Else
                        If ((Math.Abs((CoordenadasPuntero.Y - Y2) - (MSC * (CoordenadasPuntero.X - X2))) <= RadioAccion) Or (Math.Abs(MSC) >= 9999)) Then
                            Return True
                        End If
                    End If
                End If
            End If
            Return False
        End Function

#Region " De SCREEN a W2D "

        ''' <summary> En función de los parámetros de la vista actual, devuelve las coordenadas W2D del punto de screen indicado
        ''' </summary>
        Public Function Tr_SCREEN_W2D(ByVal Xscreen As Single, ByVal Yscreen As Single, ByRef Xw As Single, ByRef Zw As Single) As Boolean
            ' Returns False and leaves Xw and Zw unchanged while either scale is 0, since the
            ' inverse would divide by zero.
            If ((Me._EscalaX = 0) Or (Me._EscalaZ = 0)) Then Return False
            Xw = Me.Xw2(Xscreen)
            Zw = Me.Zw2(Yscreen)
            Return True
        End Function

        ''' <summary> Devuelve la coordenada W2D de screen concreta </summary>
        Public Function Xw2(ByVal Xscreen As Single) As Single
            Try
                If Not (Me._EscalaX = 0) Then
                    ' Inverse of Xsc, (Xs - XsOrigen) / EscalaX. With origin 100 and scale 2,
                    ' screen 140 gives 20.
                    Return ((Xscreen - Me._XsOrigen) / Me._EscalaX)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary> Devuelve la coordenada W2D de screen concreta </summary>
        Public Function Zw2(ByVal Zscreen As Single) As Single
            Try
                If Not (Me._EscalaZ = 0) Then
                    ' Inverse of Ysc using YsOrigen and EscalaZ.
                    Return ((Zscreen - Me._YsOrigen) / Me._EscalaZ)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary> Devuelve la coordenada W2D de screen concreta </summary>
        Public Function Xw2(ByVal Xscreen As Double) As Double
            Try
                If Not (Me._EscalaX = 0) Then
                    ' Double form of the inverse, with no narrowing.
                    Return ((Xscreen - Me._XsOrigen) / Me._EscalaX)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>  Devuelve la coordenada W2D de screen concreta </summary>
        Public Function Zw2(ByVal Yscreen As Double) As Double
            Try
                If Not (Me._EscalaZ = 0) Then
                    Return ((Yscreen - Me._YsOrigen) / Me._EscalaZ)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Projects to W2D and then maps to the surface. The two steps' own flags are not checked,
        ''' so True means only that nothing threw.
        ''' </summary>
        Public Function Tr_W3D_SCREEN(ByVal Xw As Double, ByVal Yw As Double, ByVal Zw As Double, ByRef Xs As Single, ByRef Ys As Single) As Boolean
            Dim Xw2D As Single, Zw2D As Single
            Try
                Me.Tr_W3D_W2D(Xw, Yw, Zw, Xw2D, Zw2D)
                Me.Tr_W2D_SCREEN(Xw2D, Zw2D, Xs, Ys)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A screen point fixes only a line in 3D, so one world coordinate must be given. The point
        ''' is first taken back to W2D. Each case then fixes one coordinate at ValorCoordenadaFija
        ''' and solves the two Tr_W3D_W2D equations for the other two, and a zero denominator is
        ''' skipped, leaving the undivided value. With a new view's defaults, case 0 gives X = Xw
        ''' and Z = Zw. Xscreen and Yscreen are ByRef but only read.
        ''' </summary>
        Public Function Tr_SCREEN_W3D(ByVal PlanoTrabajo As Integer, ByVal ValorCoordenadaFija As Double, ByRef Xscreen As Single, ByRef Yscreen As Single,
            ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Boolean
            'Pasa del SCREEN al sistema 3D indicado en las propiedades del documento,
            'Debe indicarse la coordenada de PlanoTrabajo. El resto de coordenadas se calcula
            '! Se evalúa en función del plano de trabajo, para que al modificar X, Y o Z, las coordendas
            ' asociadas a los otros dos planos no modifiquen el valor de referencia:
            ' Si PlanoTrabajo es 0 (X), se referencia y no se modifica el plano YZ; si es 1 (Y), el ZX; si es 2 (Z), el XY
            ' XSCREEN e YSCREEN de entrada, XW3D, YW3D Y ZW3D de salida
            Dim Xw, Zw As Double 'Paso a 2D directamente

            Try

                ' With a zero scale the outputs are left as they were and False is returned.
                If ((Me._EscalaX = 0) Or (Me._EscalaZ = 0)) Then Return False
                Xw = Me.Xw2(Xscreen)
                Zw = Me.Zw2(Yscreen)

                Dim div As Double 'para valorar los denominadores

                Select Case PlanoTrabajo

                    ' Y is fixed. X comes from the horizontal equation, then Z from the vertical
                    ' one using that X.
                    Case 0 'plano YZ fijo, el valor de 'Y' le fijamos
                        Y = ValorCoordenadaFija
                        X = Xw + (Me._escalaY3D * Y * Math.Cos(Me._Beta3D))
                        div = Me._escalaX3D * Math.Cos(Me._Alfa3D)
                        If Not div = 0 Then
                            X = X / div
                        End If

                        Z = Zw - (X * Me._escalaX3D * Math.Sin(Me._Alfa3D)) - (Me._escalaY3D * Y * Math.Sin(Me._Beta3D))
                        If Not Me._escalaZ3D = 0 Then ' _escalaZ3D = Math.Cos(Latitud)
                            Z = Z / Me._escalaZ3D
                        End If

                    ' X is fixed. Y comes from the horizontal equation, then Z from the vertical
                    ' one.
                    Case 1 'plano XZ fijo, el valor de 'X' le fijamos
                        X = ValorCoordenadaFija
                        Y = -Xw + (Me._escalaX3D * X * Math.Cos(Me._Alfa3D))
                        div = Me._escalaY3D * Math.Cos(Me._Beta3D)
                        If Not div = 0 Then
                            Y = Y / div
                        End If

                        Z = Zw - (X * Me._escalaX3D * Math.Sin(Me._Alfa3D)) - (Me._escalaY3D * Y * Math.Sin(Me._Beta3D))
                        If Not Me._escalaZ3D = 0 Then
                            Z = Z / Me._escalaZ3D
                        End If

                    ' Case Else covers 2 and any other value. Z is fixed, and X and Y come from
                    ' combining both equations through tan Alfa3D and tan Beta3D.
                    Case Else 'plano XY fijo, el valor de 'Z' le fijamos
                        Z = ValorCoordenadaFija
                        X = Zw + (Xw * Math.Tan(Me._Beta3D)) - (Z * Me._escalaZ3D)
                        div = Me._escalaX3D * (Math.Sin(Me._Alfa3D) + (Math.Cos(Me._Alfa3D) * Math.Tan(Me._Beta3D)))
                        If Not div = 0 Then
                            X = X / div
                        End If

                        Y = Zw - (Xw * Math.Tan(Me._Alfa3D)) - (Z * Me._escalaZ3D)
                        div = Me._escalaY3D * ((Math.Tan(Me._Alfa3D) * Math.Cos(Me._Beta3D)) + Math.Sin(Me._Beta3D))
                        If Not div = 0 Then
                            Y = Y / div
                        End If

                End Select

                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

#Region " Centrar "

        ''' <summary>
        ''' Builds the world rectangle from the extents, with min and max ordered, then centres on
        ''' it.
        ''' </summary>
        Public Function Centrar(ByVal Screen As Drawing.RectangleF, ByVal Xw2d_min As Double, ByVal Zw2d_min As Double,
            ByVal Xw2d_max As Double, ByVal Zw2d_max As Double, Optional ByVal dosEscalas As Boolean = False,
            Optional ByVal porcBorde As Double = 20, Optional ByVal ejeX_SentidoIzquierda As Boolean = False,
            Optional ByVal ejeZ_SentidoArriba As Boolean = False) As Boolean
            Dim W2d As Drawing.RectangleF
            W2d = CalcRectangleF(Xw2d_min, Zw2d_min, Xw2d_max, Zw2d_max, True)
            Return Centrar(Screen, W2d, dosEscalas, porcBorde, ejeX_SentidoIzquierda, ejeZ_SentidoArriba)
        End Function

        ''' <summary>
        ''' Applies the result of sh_Centrar to this view only when it succeeds. A zero-sized Screen
        ''' returns False and leaves the view unchanged.
        ''' </summary>
        Public Function Centrar(ByVal Screen As Drawing.RectangleF, ByVal W2D As Drawing.RectangleF,
            Optional ByVal DosEscalas As Boolean = False, Optional ByVal porcBorde As Double = 20, Optional ByVal ejeX_SentidoIzquierda As Boolean = False,
            Optional ByVal ejeZ_SentidoArriba As Boolean = False) As Boolean
            ' porcBorde es el % del tamaño total que se reserva como borde
            Dim X_O, Z_O, EscX, EscZ As Double

            ' The function name holds the result, so the early exit returns False.
            Centrar = sh_Centrar(Screen, W2D, X_O, Z_O, EscX, EscZ, porcBorde, ejeX_SentidoIzquierda, ejeZ_SentidoArriba, DosEscalas)
            If Not Centrar Then Exit Function

            Me._XsOrigen = X_O
            Me._YsOrigen = Z_O
            Me._EscalaX = EscX
            Me._EscalaZ = EscZ
        End Function

        ''' <summary>
        ''' Chooses scales so that W2D fits inside Screen with PorcBorde percent left as margin,
        ''' then an origin that puts the W2D centre at the screen centre. Example: Screen 800 x 600
        ''' at 0, 0; W2D 100 x 50 at 0, 0; border 20. The scales are 8 and 12; the smaller, 8,
        ''' serves both axes and times 0.8 gives 6.4. The centre (50, 25) gives X_O = 400 - 320 = 80
        ''' and Z_O = 300 - 160 = 140, so world X 0..100 spans 80..720.
        ''' </summary>
        Public Shared Function sh_Centrar(ByVal Screen As Drawing.RectangleF, ByVal W2D As Drawing.RectangleF,
            ByRef X_O As Double, ByRef Z_O As Double, ByRef EscX As Double, Optional ByRef EscZ As Double = 0, Optional ByVal PorcBorde As Double = 20,
            Optional ByVal EjeX_SentidoIzquierda As Boolean = False, Optional ByVal EjeZ_SentidoArriba As Boolean = False,
            Optional ByVal dosEscalas As Boolean = False) As Boolean
            ' Función estática que devuelve los valores X_O y Z_0 y las escalas 
            Dim AnchoPantalla As Double, AltoPantalla As Double
            Dim AnchoW2D As Double, AltoW2D As Double
            Dim EscXW2D, EscZW2D As Double
            Dim X_Min, Y_Min, X_Max, Y_Max As Double
            Dim X_Med, Y_Med As Double

            ' Only the screen size matters for the scales; Screen.Left and Top only shift the
            ' origin.
            AnchoPantalla = Screen.Width
            AltoPantalla = Screen.Height

            ' A zero-sized screen cannot fit anything, so nothing is computed.
            If AnchoPantalla = 0 Or AltoPantalla = 0 Then Return False

            AnchoW2D = W2D.Width
            AltoW2D = W2D.Height

            If Not (AnchoW2D = 0) Then
                EscXW2D = AnchoPantalla / AnchoW2D
            Else
                ' A zero-width W2D cannot set a scale. 99999 acts as "unlimited", so under a
                ' shared scale the other axis decides.
                EscXW2D = 99999
            End If

            If Not (AltoW2D = 0) Then
                EscZW2D = AltoPantalla / AltoW2D
            Else
                EscZW2D = 99999
            End If

            ' dosEscalas lets each axis fill its own dimension and distorts shapes; otherwise the
            ' smaller scale keeps proportions.
            If dosEscalas Then
                EscX = EscXW2D
                EscZ = EscZW2D
            Else
                EscX = Math.Min(EscXW2D, EscZW2D)
                EscZ = EscX
            End If

            ' Aplicamos el borde
            If PorcBorde > 0 Then
                ' The border is capped at 100 %, which gives scale 0, and a value of 0 or less
                ' skips it.
                PorcBorde = Math.Min(PorcBorde, 100)
                EscX = EscX * (1 - (PorcBorde / 100))
                EscZ = EscZ * (1 - (PorcBorde / 100))
            End If

            ' Una vez obtenida la escala óptima que permite encajar el objeto W2D en el área de pantalla,
            ' se calcula el centro del objeto para que quede centrado

            X_Min = W2D.Left : Y_Min = W2D.Top
            X_Max = W2D.Left + W2D.Width : Y_Max = W2D.Top + W2D.Height

            X_Med = (X_Max + X_Min) / 2 : Y_Med = (Y_Max + Y_Min) / 2

            ' Si hay que mantener el eje en sentido contrario (eje Z hacia arriba, Screen va hacia abajo)
            ' Multiplicamos EscX o EscZ por -1
            If EjeX_SentidoIzquierda Then EscX = -EscX
            ' Flipping a scale after the centre is known mirrors the drawing about the screen
            ' centre. With EjeZ_SentidoArriba and the example above, EscZ becomes -6.4 and Z_O
            ' 460, so world Z 0 sits at 460 and Z 50 at 140.
            If EjeZ_SentidoArriba Then EscZ = -EscZ

            ' Y se calculan los nuevos valores X_O y Z_O que hay que dar a la vista.
            X_O = Screen.Left + (AnchoPantalla / 2) - (X_Med * EscX)
            ' Origin = screen centre minus the scaled W2D centre, so Xsc(X_Med) lands exactly on
            ' the screen centre.
            Z_O = Screen.Top + (AltoPantalla / 2) - (Y_Med * EscZ)

            Return True
        End Function

        ''' <summary>
        ''' Signed distance of a world point from the projection plane for the given angles. With
        ''' latitude 0 and longitude 0 it reduces to Y.
        ''' </summary>
        Public Shared Function sh_DistanciaAlPlanoProyeccion(ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal Latitud_r As Double, ByVal Longitud_r As Double) As Double
            ' En función de la latitud, longitud y un punto en W3D responde la distancia al plano de la proyección
            Dim cosLongitud, senLongitud, cosLatitud, senLatitud As Double
            cosLongitud = Math.Cos(Longitud_r)
            senLongitud = Math.Sin(Longitud_r)
            cosLatitud = Math.Cos(Latitud_r)
            senLatitud = Math.Sin(Latitud_r)
            Return ((((X * senLongitud) + (Y * cosLongitud)) * cosLatitud) - (Z * senLatitud))
        End Function

        ''' <summary>
        ''' Same distance using this view's stored latitude and longitude.
        ''' </summary>
        Public Function DistanciaAlPlanoProyeccion(ByVal X As Double, ByVal Y As Double, ByVal Z As Double) As Double
            Return sh_DistanciaAlPlanoProyeccion(X, Y, Z, Me._Latitud_rad, Me._Longitud_rad)

        End Function

#End Region

#End Region

        ''' <summary>
        ''' tipo_ is stored directly, so its preset factors are not applied. Every new view starts
        ''' with the front-elevation factors below and with EscalaX and EscalaZ at 0, so assign tipo
        ''' or call Calcular, and run Centrar or set the scales, before drawing.
        ''' </summary>
        Public Sub New(ByVal nombre_ As String,
            Optional ByVal tipo_ As TiposVista = TiposVista.AlzadoXZ,
            Optional ByVal XsOrigen_ As Double = 0, Optional ByVal YsOrigen_ As Double = 0)

            Me.Nombre = nombre_
            Me._Tipo = tipo_
            Me.XsOrigen = XsOrigen_
            Me.YsOrigen = YsOrigen_

            ' Front-elevation factors: X and Z at full size, Y dropped, both angles 0.
            Me._escalaX3D = 1
            Me._escalaY3D = 0
            Me._escalaZ3D = 1
            Me._Alfa3D = 0
            Me._Beta3D = 0
            Me._Latitud_rad = 0
            Me._Longitud_rad = 0

        End Sub

    End Class

#End Region

End Class
