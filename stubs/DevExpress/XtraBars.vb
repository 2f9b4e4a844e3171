' Sustituto (stand-in) de la suite DevExpress: barras, menús, cinta y alertas
' (DevExpress.XtraBars, .XtraBars.Ribbon y .XtraBars.Alerter), montados sobre ToolStrip de Windows Forms.
' Sólo los miembros que usan las partes (MITEVEX, BelreMex), escritos a partir de sus llamadas.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

#Region "Enumeraciones y eventos"
    <Flags>
    Public Enum BarCanDockStyle
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item_ As BarItem, link_ As BarItemLink)
            Item = item_
            Link = link_
        End Sub
    End Class
#End Region

#Region "Enlaces"
    ''' <summary>
    ''' Lugar donde se muestran los enlaces de una colección: una barra (ToolStrip) o un menú desplegable.
    ''' </summary>
    Friend Class DestinoEnlaces
        Public ReadOnly Items As ToolStripItemCollection
        Public ReadOnly EnMenu As Boolean
        Public Sub New(items_ As ToolStripItemCollection, enMenu_ As Boolean)
            Items = items_
            EnMenu = enMenu_
        End Sub
    End Class

    ''' <summary>
    ''' Aparición de un elemento en una barra, un grupo de la cinta o un submenú.
    ''' Por cada lugar donde se muestra tiene su ToolStripItem (y su separador si BeginGroup).
    ''' </summary>
    Public Class BarItemLink
        Public ReadOnly Property Item As BarItem
        Friend ReadOnly Coleccion As BarItemLinkCollection
        Friend ReadOnly Elementos As New List(Of ToolStripItem)
        Private ReadOnly _separadores As New List(Of ToolStripSeparator)
        Private _beginGroup As Boolean

        Friend Sub New(item_ As BarItem, coleccion_ As BarItemLinkCollection)
            Item = item_
            Coleccion = coleccion_
        End Sub

        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property

        Public Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
            Set(value As Boolean)
                _beginGroup = value
                For Each s In _separadores
                    s.Visible = value AndAlso Item.Visibility <> BarItemVisibility.Never
                Next
            End Set
        End Property

        Friend Sub Mostrar(d As DestinoEnlaces)
            Dim sep As New ToolStripSeparator With {.Visible = _beginGroup}
            Dim el = Item.CrearElemento(d.EnMenu)
            AddHandler el.Click, Sub(s, e) Item.Pulsar(Me)
            d.Items.Add(sep)
            d.Items.Add(el)
            _separadores.Add(sep)
            Elementos.Add(el)
            Item.Actualizar(el)
            If TypeOf Item Is BarCustomContainerItem AndAlso TypeOf el Is ToolStripDropDownItem Then
                CType(Item, BarCustomContainerItem).ItemLinks.AgregarDestino(New DestinoEnlaces(CType(el, ToolStripDropDownItem).DropDownItems, True))
            End If
        End Sub

        Friend Sub Quitar()
            For Each el In Elementos
                If el.Owner IsNot Nothing Then el.Owner.Items.Remove(el)
                el.Dispose()
            Next
            For Each s In _separadores
                If s.Owner IsNot Nothing Then s.Owner.Items.Remove(s)
                s.Dispose()
            Next
            Elementos.Clear()
            _separadores.Clear()
        End Sub

        Friend Sub ActualizarSeparadores()
            BeginGroup = _beginGroup
        End Sub
    End Class

    ''' <summary>
    ''' Enlaces de una barra, grupo o submenú; Add devuelve el enlace creado.
    ''' </summary>
    Public Class BarItemLinkCollection
        Implements IEnumerable(Of BarItemLink)

        Private ReadOnly _enlaces As New List(Of BarItemLink)
        Private ReadOnly _destinos As New List(Of DestinoEnlaces)

        Friend Sub AgregarDestino(d As DestinoEnlaces)
            _destinos.Add(d)
            For Each l In _enlaces
                l.Mostrar(d)
            Next
        End Sub

        Public Function Add(item As BarItem) As BarItemLink
            Dim l As New BarItemLink(item, Me)
            _enlaces.Add(l)
            item.Enlaces.Add(l)
            For Each d In _destinos
                l.Mostrar(d)
            Next
            Return l
        End Function

        Public Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l = Add(item)
            l.BeginGroup = beginGroup
            Return l
        End Function

        Friend Sub Quitar(l As BarItemLink)
            l.Quitar()
            _enlaces.Remove(l)
            l.Item.Enlaces.Remove(l)
        End Sub

        Public Sub Remove(l As BarItemLink)
            Quitar(l)
        End Sub

        Public Sub Clear()
            For i = _enlaces.Count - 1 To 0 Step -1
                Quitar(_enlaces(i))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _enlaces.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(indice As Integer) As BarItemLink
            Get
                Return _enlaces(indice)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of BarItemLink) Implements IEnumerable(Of BarItemLink).GetEnumerator
            Return _enlaces.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
#End Region

#Region "Elementos"
    Public Class BarItemImageOptions
        Private _item As BarItem
        Private _image, _largeImage As Image
        Private _svg, _defaultSvg As Global.DevExpress.Utils.Svg.SvgImage
        Private _svgSize As Size

        Friend Sub New(item As BarItem)
            _item = item
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _item.Actualizar()
            End Set
        End Property

        Public Property LargeImage As Image
            Get
                Return _largeImage
            End Get
            Set(value As Image)
                _largeImage = value
                _item.Actualizar()
            End Set
        End Property

        Public Property SvgImage As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return _svg
            End Get
            Set(value As Global.DevExpress.Utils.Svg.SvgImage)
                _svg = value
                _item.Actualizar()
            End Set
        End Property

        Public Property DefaultSvgImage As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return _defaultSvg
            End Get
            Set(value As Global.DevExpress.Utils.Svg.SvgImage)
                _defaultSvg = value
                _item.Actualizar()
            End Set
        End Property

        Public Property SvgImageSize As Size
            Get
                Return _svgSize
            End Get
            Set(value As Size)
                _svgSize = value
                _item.Actualizar()
            End Set
        End Property

        ''' <summary>
        ''' Imagen que se muestra: la SVG dibujada, si no la imagen normal.
        ''' </summary>
        Friend Function ImagenAMostrar() As Image
            Dim svg = If(_svg, _defaultSvg)
            If svg IsNot Nothing Then
                Dim img = svg.Dibujar(_svgSize)
                If img IsNot Nothing Then Return img
            End If
            Return If(_image, _largeImage)
        End Function
    End Class

    ''' <summary>
    ''' Elemento de barra o menú. Cada enlace lo muestra como un ToolStripItem; al pulsarlo se lanza ItemClick.
    ''' </summary>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always
        Private _superTip As SuperToolTip
        Friend ReadOnly Enlaces As New List(Of BarItemLink)

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property Id As Integer
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Manager As BarManager
        Public ReadOnly Property ImageOptions As BarItemImageOptions

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            ImageOptions = New BarItemImageOptions(Me)
        End Sub

        Public Sub New(manager_ As BarManager, caption_ As String)
            Me.New()
            _caption = caption_
            If manager_ IsNot Nothing Then manager_.Items.Add(Me)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Actualizar()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Actualizar()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                Actualizar()
                For Each l In Enlaces
                    l.ActualizarSeparadores()
                Next
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As SuperToolTip)
                _superTip = value
                Actualizar()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return ImageOptions.Image
            End Get
            Set(value As Image)
                ImageOptions.Image = value
            End Set
        End Property

        Public Property LargeGlyph As Image
            Get
                Return ImageOptions.LargeImage
            End Get
            Set(value As Image)
                ImageOptions.LargeImage = value
            End Set
        End Property

        Public Sub PerformClick()
            Pulsar(Nothing)
        End Sub

        Friend Sub Pulsar(l As BarItemLink)
            If _enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, l))
        End Sub

        Protected Friend Overridable Function CrearElemento(enMenu As Boolean) As ToolStripItem
            If enMenu Then Return New ToolStripMenuItem()
            Return New ToolStripButton()
        End Function

        Friend Sub Actualizar()
            For Each l In Enlaces
                For Each el In l.Elementos
                    Actualizar(el)
                Next
            Next
        End Sub

        Protected Friend Overridable Sub Actualizar(el As ToolStripItem)
            el.Text = _caption
            el.Enabled = _enabled
            ' Only Never hides the item here, so OnlyInCustomizing items are still shown at run
            ' time; DevExpress hides them outside customization.
            el.Visible = (_visibility <> BarItemVisibility.Never)
            el.Image = ImageOptions.ImagenAMostrar()
            If el.Image IsNot Nothing AndAlso PaintStyle <> BarItemPaintStyle.Caption Then
                el.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                el.DisplayStyle = ToolStripItemDisplayStyle.Text
            End If
            If _superTip IsNot Nothing Then el.ToolTipText = _superTip.ToString
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each l In Enlaces.ToList()
                    l.Coleccion.Quitar(l)
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(manager_ As BarManager, caption_ As String)
            MyBase.New(manager_, caption_)
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Friend Overrides Function CrearElemento(enMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    Public Class BarCustomContainerItem
        Inherits BarItem

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(manager_ As BarManager, caption_ As String)
            MyBase.New(manager_, caption_)
        End Sub
    End Class

    ''' <summary>
    ''' Submenú: en una barra es un botón desplegable, dentro de un menú un elemento con sus hijos.
    ''' </summary>
    Public Class BarSubItem
        Inherits BarCustomContainerItem

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(manager_ As BarManager, caption_ As String)
            MyBase.New(manager_, caption_)
        End Sub

        Protected Friend Overrides Function CrearElemento(enMenu As Boolean) As ToolStripItem
            If enMenu Then Return New ToolStripMenuItem()
            Return New ToolStripDropDownButton()
        End Function
    End Class

    ''' <summary>
    ''' Editor dentro de una barra; con una lista desplegable muestra sus elementos.
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem

        Public Property Edit As XtraEditors.Repository.RepositoryItem
        Public Property EditValue As Object

        Protected Friend Overrides Function CrearElemento(enMenu As Boolean) As ToolStripItem
            Dim co As New ToolStripComboBox()
            Dim rep = TryCast(Edit, XtraEditors.Repository.RepositoryItemComboBox)
            If rep IsNot Nothing Then
                For Each el In rep.Items
                    co.Items.Add(el)
                Next
                AddHandler co.DropDown, Sub(s, e)
                                            co.Items.Clear()
                                            For Each el In rep.Items
                                                co.Items.Add(el)
                                            Next
                                        End Sub
            End If
            ' EditValue only follows the combo's selection in this stub. Setting EditValue from
            ' code does not change what the combo shows, unlike DevExpress, where the editor
            ' displays the new value.
            AddHandler co.SelectedIndexChanged, Sub(s, e) EditValue = co.SelectedItem
            Return co
        End Function

        Protected Friend Overrides Sub Actualizar(el As ToolStripItem)
            el.Enabled = Enabled
            el.Visible = (Visibility <> BarItemVisibility.Never)
            el.ToolTipText = Caption
        End Sub
    End Class

    Public Class BarItems
        Inherits System.Collections.ObjectModel.Collection(Of BarItem)

        Private _manager As BarManager

        Friend Sub New(manager As BarManager)
            _manager = manager
        End Sub

        Public Sub AddRange(items() As BarItem)
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = _manager
        End Sub

        ''' <summary>
        ''' Quitar un elemento del gestor borra también sus enlaces de barras y menús.
        ''' </summary>
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            For Each l In item.Enlaces.ToList()
                l.Coleccion.Quitar(l)
            Next
        End Sub
    End Class
#End Region

#Region "Barras"
    Public Class LinkPersistInfo
        Public Property Item As BarItem
        Public Property BeginGroup As Boolean

        Public Sub New()
        End Sub
        Public Sub New(item_ As BarItem)
            Item = item_
        End Sub
        Public Sub New(item_ As BarItem, beginGroup_ As Boolean)
            Item = item_
            BeginGroup = beginGroup_
        End Sub
    End Class

    Public Class LinksInfo
        Inherits System.Collections.ObjectModel.Collection(Of LinkPersistInfo)

        Private _bar As Bar

        Friend Sub New(bar_ As Bar)
            _bar = bar_
        End Sub

        Public Sub AddRange(infos() As LinkPersistInfo)
            For Each i In infos
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            If item.Item IsNot Nothing Then _bar.ItemLinks.Add(item.Item).BeginGroup = item.BeginGroup
        End Sub
    End Class

    Public Class BarOptions
        ''' <summary>
        ''' MultiLine and UseWholeRow are stored but never read by the layout code here, so they
        ''' change nothing. In DevExpress they wrap a bar's links onto several lines and stretch a
        ''' bar across its whole dock row.
        ''' </summary>
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
    End Class

    ''' <summary>
    ''' Barra de herramientas, menú principal o barra de estado: un ToolStrip colocado por su gestor.
    ''' </summary>
    Public Class Bar
        Inherits Component

        Friend ReadOnly Barra As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
        Private _visible As Boolean = True

        Public Property BarName As String = ""
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        ''' <summary>
        ''' DockCol and DockRow are never read in this stub. Bars are placed by their position in
        ''' Bars instead, whereas DevExpress uses these two values to choose a bar's row and column
        ''' in its dock.
        ''' </summary>
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property Manager As BarManager
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public ReadOnly Property OptionsBar As New BarOptions

        Public Sub New()
            LinksPersistInfo = New LinksInfo(Me)
            ItemLinks.AgregarDestino(New DestinoEnlaces(Barra.Items, False))
        End Sub

        Public Property Text As String
            Get
                Return Barra.Text
            End Get
            Set(value As String)
                Barra.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Barra.Visible = value
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Barra.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class Bars
        Inherits System.Collections.ObjectModel.Collection(Of Bar)

        Private _manager As BarManager

        Friend Sub New(manager As BarManager)
            _manager = manager
        End Sub

        Public Sub AddRange(barras() As Bar)
            For Each b In barras
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Bar)
            MyBase.InsertItem(index, item)
            item.Manager = _manager
        End Sub
    End Class

    ''' <summary>
    ''' Zona del formulario (arriba, abajo, izquierda, derecha) donde se colocan las barras.
    ''' </summary>
    Public Class BarDockControl
        Inherits Panel

        Public Property Manager As BarManager
        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub New()
            Appearance = New AppearanceObject(Nothing)
        End Sub

        Friend Sub AjustarTamano()
            Dim total = 0
            For Each c As Control In Me.Controls
                If c.Visible OrElse Not c.IsHandleCreated Then
                    If Me.Dock = System.Windows.Forms.DockStyle.Left OrElse Me.Dock = System.Windows.Forms.DockStyle.Right Then
                        total += c.PreferredSize.Width
                    Else
                        total += c.PreferredSize.Height
                    End If
                End If
            Next
            If Me.Dock = System.Windows.Forms.DockStyle.Left OrElse Me.Dock = System.Windows.Forms.DockStyle.Right Then
                Me.Width = total
            Else
                Me.Height = total
            End If
        End Sub
    End Class

    Public Class BarDockControls
        Inherits System.Collections.ObjectModel.Collection(Of BarDockControl)

        Private _manager As BarManager

        Friend Sub New(manager As BarManager)
            _manager = manager
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarDockControl)
            MyBase.InsertItem(index, item)
            item.Manager = _manager
        End Sub
    End Class

    ''' <summary>
    ''' Gestor de barras de un formulario: al terminar su inicialización coloca cada barra en su zona.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private _form As Control
        Private _iniciando As Boolean
        Private _colocado As Boolean

        Public ReadOnly Property Bars As Bars
        Public ReadOnly Property Items As BarItems
        Public ReadOnly Property DockControls As BarDockControls
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer

        Public Sub New()
            Bars = New Bars(Me)
            Items = New BarItems(Me)
            DockControls = New BarDockControls(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Overridable Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                If Not _iniciando Then Colocar()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _iniciando = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _iniciando = False
            Colocar()
        End Sub

        ''' <summary>
        ''' Pone cada barra en la zona de su DockStyle (o directamente en el formulario si no hay zona).
        ''' Las barras ya colocadas no se vuelven a colocar.
        ''' </summary>
        Friend Sub Colocar()
            If _form Is Nothing Then Return
            For Each b In Bars
                If b.Barra.Parent IsNot Nothing Then Continue For
                Dim dock As DockStyle
                Select Case b.DockStyle
                    Case BarDockStyle.Bottom : dock = DockStyle.Bottom
                    Case BarDockStyle.Left : dock = DockStyle.Left
                    Case BarDockStyle.Right : dock = DockStyle.Right
                    ' None and Standalone fall through to Top, so such bars are docked at the top.
                    ' In DevExpress, None leaves a bar floating instead of docked.
                    Case Else : dock = DockStyle.Top
                End Select
                If b Is StatusBar Then b.Barra.BackColor = SystemColors.Control
                If dock = DockStyle.Left OrElse dock = DockStyle.Right Then b.Barra.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                b.Barra.Dock = dock
                Dim zona = DockControls.FirstOrDefault(Function(d) d.Dock = dock)
                If zona IsNot Nothing Then
                    zona.Controls.Add(b.Barra)
                    ' La fila menor queda más cerca del borde
                    zona.Controls.SetChildIndex(b.Barra, 0)
                    zona.AjustarTamano()
                Else
                    _form.Controls.Add(b.Barra)
                End If
            Next
            _colocado = True
        End Sub
    End Class
#End Region

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    ''' <summary>
    ''' Gestor de los elementos de una cinta.
    ''' </summary>
    Public Class RibbonBarManager
        Inherits BarManager

        Public ReadOnly Property Ribbon As RibbonControl

        Public Sub New(ribbon_ As RibbonControl)
            MyBase.New()
            Ribbon = ribbon_
        End Sub

        Public Overrides Property Form As Control
            Get
                If MyBase.Form IsNot Nothing Then Return MyBase.Form
                If Ribbon.Parent IsNot Nothing Then Return Ribbon.Parent
                Return Ribbon
            End Get
            Set(value As Control)
                MyBase.Form = value
            End Set
        End Property
    End Class

    Public Class RibbonStatusBar
        Inherits Panel

        Public Property AutoHeight As Boolean
        Public Property Ribbon As RibbonControl

        Public Sub New()
            Me.Dock = DockStyle.Bottom
            Me.Height = 24
        End Sub
    End Class

    ''' <summary>
    ''' Cinta: una pestaña por página; cada grupo es un recuadro con su barra de botones.
    ''' </summary>
    Public Class RibbonControl
        Inherits TabControl

        Public ReadOnly Property Manager As RibbonBarManager
        Public ReadOnly Property Pages As RibbonPageCollection
        Public Property StatusBar As New RibbonStatusBar

        Public Sub New()
            Manager = New RibbonBarManager(Me)
            Pages = New RibbonPageCollection(Me)
            Me.Dock = DockStyle.Top
            Me.Height = 104
        End Sub

        ''' <summary>
        ''' Muestra las páginas, grupos y elementos de la cinta.
        ''' </summary>
        Public Sub ShowCustomizationForm()
            ' DevExpress opens an interactive customization dialog here. This stub only shows a
            ' read-only message box listing pages, groups and link captions, and nothing in it can
            ' be changed.
            Dim sb As New Text.StringBuilder
            For Each p As RibbonPage In Pages
                sb.AppendLine(p.Text)
                For Each g As RibbonPageGroup In p.Groups
                    sb.AppendLine("    " & g.Text)
                    For Each l As BarItemLink In g.ItemLinks
                        sb.AppendLine("        " & l.Caption)
                    Next
                Next
            Next
            MessageBox.Show(sb.ToString, "Cinta")
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of RibbonPage)

        Private _ribbon As RibbonControl

        Friend Sub New(ribbon As RibbonControl)
            _ribbon = ribbon
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            _ribbon.TabPages.Insert(index, item.Pestana)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _ribbon.TabPages.Remove(Me(index).Pestana)
            MyBase.RemoveItem(index)
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component

        Friend ReadOnly Pestana As New TabPage
        Friend ReadOnly Zona As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
        Public ReadOnly Property Groups As RibbonPageGroupCollection
        Public Property Name As String = ""

        Public Sub New()
            Pestana.Controls.Add(Zona)
            Groups = New RibbonPageGroupCollection(Me)
        End Sub

        Public Sub New(text_ As String)
            Me.New()
            Text = text_
        End Sub

        Public Property Text As String
            Get
                Return Pestana.Text
            End Get
            Set(value As String)
                Pestana.Text = If(value, "")
            End Set
        End Property
    End Class

    Public Class RibbonPageGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of RibbonPageGroup)

        Private _page As RibbonPage

        Friend Sub New(page As RibbonPage)
            _page = page
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageGroup)
            MyBase.InsertItem(index, item)
            _page.Zona.Controls.Add(item.Recuadro)
            _page.Zona.Controls.SetChildIndex(item.Recuadro, index)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _page.Zona.Controls.Remove(Me(index).Recuadro)
            MyBase.RemoveItem(index)
        End Sub
    End Class

    Public Class RibbonPageGroup
        Inherits Component

        Friend ReadOnly Recuadro As New GroupBox With {.Size = New Size(80, 74), .Padding = New Padding(2)}
        Private ReadOnly _barra As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill, .CanOverflow = False, .LayoutStyle = ToolStripLayoutStyle.Flow,
                                                       .ImageScalingSize = New Size(24, 24), .RenderMode = ToolStripRenderMode.System}
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Name As String = ""

        Public Sub New()
            Recuadro.Controls.Add(_barra)
            AddHandler _barra.ItemAdded, AddressOf AjustarAncho
            AddHandler _barra.ItemRemoved, AddressOf AjustarAncho
            ItemLinks.AgregarDestino(New DestinoEnlaces(_barra.Items, False))
        End Sub

        ''' <summary>
        ''' El recuadro del grupo se ensancha para que quepan sus botones y su título.
        ''' </summary>
        Private Sub AjustarAncho(sender As Object, e As ToolStripItemEventArgs)
            Dim ancho = 8
            For Each el As ToolStripItem In _barra.Items
                If TypeOf el Is ToolStripSeparator Then
                    If el.Visible OrElse Not _barra.IsHandleCreated Then ancho += 8
                ElseIf el.Visible OrElse Not _barra.IsHandleCreated Then
                    ancho += CInt(TextRenderer.MeasureText(el.Text, _barra.Font).Width * 1.2) + 20
                    If el.Image IsNot Nothing Then ancho += _barra.ImageScalingSize.Width + 4
                End If
            Next
            ancho = Math.Max(ancho, TextRenderer.MeasureText(Recuadro.Text, Recuadro.Font).Width + 16)
            Recuadro.Width = ancho
        End Sub

        Public Sub New(text_ As String)
            Me.New()
            Text = text_
        End Sub

        Public Property Text As String
            Get
                Return Recuadro.Text
            End Get
            Set(value As String)
                Recuadro.Text = If(value, "")
                AjustarAncho(Nothing, Nothing)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Recuadro.Visible
            End Get
            Set(value As Boolean)
                Recuadro.Visible = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraBars.Alerter

    Public Enum AlertFormLocation
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

    Public Class AlertInfo
        Public Property Caption As String
        Public Property Text As String
        Public Property HotTrackedText As String
        Public Property Image As Image
    End Class

    Public Class AlertClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Info As AlertInfo
        Public Sub New(info_ As AlertInfo)
            Info = info_
        End Sub
    End Class

    Public Delegate Sub AlertClickEventHandler(sender As Object, e As AlertClickEventArgs)

    Public Class AlertButton
        Public ReadOnly Property Down As Boolean
            Get
                Return _down
            End Get
        End Property
        Private _down As Boolean

        Public Sub SetDown(valor As Boolean)
            _down = valor
        End Sub
    End Class

    Public Class AlertButtons
        Public ReadOnly Property PinButton As New AlertButton
        Public ReadOnly Property CloseButton As New AlertButton
    End Class

    ''' <summary>
    ''' Avisos: una ventana pequeña sin foco en una esquina de la pantalla, que se cierra sola tras
    ''' AutoFormDelay milisegundos salvo que esté fijada (PinButton). Un clic en ella lanza AlertClick.
    ''' </summary>
    Public Class AlertControl
        Inherits Component

        Public Property AutoFormDelay As Integer = 7000
        Public Property FormLocation As AlertFormLocation = AlertFormLocation.BottomRight
        Public ReadOnly Property Buttons As New AlertButtons
        Public Event AlertClick As AlertClickEventHandler

        Public Sub Show(owner As Form, caption As String, text As String)
            Mostrar(owner, New AlertInfo With {.Caption = caption, .Text = text, .HotTrackedText = ""})
        End Sub

        Public Sub Show(owner As Form, caption As String, text As String, image As Image)
            Mostrar(owner, New AlertInfo With {.Caption = caption, .Text = text, .HotTrackedText = "", .Image = image})
        End Sub

        Public Sub Show(owner As Form, caption As String, text As String, hotTrackedText As String)
            Mostrar(owner, New AlertInfo With {.Caption = caption, .Text = text, .HotTrackedText = hotTrackedText})
        End Sub

        Public Sub Show(owner As Form, caption As String, text As String, hotTrackedText As String, image As Image)
            Mostrar(owner, New AlertInfo With {.Caption = caption, .Text = text, .HotTrackedText = hotTrackedText, .Image = image})
        End Sub

        Private Sub Mostrar(owner As Form, info As AlertInfo)
            Dim v As New VentanaAlerta(info)
            Dim manejador As AlertClickEventHandler = AlertClickEvent
            AddHandler v.Pulsada, Sub()
                                      If manejador IsNot Nothing Then manejador(Me, New AlertClickEventArgs(info))
                                  End Sub
            Dim area = If(owner IsNot Nothing, Screen.FromControl(owner), Screen.PrimaryScreen).WorkingArea
            ' Every alert gets the same corner position, so alerts shown while earlier ones are
            ' still open lie on top of each other. DevExpress stacks them instead.
            Select Case FormLocation
                Case AlertFormLocation.TopLeft : v.Location = New Point(area.Left + 8, area.Top + 8)
                Case AlertFormLocation.TopRight : v.Location = New Point(area.Right - v.Width - 8, area.Top + 8)
                Case AlertFormLocation.BottomLeft : v.Location = New Point(area.Left + 8, area.Bottom - v.Height - 8)
                Case Else : v.Location = New Point(area.Right - v.Width - 8, area.Bottom - v.Height - 8)
            End Select
            ' The pin state is read once, when the alert is shown. The window has no pin button of
            ' its own, so an alert that is already open cannot be pinned to stop its timer.
            If Not Buttons.PinButton.Down AndAlso AutoFormDelay > 0 Then
                Dim t As New Timer With {.Interval = AutoFormDelay}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       t.Dispose()
                                       If Not v.IsDisposed Then v.Close()
                                   End Sub
                t.Start()
            End If
            v.Show()
        End Sub

        Private Class VentanaAlerta
            Inherits Form

            Public Event Pulsada()

            Public Sub New(info As AlertInfo)
                Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
                Me.ShowInTaskbar = False
                Me.TopMost = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Size = New Size(340, 130)
                Me.Text = info.Caption
                Dim x = 8
                If info.Image IsNot Nothing Then
                    Dim pb As New PictureBox With {.Image = info.Image, .SizeMode = PictureBoxSizeMode.Zoom, .Location = New Point(8, 8), .Size = New Size(48, 48)}
                    AddHandler pb.Click, Sub() RaiseEvent Pulsada()
                    Me.Controls.Add(pb)
                    x = 64
                End If
                Dim l As New Label With {.Text = info.Text, .Location = New Point(x, 8), .Size = New Size(Me.ClientSize.Width - x - 8, 56), .AutoEllipsis = True}
                AddHandler l.Click, Sub() RaiseEvent Pulsada()
                Me.Controls.Add(l)
                If Not String.IsNullOrEmpty(info.HotTrackedText) Then
                    Dim ll As New LinkLabel With {.Text = info.HotTrackedText, .Location = New Point(x, 68), .Size = New Size(Me.ClientSize.Width - x - 8, 20), .AutoEllipsis = True}
                    AddHandler ll.LinkClicked, Sub() RaiseEvent Pulsada()
                    Me.Controls.Add(ll)
                End If
                AddHandler Me.Click, Sub() RaiseEvent Pulsada()
            End Sub

            Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
                Get
                    Return True
                End Get
            End Property
        End Class
    End Class

End Namespace
