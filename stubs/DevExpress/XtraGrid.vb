' Sustituto (stand-in) de la suite DevExpress: rejilla (DevExpress.XtraGrid y sus vistas) sobre un DataGridView,
' y pestañas (DevExpress.XtraTab) sobre un TabControl. Sólo los miembros que usan las partes.
Imports System.ComponentModel

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' Rejilla de datos: un DataGridView que muestra su DataSource según su vista principal.
    ''' </summary>
    Public Class GridControl
        Inherits DataGridView

        Private _mainView As Views.Base.BaseView
        Public Property MenuManager As Object
        Public ReadOnly Property ViewCollection As New ViewCollection

        Public Sub New()
            Me.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            Me.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Sub

        Public Property MainView As Views.Base.BaseView
            Get
                Return _mainView
            End Get
            Set(value As Views.Base.BaseView)
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        ''' <summary>
        ''' Always gives the main view here, whereas in DevExpress the default view is the one
        ''' currently shown, which can be a detail view rather than the main view.
        ''' </summary>
        Public ReadOnly Property DefaultView As Views.Base.BaseView
            Get
                Return _mainView
            End Get
        End Property
    End Class

    Public Class ViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of Views.Base.BaseView)

        Public Sub AddRange(vistas() As Views.Base.BaseView)
            For Each v In vistas
                Add(v)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl
        Public Property Name As String = ""

        Public Overridable Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
                Aplicar()
            End Set
        End Property

        Protected Overridable Sub Aplicar()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Aplicar()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsView
        ''' <summary>
        ''' The flag is only stored and no footer is ever drawn, whereas in DevExpress setting it to
        ''' true shows the view's footer.
        ''' </summary>
        Public Property ShowFooter As Boolean
    End Class

    ''' <summary>
    ''' Vista en filas y columnas de la rejilla.
    ''' </summary>
    Public Class GridView
        Inherits Base.BaseView

        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView

        Protected Overrides Sub Aplicar()
            If GridControl Is Nothing Then Return
            GridControl.ReadOnly = Not OptionsBehavior.Editable
            GridControl.AllowUserToAddRows = OptionsBehavior.Editable
            GridControl.AllowUserToDeleteRows = OptionsBehavior.Editable
        End Sub

        Public ReadOnly Property Columns As DataGridViewColumnCollection
            Get
                If GridControl Is Nothing Then Return Nothing
                Return GridControl.Columns
            End Get
        End Property

        ''' <summary>
        ''' Filas de datos (sin la fila nueva de edición).
        ''' </summary>
        Public ReadOnly Property RowCount As Integer
            Get
                If GridControl Is Nothing Then Return 0
                Dim n = GridControl.Rows.Count
                If GridControl.AllowUserToAddRows AndAlso n > 0 Then n -= 1
                Return n
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTab

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _padding As Padding

        ''' <summary>
        ''' Margen interior del control (el de TabControl es un Point con otro sentido).
        ''' </summary>
        Public Shadows Property Padding As Padding
            Get
                Return _padding
            End Get
            Set(value As Padding)
                _padding = value
            End Set
        End Property

        Private _pendiente As XtraTabPage

        ''' <summary>
        ''' Pestaña elegida; si aún no está en el control (el diseñador la elige antes de añadirla) se elige al añadirla.
        ''' </summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(Me.SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                _pendiente = Nothing
                If value Is Nothing Then Return
                If Me.TabPages.Contains(value) Then Me.SelectedTab = value Else _pendiente = value
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If _pendiente IsNot Nothing AndAlso e.Control Is _pendiente Then
                Me.SelectedTab = _pendiente
                _pendiente = Nothing
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
    End Class

End Namespace
