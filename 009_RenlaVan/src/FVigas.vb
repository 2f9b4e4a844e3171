' Declares the controls of a Windows Forms form (picture box, toolbar with split buttons and menu
' items, tabs, group boxes, radio buttons, a combo box) together with the fields for bars, groups
' and drawing state that the form keeps.
Partial Public Class FVigas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle the control's events with Handles clauses, and
    ''' assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents GrEstructura As System.Windows.Forms.GroupBox
    Friend WithEvents o_t_sel_1 As System.Windows.Forms.RadioButton
    Friend WithEvents o_t_sel_0 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Opciones As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents LeerArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarDxfMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Seccion As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TipoDeElementoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaDeSeccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecciónActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabDibujo As System.Windows.Forms.TabPage
    Friend WithEvents TabOpcionesArmado As System.Windows.Forms.TabPage
    Friend WithEvents TabOpcionesDibujo As System.Windows.Forms.TabPage
    Friend WithEvents GrEscala As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Unlike the Friend controls above, these two fields can be reached only from code inside this
    ''' class.
    ''' </summary>
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents CoSituacion As System.Windows.Forms.ComboBox

    Private EHE_Mat As BelreMex.CMaterial
    Private FCalcSeccion As FVigasCalculoSeccion


    Public ArchivoArmado As String
    ''' <summary>
    ''' A public field of an enum type starts at the enum's zero value until it is assigned.
    ''' </summary>
    Public z_TipoElemento As BelreMex.EHE08.TipoElemento
    Private Secciones As JaldaFen.ColSecciones

    Private Num_Max_Puntos As Integer
    Private NBarras As Integer
    ''' <summary>
    ''' Barras and Actual are Nothing until ReDim gives them bounds. Their length is kept apart from
    ''' NBarras, and the declaration does not tie the two together.
    ''' </summary>
    Private Barras() As Barra
    Private Actual() As Integer
    Private _Vista As EVROLIN.Dibujo.__Vista
    ''' <summary>
    ''' One statement declares a Boolean and four Single fields, which start at False and 0.
    ''' </summary>
    Private _Moviendo As Boolean, _X_Ref As Single, _Y_Ref As Single, _IncX As Single, _IncY As Single
    Private NGrupos As Integer
    Private N_B_GR() As Integer
    ''' <summary>
    ''' This is a two-dimensional array, Nothing until it is dimensioned, and its bounds are kept
    ''' apart from NGrupos.
    ''' </summary>
    Private Barra_GR(,) As Integer
    ''' <summary>
    ''' Both Double fields start at 0 until they are assigned.
    ''' </summary>
    Private _CantoMaximo As Double
    Private _Lmaxima As Double
End Class
