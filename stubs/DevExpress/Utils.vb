' Sustituto (stand-in) de la suite DevExpress: espacios DevExpress.Utils, .Utils.Svg, .Utils.Design,
' .Utils.Drawing y DevExpress.Skins. Sólo los tipos y miembros que usan las partes (MITEVEX, BelreMex),
' escritos a partir de sus llamadas. Las imágenes SVG se dibujan con el paquete Svg.
Imports System.ComponentModel

Namespace DevExpress.Utils

#Region "Enumeraciones"
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
#End Region

#Region "Apariencia"
    ''' <summary>
    ''' Apariencia de un control: lo que se asigna se pasa al control dueño (fuente, colores, alineación).
    ''' </summary>
    Public Class AppearanceObject
        Private _duenio As Control
        Private _font As Font
        Private _foreColor As Color = Color.Empty
        Private _backColor As Color = Color.Empty

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions

        ' Sólo las usa el BarDockControl de BelreMex
        Public Property FontSizeDelta As Integer
        ''' <summary>
        ''' FontStyleDelta, GradientMode and Image, like FontSizeDelta, are only stored and never
        ''' reach the owner control, unlike DevExpress, where they change the painted font,
        ''' background gradient and image.
        ''' </summary>
        Public Property FontStyleDelta As FontStyle
        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode
        Public Property Image As Image

        Public Function GetTextOptions() As TextOptions
            Return TextOptions
        End Function

        Public Sub New()
            Me.New(Nothing)
        End Sub
        Public Sub New(duenio As Control)
            _duenio = duenio
            TextOptions = New TextOptions(duenio)
        End Sub

        Public Property Font As Font
            Get
                If _font Is Nothing AndAlso _duenio IsNot Nothing Then Return _duenio.Font
                Return _font
            End Get
            Set(value As Font)
                ' Assigning Font, ForeColor or BackColor here leaves the matching Options flag
                ' unchanged, unlike DevExpress, where assigning the property turns UseFont,
                ' UseForeColor or UseBackColor on.
                _font = value
                If _duenio IsNot Nothing AndAlso value IsNot Nothing Then _duenio.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                If _duenio IsNot Nothing AndAlso Not value.IsEmpty Then _duenio.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                If _duenio IsNot Nothing AndAlso Not value.IsEmpty Then _duenio.BackColor = value
            End Set
        End Property
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>
    ''' Alineación y ajuste del texto; en una etiqueta o un botón se traduce a su TextAlign.
    ''' </summary>
    Public Class TextOptions
        Private _duenio As Control
        Private _h As HorzAlignment
        Private _v As VertAlignment

        ''' <summary>
        ''' WordWrap is stored but never applied to the owner, unlike DevExpress, where Wrap and
        ''' NoWrap decide whether text breaks across lines.
        ''' </summary>
        Public Property WordWrap As WordWrap

        Public Sub New(duenio As Control)
            _duenio = duenio
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value
                Aplicar()
            End Set
        End Property

        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value
                Aplicar()
            End Set
        End Property

        Private Sub Aplicar()
            Dim fila As Integer = 0   ' 0 arriba, 1 centro, 2 abajo
            Select Case _v
                Case VertAlignment.Top : fila = 0
                Case VertAlignment.Bottom : fila = 2
                Case Else : fila = 1
            End Select
            Dim columna As Integer = 0   ' 0 izquierda, 1 centro, 2 derecha
            Select Case _h
                Case HorzAlignment.Center : columna = 1
                Case HorzAlignment.Far : columna = 2
                Case Else : columna = 0
            End Select
            ' ContentAlignment: 1,2,4 / 16,32,64 / 256,512,1024
            Dim alineacion As ContentAlignment = CType((1 << columna) << (4 * fila), ContentAlignment)
            If TypeOf _duenio Is Label Then
                CType(_duenio, Label).TextAlign = alineacion
            ElseIf TypeOf _duenio Is ButtonBase Then
                CType(_duenio, ButtonBase).TextAlign = alineacion
            End If
        End Sub
    End Class
#End Region

#Region "Panel desplegable"
    ''' <summary>
    ''' Panel que permanece oculto hasta ShowBeakForm, junto a su control dueño.
    ''' </summary>
    Public Class FlyoutPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property OwnerControl As Control

        Public Sub New()
            MyBase.Visible = False
        End Sub

        ''' <summary>
        ''' OwnerControl is ignored, so the panel is only shown in place and brought to front,
        ''' unlike DevExpress, which pops the panel up as a beak form beside its owner.
        ''' </summary>
        Public Sub ShowBeakForm()
            Me.Visible = True
            Me.BringToFront()
        End Sub

        Public Sub HideBeakForm()
            Me.Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FlyoutPanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Property FlyoutPanel As FlyoutPanel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
#End Region

#Region "Ayudas (tooltips)"
    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)

        ''' <summary>
        ''' Texto completo de la ayuda: el título y los textos, una línea cada uno.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Items.Select(Function(i) i.Text).Where(Function(t) Not String.IsNullOrEmpty(t)))
        End Function
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
        Public ReadOnly Property ImageOptions As New ToolTipItemImageOptions
    End Class

    Public Class ToolTipItemImageOptions
        Public Property SvgImage As Global.DevExpress.Utils.Svg.SvgImage
    End Class
#End Region

#Region "Colección de imágenes SVG"
    ''' <summary>
    ''' Imágenes SVG por clave; una clave que no está devuelve Nothing.
    ''' </summary>
    Public Class SvgImageCollection
        Inherits Component

        Private ReadOnly _imagenes As New Dictionary(Of String, Global.DevExpress.Utils.Svg.SvgImage)(StringComparer.OrdinalIgnoreCase)

        Public Sub Add(clave As String, imagen As Global.DevExpress.Utils.Svg.SvgImage)
            _imagenes(clave) = imagen
        End Sub

        Default Public ReadOnly Property Item(clave As String) As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Dim img As Global.DevExpress.Utils.Svg.SvgImage = Nothing
                If clave IsNot Nothing AndAlso _imagenes.TryGetValue(clave, img) Then Return img
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _imagenes.Count
            End Get
        End Property
    End Class
#End Region

End Namespace

Namespace DevExpress.Utils.Design
    ''' <summary>
    ''' Paleta de colores con que se pinta una imagen SVG.
    ''' </summary>
    Public Interface ISvgPaletteProvider
    End Interface
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Enum ObjectState
        Normal = 0
        Hot = 1
        Pressed = 2
        Disabled = 4
        Selected = 8
    End Enum
End Namespace

Namespace DevExpress.Skins
    Public Interface ISkinProvider
        ReadOnly Property SkinName As String
    End Interface

    Public Class SkinProviderHelper
        Private Class Piel
            Implements ISkinProvider
            Private _nombre As String
            Public Sub New(nombre As String)
                _nombre = nombre
            End Sub
            Public ReadOnly Property SkinName As String Implements ISkinProvider.SkinName
                Get
                    Return _nombre
                End Get
            End Property
        End Class

        Public Shared Function GetSkinProvider(nombre As String) As ISkinProvider
            Return New Piel(nombre)
        End Function
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>
    ''' Imagen SVG leída de un archivo; se dibuja con el paquete Svg.
    ''' </summary>
    Public Class SvgImage
        Public ReadOnly Property Archivo As String
        Private ReadOnly _datos As Byte()

        Protected Sub New(archivo_ As String)
            Archivo = archivo_
        End Sub

        ''' <summary>
        ''' Imagen leída de un flujo: así se crean las imágenes SVG de los recursos (.resx).
        ''' </summary>
        Public Sub New(datos As IO.Stream)
            Using ms As New IO.MemoryStream
                datos.CopyTo(ms)
                _datos = ms.ToArray
            End Using
            Archivo = ""
        End Sub

        Public Shared Function FromFile(archivo As String) As SvgImage
            If Not IO.File.Exists(archivo) Then Throw New IO.FileNotFoundException(archivo)
            Return New SvgImage(archivo)
        End Function

        ''' <summary>
        ''' Dibuja la imagen al tamaño pedido (16x16 si no se indica). Devuelve Nothing si el archivo no se puede leer.
        ''' </summary>
        Public Function Dibujar(Optional tamano As Size = Nothing) As Image
            Try
                If tamano.Width <= 0 OrElse tamano.Height <= 0 Then tamano = New Size(16, 16)
                Dim doc = If(_datos Is Nothing, Global.Svg.SvgDocument.Open(Archivo), Global.Svg.SvgDocument.Open(Of Global.Svg.SvgDocument)(New IO.MemoryStream(_datos)))
                Return doc.Draw(tamano.Width, tamano.Height)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
    End Class

    Public Class SvgBitmap
        Private _imagen As SvgImage

        Private Sub New(imagen As SvgImage)
            _imagen = imagen
        End Sub

        Public Shared Function FromFile(archivo As String) As SvgBitmap
            Return New SvgBitmap(SvgImage.FromFile(archivo))
        End Function

        ''' <summary>
        ''' La paleta y los dos indicadores no cambian el dibujo en este sustituto.
        ''' </summary>
        Public Function Render(tamano As Size, paleta As Design.ISvgPaletteProvider, Optional usarColores As DefaultBoolean = DefaultBoolean.Default, Optional gris As DefaultBoolean = DefaultBoolean.Default) As Image
            Return _imagen.Dibujar(tamano)
        End Function
    End Class

    Public Class SvgPaletteHelper
        Private Class Paleta
            Implements Design.ISvgPaletteProvider
        End Class

        ''' <summary>
        ''' Both arguments are ignored and an empty palette is returned, unlike DevExpress, which
        ''' gives the skin's palette for the given state.
        ''' </summary>
        Public Shared Function GetSvgPalette(piel As Skins.ISkinProvider, estado As Drawing.ObjectState) As Design.ISvgPaletteProvider
            Return New Paleta()
        End Function
    End Class
End Namespace
