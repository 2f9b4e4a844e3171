' Draws a rounded-rectangle outline, inset by four margins and optionally filled, with a child
' Label that shows a title on or near its top edge. Every appearance setter stores its value in a
' backing field and then calls one of the On...Changed methods, which only invalidate. All drawing
' and label placement then happens in OnPaint. OnPaint calls DibujarContornoOval for the fill and
' outline, then places the label and draws its chosen border. Because the label is positioned
' while painting, its placement only changes after a repaint.
Imports System.ComponentModel

Public Class StrPanel

    ''' <summary>
    ''' Child label created in the constructor; its text, colour, position, visibility and border
    ''' are reassigned on every paint rather than when a property changes.
    ''' </summary>
    Private Etiqueta As Label

    ''' <summary>
    ''' The first three values map one-to-one onto the label's WinForms BorderStyle. The last three
    ''' leave the label borderless and have OnPaint draw lines around it in the panel's ForeColor.
    ''' </summary>
    Public Enum StrBorderStyle
        None
        FixedSingle
        Fixed3D
        LineasPerimetrales
        LineaSuperior
        LineaSuperiorYLaterales
    End Enum
    ''' <summary>
    ''' AutoSize makes the label's Width and Height follow its text, which OnPaint relies on when
    ''' centring it and sizing the drawn title borders. Defaults are a 1-pixel line, a 20-pixel
    ''' corner radius, a 5-pixel top margin, 1-pixel margins elsewhere and a white fill.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Etiqueta = New Label
        Etiqueta.AutoSize = True
        Me.Controls.Add(Etiqueta)
        mvarGrosor = 1
        mvarRadio = 20
        mvarMargenSuperior = 5
        mvarMargenInferior = 1
        mvarMargenDerecha = 1
        mvarMargenIzquierda = 1
        mvarColorRelleno = Color.White
    End Sub

    ''' <summary>
    ''' Repaints after any size change because the radius clamp and every coordinate in
    ''' DibujarContornoOval depend on Width and Height.
    ''' </summary>
    Protected Overrides Sub OnResize(e As EventArgs)
        Try
            MyBase.OnResize(e)
            Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reached from the Text setter; the base call raises TextChanged, and Invalidate makes OnPaint
    ''' copy the new text into the label.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        Try
            MyBase.OnTextChanged(e)
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Like the Radio and margin handlers below, this only requests a repaint; the new value is
    ''' read from its field during the next OnPaint.
    ''' </summary>
    Protected Sub OnGrosorChanged(e As EventArgs)
        Try
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    Protected Sub OnRadioChanged(e As EventArgs)
        Try
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the fill, centring and border-style setters as well as the four margins.
    ''' </summary>
    Protected Sub OnMargenChanged(e As EventArgs)
        Try
            Me.Invalidate()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws the outline first so any fill lies under the label, then updates and positions the
    ''' label. Left and Top are Integer, so the Single expressions assigned to them are rounded.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            MyBase.OnPaint(e)
            ' The pen width is Grosor; the pen is disposed right after the outline, since the
            ' title borders create pens of their own.
            Dim Pluma As New Pen(Me.ForeColor, mvarGrosor)
            DibujarContornoOval(e.Graphics, Me.Width, Me.Height, mvarRadio, mvarGrosor, Pluma)
            Pluma.Dispose()
            Etiqueta.Text = mvarTexto
            Etiqueta.ForeColor = Me.ForeColor
            If mvarCentrarTitulo Then
                Etiqueta.Top = mvarMargenSuperior + mvarGrosor + 5
                ' Centres within the space between the side margins: Width 200, both margins 1 and
                ' a 50-pixel label give Left = 1 + 198 / 2 - 25 = 75.
                Etiqueta.Left = mvarMargenIzquierda + (Me.Width - (mvarMargenDerecha + mvarMargenIzquierda)) / 2 - (Etiqueta.Width / 2)
            Else
                ' Uncentred, the label sits on the top line, shifted past the left corner arc:
                ' with the defaults Left = 20 + 10 + 1 = 31 and Top = 1.
                Etiqueta.Top = mvarGrosor
                Etiqueta.Left = mvarRadio + 10 + mvarMargenIzquierda
            End If
            ' An empty title hides the label and skips all border drawing.
            If Etiqueta.Text <> "" Then
                Etiqueta.Visible = True
                ' Moves the origin down so the border lines below can use y = 0 for the label's
                ' top less the line width. For an uncentred title Top equals Grosor, so the shift
                ' is zero; ResetTransform undoes it afterwards.
                e.Graphics.TranslateTransform(0, Etiqueta.Top - mvarGrosor)
                Select Case mvarBordeTexto
                    Case StrBorderStyle.None
                        Etiqueta.BorderStyle = BorderStyle.None
                    Case StrBorderStyle.FixedSingle
                        Etiqueta.BorderStyle = BorderStyle.FixedSingle
                    Case StrBorderStyle.Fixed3D
                        Etiqueta.BorderStyle = BorderStyle.Fixed3D
                    Case StrBorderStyle.LineasPerimetrales
                        Etiqueta.BorderStyle = BorderStyle.None
                        Dim Pluma2 = New Pen(Me.ForeColor)
                        ' With Distancia 0 the one-pixel frame sits flush against the label, and
                        ' the bottom line is one pixel lower than the side lines reach.
                        Dim Distancia As Integer = 0
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - Distancia - 1, Distancia, Etiqueta.Left + Etiqueta.Width + Distancia, Distancia)      'Superior
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - Distancia - 1, Distancia, Etiqueta.Left - Distancia - 1, Etiqueta.Height + Distancia) 'Capa izq
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left + Etiqueta.Width + Distancia, Distancia, Etiqueta.Left + Etiqueta.Width + Distancia, Etiqueta.Height + Distancia)     'capa derecha
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - 1, Etiqueta.Height + 1, Etiqueta.Left + Etiqueta.Width - 1, Etiqueta.Height + 1)   'Inferior
                    Case StrBorderStyle.LineaSuperior
                        Etiqueta.BorderStyle = BorderStyle.None
                        Dim Pluma2 = New Pen(Me.ForeColor, mvarGrosor)
                        ' Half the line width stored in an Integer with banker's rounding: Grosor
                        ' 1 gives 0 and Grosor 3 gives 2. This keeps the thick stroke's upper edge
                        ' near y = 0.
                        Dim Distancia As Integer = mvarGrosor / 2
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - Distancia - 1, Distancia, Etiqueta.Left + Etiqueta.Width + Distancia, Distancia)      'Superior
                    Case StrBorderStyle.LineaSuperiorYLaterales
                        Etiqueta.BorderStyle = BorderStyle.None
                        Dim Pluma2 = New Pen(Me.ForeColor, mvarGrosor)
                        Dim Distancia As Integer = mvarGrosor / 2
                        ' The side lines stop at the label's bottom or at the top margin,
                        ' whichever is smaller. A 13-pixel label with Grosor 2 (Distancia 1) and
                        ' MargenSuperior 5 gives min(14, 5) = 5.
                        Dim AltoBordeSuperior As Integer = Math.Min(Etiqueta.Height + Distancia, CInt(mvarMargenSuperior))
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - Distancia - 1, Distancia, Etiqueta.Left + Etiqueta.Width + Distancia, Distancia)      'Superior
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left - Distancia - 1, Distancia, Etiqueta.Left - Distancia - 1, AltoBordeSuperior) 'Capa izq
                        e.Graphics.DrawLine(Pluma2, Etiqueta.Left + Etiqueta.Width + Distancia, Distancia, Etiqueta.Left + Etiqueta.Width + Distancia, AltoBordeSuperior)     'capa derecha
                End Select
                e.Graphics.ResetTransform()
            Else
                Etiqueta.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' ColorRelleno only matters while RellenarFondo is True, because it is used in
    ''' DibujarContornoOval's fill branch.
    ''' </summary>
    <Category("Apariencia"),
        Description("Color de fondo del relleno")> Public Property ColorRelleno As Drawing.Color
        Get
            Return mvarColorRelleno
        End Get
        Set(ByVal value As Drawing.Color)
            mvarColorRelleno = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property
    Private mvarColorRelleno As Color

    <Category("Apariencia"),
        Description("True si centrará el título en el control")> Public Property CentrarTitulo As Boolean
        Get
            Return mvarCentrarTitulo
        End Get
        Set(ByVal value As Boolean)
            mvarCentrarTitulo = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property
    Private mvarCentrarTitulo As Boolean

    <Category("Apariencia"),
        Description("True si se rellenará el fondo con ColorRelleno")> Public Property RellenarFondo As Boolean
        Get
            Return mvarRellenarFondo
        End Get
        Set(ByVal value As Boolean)
            mvarRellenarFondo = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property
    Private mvarRellenarFondo As Boolean

    <Category("Apariencia"),
       Description("Borde de texto")> Public Property BordeTexto As StrBorderStyle
        Get
            Return mvarBordeTexto
        End Get
        Set(ByVal value As StrBorderStyle)
            mvarBordeTexto = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property
    Private mvarBordeTexto As StrBorderStyle

    <Category("Apariencia"),
       Description("Margen superior")> Public Property MargenSuperior() As Single
        Get
            Return mvarMargenSuperior
        End Get
        Set(ByVal value As Single)
            mvarMargenSuperior = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property

    Private mvarMargenSuperior As Single

    <Category("Apariencia"),
       Description("Margen inferior")> Public Property MargenInferior() As Single
        Get
            Return mvarMargenInferior
        End Get
        Set(ByVal value As Single)
            mvarMargenInferior = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property

    Private mvarMargenInferior As Single

    <Category("Apariencia"),
       Description("Margen derecha")> Public Property MargenDerecha() As Single
        Get
            Return mvarMargenDerecha
        End Get
        Set(ByVal value As Single)
            mvarMargenDerecha = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property

    Private mvarMargenDerecha As Single

    <Category("Apariencia"),
       Description("Margen izquierda")> Public Property MargenIzquierda() As Single
        Get
            Return mvarMargenIzquierda
        End Get
        Set(ByVal value As Single)
            mvarMargenIzquierda = value
            OnMargenChanged(New EventArgs)
        End Set
    End Property

    Private mvarMargenIzquierda As Single

    ''' <summary>
    ''' The text is kept only in mvarTexto, not in the base control's text. OnPaint copies it into
    ''' the label, and an empty value hides the label.
    ''' </summary>
    <Category("Apariencia"), Browsable(True),
     Description("Texto")> Public Overrides Property Text() As String
        Get
            Return mvarTexto
        End Get
        Set(ByVal value As String)
            mvarTexto = value
            OnTextChanged(New EventArgs)
        End Set
    End Property
    Private mvarTexto As String

    ''' <summary>
    ''' Requested corner radius; DibujarContornoOval clamps a local copy so the arcs fit, leaving
    ''' this stored value unchanged.
    ''' </summary>
    <Category("Apariencia"),
     Description("Radio de la esquina")> Public Property Radio() As Single
        Get
            Return mvarRadio
        End Get
        Set(ByVal value As Single)
            mvarRadio = value
            OnRadioChanged(New EventArgs)
        End Set
    End Property
    Private mvarRadio As Single

    ''' <summary>
    ''' Line width used for the outline pen, the outline's inset, the title border lines and the
    ''' label's vertical offset.
    ''' </summary>
    <Category("Apariencia"),
     Description("Grosor de linea")> Public Property Grosor() As Single
        Get
            Return mvarGrosor
        End Get
        Set(ByVal value As Single)
            mvarGrosor = value
            OnGrosorChanged(New EventArgs)
        End Set
    End Property
    Private mvarGrosor As Single

    ''' <summary>
    ''' Draws four straight edges and four 90-degree arcs that form a rounded rectangle. The shape
    ''' is inset by the margins and by half the pen width, so the pen's centred stroke stays inside
    ''' the control. When RellenarFondo is set, the interior is filled before the outline.
    ''' </summary>
    Private Function DibujarContornoOval(ByVal Superficie As Graphics, ByVal AnchoControl As Single, ByVal AltoControl As Single, Optional ByVal Radio As Single = 20, Optional Espesor As Single = 2, Optional Pluma As Pen = Nothing) As Boolean
        Try
            Dim BordeAdaptado As Single = Espesor / 2
            If Pluma Is Nothing Then
                Pluma = New Pen(Color.Blue, BordeAdaptado)
            End If
            ' Caps the radius at half the smaller inner dimension so opposite arcs never overlap.
            ' Height 100 with margins 5 and 1 and Grosor 1 gives (100 - 5 - 1 - 1 - 1) / 2 = 46,
            ' and Width 200 gives 98. A requested 20 stays 20, while a height of 30 would cap it
            ' at 11.
            Dim RadioMaximoVertical As Single = (AltoControl - mvarMargenSuperior - mvarMargenInferior - Espesor - 1) / 2
            Dim RadioMaximoHorizontal As Single = (AnchoControl - mvarMargenDerecha - mvarMargenIzquierda - Espesor - 1) / 2
            Dim RadioMinimo = Math.Min(RadioMaximoVertical, RadioMaximoHorizontal)
            Radio = Math.Min(RadioMinimo, Radio)
            ' The straight edges begin and end one radius plus half a stroke in from each inset
            ' side, for example 20.5 with the defaults.
            Dim RadioAdaptado As Single = Radio + BordeAdaptado
            If mvarRellenarFondo Then
                ' Four corner circles plus one horizontal and one vertical band cover the rounded
                ' interior; the label takes the same back colour so it blends into the fill.
                Dim FondoPincel = New SolidBrush(mvarColorRelleno)
                Superficie.FillEllipse(FondoPincel, BordeAdaptado + mvarMargenIzquierda, BordeAdaptado + mvarMargenSuperior, Radio * 2, Radio * 2)
                ' X = AnchoControl - RadioAdaptado - Radio - MargenDerecha puts the circle's right
                ' side at AnchoControl - BordeAdaptado - MargenDerecha, the same x as the right
                ' edge line.
                Superficie.FillEllipse(FondoPincel, AnchoControl - RadioAdaptado - Radio - mvarMargenDerecha, BordeAdaptado + mvarMargenSuperior, Radio * 2, Radio * 2)
                Superficie.FillEllipse(FondoPincel, BordeAdaptado + mvarMargenIzquierda, AltoControl - RadioAdaptado - Radio - mvarMargenInferior, Radio * 2, Radio * 2)
                Superficie.FillEllipse(FondoPincel, AnchoControl - RadioAdaptado - Radio - mvarMargenDerecha, AltoControl - RadioAdaptado - Radio - mvarMargenInferior, Radio * 2, Radio * 2)
                Superficie.FillRectangle(FondoPincel, BordeAdaptado + mvarMargenIzquierda, RadioAdaptado + mvarMargenSuperior, AnchoControl - Espesor - mvarMargenDerecha - mvarMargenIzquierda, AltoControl - RadioAdaptado * 2 - mvarMargenInferior - mvarMargenSuperior)
                Superficie.FillRectangle(FondoPincel, RadioAdaptado + mvarMargenIzquierda, BordeAdaptado + mvarMargenSuperior, AnchoControl - RadioAdaptado * 2 - mvarMargenIzquierda - mvarMargenDerecha, AltoControl - Espesor - mvarMargenSuperior - mvarMargenInferior)
                FondoPincel.Dispose()
                Etiqueta.BackColor = mvarColorRelleno
            End If
            'linea superior
            Superficie.DrawLine(Pluma, RadioAdaptado + mvarMargenIzquierda, BordeAdaptado + mvarMargenSuperior, AnchoControl - RadioAdaptado - mvarMargenDerecha, BordeAdaptado + mvarMargenSuperior)
            'linea inferior
            Superficie.DrawLine(Pluma, RadioAdaptado + mvarMargenIzquierda, AltoControl - BordeAdaptado - mvarMargenInferior, AnchoControl - RadioAdaptado - mvarMargenDerecha, AltoControl - BordeAdaptado - mvarMargenInferior)
            'linea izquierda
            Superficie.DrawLine(Pluma, BordeAdaptado + mvarMargenIzquierda, RadioAdaptado + mvarMargenSuperior, BordeAdaptado + mvarMargenIzquierda, AltoControl - RadioAdaptado - mvarMargenInferior)
            'linea derecha
            Superficie.DrawLine(Pluma, AnchoControl - BordeAdaptado - mvarMargenDerecha, RadioAdaptado + mvarMargenSuperior, AnchoControl - BordeAdaptado - mvarMargenDerecha, AltoControl - RadioAdaptado - mvarMargenInferior)
            'arco superior izquierdo
            Superficie.DrawArc(Pluma, BordeAdaptado + mvarMargenIzquierda, BordeAdaptado + mvarMargenSuperior, Radio * 2, Radio * 2, 180, 90)
            'arco superior derecho
            Superficie.DrawArc(Pluma, AnchoControl - RadioAdaptado - Radio - mvarMargenDerecha, BordeAdaptado + mvarMargenSuperior, Radio * 2, Radio * 2, 270, 90)
            'arco inferior izquierdo
            Superficie.DrawArc(Pluma, BordeAdaptado + mvarMargenIzquierda, AltoControl - RadioAdaptado - Radio - mvarMargenInferior, Radio * 2, Radio * 2, 90, 90)
            'arco inferior derecha
            Superficie.DrawArc(Pluma, AnchoControl - RadioAdaptado - Radio - mvarMargenDerecha, AltoControl - RadioAdaptado - Radio - mvarMargenInferior, Radio * 2, Radio * 2, 0, 90)
        Catch ex As Exception
        End Try
    End Function
End Class
