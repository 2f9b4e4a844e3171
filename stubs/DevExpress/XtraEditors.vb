' Sustituto (stand-in) de la suite DevExpress: editores (DevExpress.XtraEditors, .Controls y .Repository).
' Cada control deriva del control de Windows Forms equivalente y hace el trabajo real con él;
' sólo los miembros que usan las partes (MITEVEX, BelreMex), escritos a partir de sus llamadas.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

#Region "Enumeraciones"
    Public Enum ImageAlignToText
        None
        LeftCenter
        TopCenter
        RightCenter
        BottomCenter
    End Enum

    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
        MiddleRight
        TopCenter
        BottomCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum SplitCollapsePanel
        None
        Panel1
        Panel2
    End Enum
#End Region

#Region "Formulario"
    Public Class XtraForm
        Inherits Form

        Private _iconOptions As FormIconOptions

        Public ReadOnly Property IconOptions As FormIconOptions
            Get
                If _iconOptions Is Nothing Then _iconOptions = New FormIconOptions(Me)
                Return _iconOptions
            End Get
        End Property
    End Class

    Public Class FormIconOptions
        Private _form As Form
        Public Sub New(form_ As Form)
            _form = form_
        End Sub
        Public Property ShowIcon As Boolean
            Get
                Return _form.ShowIcon
            End Get
            Set(value As Boolean)
                _form.ShowIcon = value
            End Set
        End Property
    End Class
#End Region

#Region "Opciones de imagen"
    ''' <summary>
    ''' Imagen de un botón: la imagen (o la SVG dibujada a su tamaño) pasa al Image del botón.
    ''' </summary>
    Public Class SimpleButtonImageOptions
        Private _boton As ButtonBase
        Private _image As Image
        Private _svg As Global.DevExpress.Utils.Svg.SvgImage
        Private _svgSize As Size
        Private _location As ImageLocation
        Private _alineacionTexto As ImageAlignToText

        Public Sub New(boton As ButtonBase)
            _boton = boton
        End Sub

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _boton.Image = value
            End Set
        End Property

        Public Property SvgImage As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return _svg
            End Get
            Set(value As Global.DevExpress.Utils.Svg.SvgImage)
                _svg = value
                If value IsNot Nothing Then _boton.Image = value.Dibujar(_svgSize)
            End Set
        End Property

        Public Property SvgImageSize As Size
            Get
                Return _svgSize
            End Get
            Set(value As Size)
                _svgSize = value
                If _svg IsNot Nothing Then _boton.Image = _svg.Dibujar(value)
            End Set
        End Property

        Public Property Location As ImageLocation
            Get
                Return _location
            End Get
            Set(value As ImageLocation)
                _location = value
                Select Case value
                    Case ImageLocation.MiddleCenter : _boton.ImageAlign = ContentAlignment.MiddleCenter
                    Case ImageLocation.MiddleRight : _boton.ImageAlign = ContentAlignment.MiddleRight
                    Case ImageLocation.TopCenter : _boton.ImageAlign = ContentAlignment.TopCenter
                    Case ImageLocation.BottomCenter : _boton.ImageAlign = ContentAlignment.BottomCenter
                    Case Else : _boton.ImageAlign = ContentAlignment.MiddleLeft
                End Select
                AjustarRelacion()
            End Set
        End Property

        Public Property ImageToTextAlignment As ImageAlignToText
            Get
                Return _alineacionTexto
            End Get
            Set(value As ImageAlignToText)
                _alineacionTexto = value
                AjustarRelacion()
            End Set
        End Property

        ' Con una sola posición de imagen basta la alineación del botón; el texto va a su lado.
        Public Property Alignment As ContentAlignment
            Get
                Return _boton.ImageAlign
            End Get
            Set(value As ContentAlignment)
                _boton.ImageAlign = value
            End Set
        End Property

        Private Sub AjustarRelacion()
            Select Case _alineacionTexto
                Case ImageAlignToText.TopCenter : _boton.TextImageRelation = TextImageRelation.ImageAboveText
                Case ImageAlignToText.LeftCenter : _boton.TextImageRelation = TextImageRelation.ImageBeforeText
                Case ImageAlignToText.RightCenter : _boton.TextImageRelation = TextImageRelation.TextBeforeImage
                Case ImageAlignToText.BottomCenter : _boton.TextImageRelation = TextImageRelation.TextAboveImage
                Case Else
                    If _location = ImageLocation.MiddleLeft Then
                        _boton.TextImageRelation = TextImageRelation.ImageBeforeText
                    Else
                        _boton.TextImageRelation = TextImageRelation.Overlay
                    End If
            End Select
        End Sub
    End Class

    Public Class LabelControlImageOptions
        Private _label As Label
        Private _svg As Global.DevExpress.Utils.Svg.SvgImage
        Private _svgSize As Size

        Public Sub New(label_ As Label)
            _label = label_
        End Sub

        Public Property Image As Image
            Get
                Return _label.Image
            End Get
            Set(value As Image)
                _label.Image = value
            End Set
        End Property

        Public Property Alignment As ContentAlignment
            Get
                Return _label.ImageAlign
            End Get
            Set(value As ContentAlignment)
                _label.ImageAlign = value
            End Set
        End Property

        Public Property SvgImage As Global.DevExpress.Utils.Svg.SvgImage
            Get
                Return _svg
            End Get
            Set(value As Global.DevExpress.Utils.Svg.SvgImage)
                _svg = value
                If value IsNot Nothing Then _label.Image = value.Dibujar(_svgSize)
            End Set
        End Property

        Public Property SvgImageSize As Size
            Get
                Return _svgSize
            End Get
            Set(value As Size)
                _svgSize = value
                If _svg IsNot Nothing Then _label.Image = _svg.Dibujar(value)
            End Set
        End Property
    End Class
#End Region

#Region "Botones y etiquetas"
    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public Property ButtonStyle As BorderStyles
        Public Property PaintStyle As PaintStyles
        Private _toolTip As String
        Private _ayuda As ToolTip

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New SimpleButtonImageOptions(Me)
            Me.UseVisualStyleBackColor = True
        End Sub

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _ayuda Is Nothing Then _ayuda = New ToolTip()
                _ayuda.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Botón que queda pulsado; los de un mismo GroupIndex (mayor o igual que 0) se excluyen entre sí.
    ''' </summary>
    Public Class CheckButton
        Inherits CheckBox

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public Property GroupIndex As Integer = -1

        Public Sub New()
            Me.Appearance = System.Windows.Forms.Appearance.Button
            Me.TextAlign = ContentAlignment.MiddleCenter
            ImageOptions = New SimpleButtonImageOptions(Me)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Me.Checked AndAlso GroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim otro = TryCast(c, CheckButton)
                    If otro IsNot Nothing AndAlso otro IsNot Me AndAlso otro.GroupIndex = GroupIndex Then otro.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            ' En un grupo, volver a pulsar el botón marcado no lo desmarca
            If GroupIndex >= 0 AndAlso Me.Checked Then
                MyBase.OnClick(e)
                Me.Checked = True
                Return
            End If
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As LabelControlImageOptions
        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            ImageOptions = New LabelControlImageOptions(Me)
            Me.AutoSize = True
        End Sub

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                ' Horizontal and Vertical both switch on plain AutoSize here, so Vertical does not
                ' wrap the text to the label's width and grow downwards as the DevExpress
                ' LabelControl does; only None turns automatic sizing off.
                Me.AutoSize = (value <> LabelAutoSizeMode.None)
            End Set
        End Property
    End Class
#End Region

#Region "Paneles"
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borde As BorderStyles

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borde
            End Get
            Set(value As BorderStyles)
                _borde = value
                ' Every style other than NoBorder gives the same single-line Windows Forms border
                ' in this stub, whereas DevExpress draws Simple, Flat, Style3D and the other
                ' styles differently.
                If value = BorderStyles.NoBorder Then
                    MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
                Else
                    MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Panel de un SplitContainerControl: ocupa todo el panel de Windows Forms que lo aloja.
    ''' </summary>
    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Me.Dock = DockStyle.Fill
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitGroupPanelCollapsedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Panel As SplitGroupPanel
        Public ReadOnly Property Collapsed As Boolean
        Public Sub New(panel_ As SplitGroupPanel, collapsed_ As Boolean)
            Panel = panel_
            Collapsed = collapsed_
        End Sub
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer

        Public Shadows ReadOnly Property Panel1 As New SplitGroupPanel
        Public Shadows ReadOnly Property Panel2 As New SplitGroupPanel
        Public Property CollapsePanel As SplitCollapsePanel = SplitCollapsePanel.None

        Public Event SplitGroupPanelCollapsed As EventHandler(Of SplitGroupPanelCollapsedEventArgs)

        Public Sub New()
            MyBase.Panel1.Controls.Add(Panel1)
            MyBase.Panel2.Controls.Add(Panel2)
            Me.FixedPanel = FixedPanel.Panel1
        End Sub

        Private _posicionPendiente As Integer = -1

        ''' <summary>
        ''' Anchura (o altura) del panel 1, que se mantiene al cambiar el tamaño del control.
        ''' Si aún no cabe, se aplica cuando el control crece.
        ''' </summary>
        Public Property SplitterPosition As Integer
            Get
                If _posicionPendiente > 0 Then Return _posicionPendiente
                Return Me.SplitterDistance
            End Get
            Set(value As Integer)
                If value <= 0 Then Return
                _posicionPendiente = value
                AplicarPosicion()
            End Set
        End Property

        Private Sub AplicarPosicion()
            If _posicionPendiente <= 0 Then Return
            Dim total = If(Me.Orientation = Orientation.Vertical, Me.Width, Me.Height)
            If _posicionPendiente < total - Me.Panel2MinSize - Me.SplitterWidth Then
                Try
                    Me.SplitterDistance = _posicionPendiente
                    _posicionPendiente = -1
                Catch ex As Exception
                End Try
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            AplicarPosicion()
        End Sub

        ''' <summary>
        ''' Pliega el panel indicado en CollapsePanel (el 2 si no se indica ninguno).
        ''' </summary>
        Public Property Collapsed As Boolean
            Get
                If CollapsePanel = SplitCollapsePanel.Panel1 Then Return Me.Panel1Collapsed
                Return Me.Panel2Collapsed
            End Get
            Set(value As Boolean)
                If value = Collapsed Then Return
                If CollapsePanel = SplitCollapsePanel.Panel1 Then
                    Me.Panel1Collapsed = value
                    RaiseEvent SplitGroupPanelCollapsed(Me, New SplitGroupPanelCollapsedEventArgs(Panel1, value))
                Else
                    Me.Panel2Collapsed = value
                    RaiseEvent SplitGroupPanelCollapsed(Me, New SplitGroupPanelCollapsedEventArgs(Panel2, value))
                End If
            End Set
        End Property
    End Class
#End Region

#Region "Editores de texto"
    Public Class TextEdit
        Inherits TextBox

        Private _properties As RepositoryItemTextEdit
        Private _toolTip As String
        Private _ayuda As ToolTip

        Public Property MenuManager As Object
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _properties = CrearPropiedades()
        End Sub

        Protected Overridable Function CrearPropiedades() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit(Me)
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                ' Always returns the Text string. After setting Nothing or DBNull it reads back as
                ' an empty string, and after setting a number it reads back as that number's text,
                ' unlike DevExpress, where EditValue keeps the object that was assigned.
                Return Me.Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then Me.Text = "" Else Me.Text = value.ToString
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _ayuda Is Nothing Then _ayuda = New ToolTip()
                _ayuda.SetToolTip(Me, value)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            MyBase.New()
            Me.Multiline = True
            Me.ScrollBars = System.Windows.Forms.ScrollBars.Both
            ' Lines do not wrap, and both scroll bars show here, while a DevExpress MemoEdit wraps
            ' words by default.
            Me.WordWrap = False
        End Sub

        Protected Overrides Function CrearPropiedades() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Texto con botones a la derecha: cada botón de Properties.Buttons lanza ButtonClick.
    ''' </summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Public Event ButtonClick As ButtonPressedEventHandler

        Protected Overrides Function CrearPropiedades() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Sub AgregarBoton(b As EditorButton)
            Dim boton As New Button With {
                .Text = If(b.Kind = ButtonPredefines.Combo, "▼", "…"),
                .Dock = DockStyle.Right,
                .Width = 22,
                .Font = New Font(Me.Font.FontFamily, 7.0F),
                .Cursor = Cursors.Default,
                .TabStop = False
            }
            AddHandler boton.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(b))
            Me.Controls.Add(boton)
        End Sub
    End Class

    ''' <summary>
    ''' Lista desplegable; Properties.Items son los elementos de la propia lista.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As RepositoryItemComboBox
        Public Property MenuManager As Object
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub

        Public Property EditValue As Object
            Get
                If Me.SelectedItem IsNot Nothing Then Return Me.SelectedItem
                Return Me.Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    Me.SelectedIndex = -1
                    Me.Text = ""
                    Return
                End If
                Dim i = Me.Items.IndexOf(value)
                If i >= 0 Then
                    Me.SelectedIndex = i
                ElseIf Me.DropDownStyle <> ComboBoxStyle.DropDownList Then
                    Me.Text = value.ToString
                End If
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A plain combo box here, with no search panel or grid popup as in DevExpress; EditValue goes
    ''' through SelectedValue only when DataSource and ValueMember are set.
    ''' </summary>
    Public Class SearchLookUpEdit
        Inherits ComboBox

        Private _toolTip As String
        Private _ayuda As ToolTip
        Public Event EditValueChanged As EventHandler

        Public Property EditValue As Object
            Get
                If Me.SelectedValue IsNot Nothing Then Return Me.SelectedValue
                If Me.SelectedItem IsNot Nothing Then Return Me.SelectedItem
                Return Me.Text
            End Get
            Set(value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    Me.SelectedIndex = -1
                ElseIf Me.DataSource IsNot Nothing AndAlso Me.ValueMember <> "" Then
                    Me.SelectedValue = value
                Else
                    Dim i = Me.Items.IndexOf(value)
                    If i >= 0 Then Me.SelectedIndex = i Else Me.Text = value.ToString
                End If
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                If _ayuda Is Nothing Then _ayuda = New ToolTip()
                _ayuda.SetToolTip(Me, value)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class
#End Region

#Region "Casillas, grupos de opciones, imágenes y listas"
    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
        Public Property MenuManager As Object

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Grupo de opciones: un RadioButton por elemento de Properties.Items, uno debajo de otro.
    ''' </summary>
    Public Class RadioGroup
        Inherits Panel

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
        Public Property MenuManager As Object
        Public Event SelectedIndexChanged As EventHandler
        Public Event EditValueChanged As EventHandler

        Private ReadOnly _botones As New List(Of RadioButton)
        Private _indice As Integer = -1

        Public Sub New()
            Properties = New RepositoryItemRadioGroup(Me)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Friend Sub RehacerBotones()
            For Each b In _botones
                Me.Controls.Remove(b)
                b.Dispose()
            Next
            _botones.Clear()
            For i = 0 To Properties.Items.Count - 1
                Dim indice = i
                Dim rb As New RadioButton With {
                    .Text = Properties.Items(i).Description,
                    .AutoSize = True,
                    .Location = New Point(6, 4 + i * 24),
                    .Checked = (i = _indice)
                }
                AddHandler rb.CheckedChanged, Sub(s, e)
                                                  If rb.Checked Then Me.SelectedIndex = indice
                                              End Sub
                _botones.Add(rb)
                Me.Controls.Add(rb)
            Next
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _indice
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= _botones.Count Then value = -1
                If value = _indice Then Return
                _indice = value
                For i = 0 To _botones.Count - 1
                    _botones(i).Checked = (i = value)
                Next
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                If _indice < 0 Then Return Nothing
                Return Properties.Items(_indice).Value
            End Get
            Set(value As Object)
                For i = 0 To Properties.Items.Count - 1
                    If Object.Equals(Properties.Items(i).Value, value) Then SelectedIndex = i : Return
                Next
                SelectedIndex = -1
            End Set
        End Property
    End Class

    Public Class PictureEdit
        Inherits PictureBox

        Public ReadOnly Property Properties As RepositoryItemPictureEdit

        Public Sub New()
            Properties = New RepositoryItemPictureEdit(Me)
            Me.SizeMode = PictureBoxSizeMode.Zoom
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
#End Region

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum ButtonPredefines
        Glyph
        Close
        Right
        Left
        Up
        Down
        OK
        Plus
        Minus
        Redo
        Undo
        Delete
        Search
        Clear
        Separator
        SpinUp
        SpinDown
        SpinRight
        SpinLeft
        Ellipsis
        DropDown
        Combo
    End Enum

    Public Enum PaintStyles
        [Default]
        Light
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""

        Public Sub New()
        End Sub
        Public Sub New(kind_ As ButtonPredefines)
            Kind = kind_
        End Sub
    End Class

    ''' <summary>
    ''' Botones de un editor; al añadirlos el editor dueño los muestra.
    ''' </summary>
    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Private _duenio As Control

        Public Sub New(duenio As Control)
            _duenio = duenio
        End Sub

        Public Sub AddRange(botones() As EditorButton)
            For Each b In botones
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            If TypeOf _duenio Is ButtonEdit Then CType(_duenio, ButtonEdit).AgregarBoton(item)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button_ As EditorButton)
            Button = button_
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""

        Public Sub New()
        End Sub
        Public Sub New(value_ As Object, description_ As String)
            Value = value_
            Description = description_
        End Sub
    End Class

    Public Class RadioGroupItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadioGroupItem)

        Private _grupo As RadioGroup

        Public Sub New(grupo As RadioGroup)
            _grupo = grupo
        End Sub

        Public Sub AddRange(elementos() As RadioGroupItem)
            For Each el In elementos
                MyBase.InsertItem(Count, el)
            Next
            _grupo.RehacerBotones()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadioGroupItem)
            MyBase.InsertItem(index, item)
            _grupo.RehacerBotones()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _grupo.RehacerBotones()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _grupo.RehacerBotones()
        End Sub
    End Class

    ''' <summary>
    ''' Calendario mensual; DateTime es la fecha marcada.
    ''' </summary>
    Public Class CalendarControl
        Inherits MonthCalendar

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property CalendarAppearance As New CalendarAppearances
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit(Nothing)
        Public Property CalendarView As CalendarView
        Public Property ShowMonthNavigationButtons As DefaultBoolean = DefaultBoolean.Default
        Public Event DateTimeChanged As EventHandler

        Private _hora As TimeSpan

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            Me.MaxSelectionCount = 1
        End Sub

        Public Property DateTime As Date
            Get
                Return Me.SelectionStart.Date + _hora
            End Get
            Set(value As Date)
                Dim cambia = (value <> Me.DateTime)
                _hora = value.TimeOfDay
                Me.SetDate(value.Date)
                If cambia Then RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Me.DateTime
            End Get
            Set(value As Object)
                If TypeOf value Is Date Then Me.DateTime = CDate(value)
            End Set
        End Property

        Protected Overrides Sub OnDateChanged(drevent As DateRangeEventArgs)
            MyBase.OnDateChanged(drevent)
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Apariencias de las partes del calendario (sólo se guardan).
    ''' </summary>
    Public Class CalendarAppearances
        Public ReadOnly Property Button As New AppearanceObject
        Public ReadOnly Property ButtonHighlighted As New AppearanceObject
        Public ReadOnly Property ButtonPressed As New AppearanceObject
        Public ReadOnly Property CalendarHeader As New AppearanceObject
        Public ReadOnly Property DayCell As New AppearanceObject
        Public ReadOnly Property DayCellDisabled As New AppearanceObject
        Public ReadOnly Property DayCellHighlighted As New AppearanceObject
        Public ReadOnly Property DayCellHoliday As New AppearanceObject
        Public ReadOnly Property DayCellInactive As New AppearanceObject
        Public ReadOnly Property DayCellPressed As New AppearanceObject
        Public ReadOnly Property DayCellSelected As New AppearanceObject
        Public ReadOnly Property DayCellSpecial As New AppearanceObject
        Public ReadOnly Property DayCellSpecialHighlighted As New AppearanceObject
        Public ReadOnly Property DayCellSpecialPressed As New AppearanceObject
        Public ReadOnly Property DayCellSpecialSelected As New AppearanceObject
        Public ReadOnly Property DayCellToday As New AppearanceObject
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderHighlighted As New AppearanceObject
        Public ReadOnly Property HeaderPressed As New AppearanceObject
        Public ReadOnly Property WeekDay As New AppearanceObject
        Public ReadOnly Property WeekNumber As New AppearanceObject
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum CalendarView
        [Default]
        Classic
        Vista
        TouchUI
    End Enum

    ''' <summary>
    ''' Propiedades de un editor (su "Properties"): pasan al control dueño cuando lo hay.
    ''' </summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Protected Friend ReadOnly Duenio As Control
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property AccessibleName As String
        Public Property AccessibleDescription As String

        Public Sub New(duenio_ As Control)
            Duenio = duenio_
            Appearance = New AppearanceObject(duenio_)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Duenio IsNot Nothing Then
                If AccessibleName IsNot Nothing Then Duenio.AccessibleName = AccessibleName
                If AccessibleDescription IsNot Nothing Then Duenio.AccessibleDescription = AccessibleDescription
            End If
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Dim t = TryCast(Duenio, TextBoxBase)
                Return t IsNot Nothing AndAlso t.ReadOnly
            End Get
            Set(value As Boolean)
                Dim t = TryCast(Duenio, TextBoxBase)
                If t IsNot Nothing Then t.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
            Buttons = New EditorButtonCollection(duenio_)
        End Sub
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
        End Sub
    End Class

    ''' <summary>
    ''' Propiedades de una lista desplegable; Items es la lista de la propia lista desplegable cuando la hay.
    ''' </summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As ComboBoxItemCollection
        Private _estilo As TextEditStyles

        Public Sub New()
            Me.New(Nothing)
        End Sub
        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
            Items = New ComboBoxItemCollection(TryCast(duenio_, ComboBox))
        End Sub

        Public Shadows Property TextEditStyle As TextEditStyles
            Get
                Return _estilo
            End Get
            Set(value As TextEditStyles)
                _estilo = value
                Dim c = TryCast(Duenio, ComboBox)
                If c IsNot Nothing Then
                    If value = TextEditStyles.Standard Then c.DropDownStyle = ComboBoxStyle.DropDown Else c.DropDownStyle = ComboBoxStyle.DropDownList
                End If
            End Set
        End Property

        Public Shadows Property [ReadOnly] As Boolean
            Get
                ' Read-only is imitated by disabling the whole control, so it greys out and cannot
                ' take focus, unlike DevExpress, where a read-only editor stays enabled and only
                ' blocks changes.
                Return Duenio IsNot Nothing AndAlso Not Duenio.Enabled
            End Get
            Set(value As Boolean)
                If Duenio IsNot Nothing Then Duenio.Enabled = Not value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Elementos de una lista desplegable: los de la propia lista de Windows Forms cuando la hay.
    ''' </summary>
    Public Class ComboBoxItemCollection
        Implements IEnumerable

        Private ReadOnly _lista As IList

        Public Sub New(combo As ComboBox)
            If combo Is Nothing Then _lista = New ArrayList() Else _lista = combo.Items
        End Sub

        Public Function Add(elemento As Object) As Integer
            Return _lista.Add(elemento)
        End Function

        Public Sub AddRange(elementos() As Object)
            For Each el In elementos
                _lista.Add(el)
            Next
        End Sub

        Public Sub Insert(indice As Integer, elemento As Object)
            _lista.Insert(indice, elemento)
        End Sub

        Public Sub Remove(elemento As Object)
            _lista.Remove(elemento)
        End Sub

        Public Sub RemoveAt(indice As Integer)
            _lista.RemoveAt(indice)
        End Sub

        Public Sub Clear()
            _lista.Clear()
        End Sub

        Public Function Contains(elemento As Object) As Boolean
            Return _lista.Contains(elemento)
        End Function

        Public Function IndexOf(elemento As Object) As Integer
            Return _lista.IndexOf(elemento)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Default Public Property Item(indice As Integer) As Object
            Get
                Return _lista(indice)
            End Get
            Set(value As Object)
                _lista(indice) = value
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _lista.GetEnumerator()
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
        End Sub

        Public Property Caption As String
            Get
                Return Duenio.Text
            End Get
            Set(value As String)
                Duenio.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As RadioGroupItemCollection

        Public Sub New(grupo As RadioGroup)
            MyBase.New(grupo)
            Items = New RadioGroupItemCollection(grupo)
        End Sub
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        ''' <summary>
        ''' These three are only stored; the stub's PictureEdit has no context menu, zoom submenu or
        ''' scroll bars whatever they hold, unlike DevExpress, which shows its context menu when
        ''' ShowMenu is true.
        ''' </summary>
        Public Property ShowMenu As Boolean
        Public Property ShowZoomSubMenu As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowScrollBars As Boolean

        Public Sub New(duenio_ As Control)
            MyBase.New(duenio_)
        End Sub
    End Class

End Namespace
