Imports SL.Dibujo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FContorno
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TSL_MaterialDescontar As ToolStripLabel
    Friend WithEvents CoMaterialDescontar As ToolStripComboBox
    Friend WithEvents LUdA As Label
    Friend WithEvents LUdCanto As Label
    Friend WithEvents LUdAncho As Label
    Friend WithEvents LUdvg As Label
    Friend WithEvents LUdug As Label
    Friend WithEvents LUdIvg As Label
    Friend WithEvents LUdIug As Label
    Friend WithEvents LUd1 As Label
    Friend WithEvents LContornoSv As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LContornoSu As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents LUdSv As Label
    Friend WithEvents LUdSu As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label

#Region "Variables locales"
    ''' <summary>
    ''' Objeto seccion
    ''' </summary>
    Public z_Seccion As ClSeccion

    ''' <summary>
    ''' Letra de los ejes X
    ''' </summary>
    Public z_LetraX As String

    ''' <summary>
    ''' Letra de los ejes Y
    ''' </summary>
    Public z_LetraY As String

    ''' <summary>
    ''' El contorno a editar
    ''' </summary>
    Public z_Contorno As ClContorno

    ''' <summary>
    ''' Indica el signo de la x
    ''' </summary>
    Public z_SignoX As Integer

    ''' <summary>
    ''' Indica el signo de la y
    ''' </summary>
    Public z_SignoY As Integer

    ''' <summary>
    ''' Objeto de los materiales disponibles
    ''' </summary>
    Public z_Materiales As BelreMex.ColMateriales

    'Si se ha iniciado o todavía no
    Private _Iniciado As Boolean

    'Indica que se está vaciando el formulario
    Private _Vaciando As Boolean

    'última x
    Private _UltimaX As Single

    'última Y
    Private _UltimaY As Single

    'Vértice
    Private _Vertice As Integer

    'Indica que hay que mover el vértice
    Private _MoviendoVertice As Boolean

    'Vista de la sección
    Private _Vista As __Vista

    ''' <summary>
    ''' These are held as Double, while the _Xgp/_Ygp and _XactualP/_YactualP pairs are Single.
    ''' Copying a value from here into one of those keeps only about seven significant digits, so
    ''' 1234.56789 becomes roughly 1234.568.
    ''' </summary>
    Private _Xg As Double
    Private _Yg As Double

    Private _Xgp As Single
    Private _Ygp As Single

    Private _XactualP As Single
    Private _YactualP As Single

    'Indica si se centra o no
    Private _NoCentrar As Boolean

    'indica sobre qué tramo está el ratón
    Private _SobreTramo As Integer
    Private _SobreTramoAnterior As Integer

    ''' <summary>
    ''' These are also Double, so the same loss of precision applies when they are stored into the
    ''' Single fields.
    ''' </summary>
    Private _Xmedio As Double
    Private _Ymedio As Double
#End Region
End Class
