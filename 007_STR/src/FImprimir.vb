' Declares the controls and the per-form state of a Windows Forms dialog for choosing and
' formatting printed output. The DesignerGenerated attribute marks the class for the Windows Forms
' designer. The controls fall into three tab pages of check boxes, group boxes and text boxes, a
' formats area of font combo boxes and style check boxes, and a tool strip of action buttons.
' Below them sit private fields that the form's members share: integer counters, the last title
' and tab values, a PrinterSettings object, three fonts, a StrPrint.StrPrint instance and an
' events object.
Imports SW.StandardExtensions
Imports SW.Win32API.Kernel
Imports SW.Core.String
Imports SW.Forms
Imports SW.Application.ComponentesComunesHelper
Imports SW.Win32ApplicationAPI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FImprimir
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These first controls are Friend and the rest are Public, so the rest are reachable from
    ''' outside the project as well. With WithEvents, any handler can attach through a Handles
    ''' clause.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDatos As System.Windows.Forms.TabPage
    Friend WithEvents TabResultados As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabFormatos As System.Windows.Forms.TabPage
    ''' <summary>
    ''' WithEvents fields are properties in Visual Basic, so assigning a new control to one moves
    ''' its Handles-bound handlers from the old control to the new one.
    ''' </summary>
    Public WithEvents FrEncabezamiento As System.Windows.Forms.GroupBox
    Public WithEvents ChEncabezamiento As System.Windows.Forms.CheckBox
    Public WithEvents t_header As System.Windows.Forms.TextBox
    Public WithEvents ChSoloSeleccion As System.Windows.Forms.CheckBox
    Public WithEvents FrDatos As System.Windows.Forms.GroupBox
    Public WithEvents ChTiposEstados As System.Windows.Forms.CheckBox
    Public WithEvents ChNudosAgrupados As System.Windows.Forms.CheckBox
    Public WithEvents ChCoordenadasNudos As System.Windows.Forms.CheckBox
    Public WithEvents ChPropiedadesBarras As System.Windows.Forms.CheckBox
    Public WithEvents ChSecciones As System.Windows.Forms.CheckBox
    Public WithEvents ChEstados As System.Windows.Forms.CheckBox
    Public WithEvents ChMateriales As System.Windows.Forms.CheckBox
    Public WithEvents ChCombinaciones As System.Windows.Forms.CheckBox
    Public WithEvents ChLAV As System.Windows.Forms.CheckBox
    Public WithEvents ChEnvolventes As System.Windows.Forms.CheckBox
    Public WithEvents ChEnvolCombinaciones As System.Windows.Forms.CheckBox
    Public WithEvents ChApoyos As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Numeric suffixes such as _14, _18 or _0 are part of each field name only. These declarations
    ''' form no array, so each control must be reached by its own name.
    ''' </summary>
    Public WithEvents _chequeo_14 As System.Windows.Forms.CheckBox
    Public WithEvents p_cargas As System.Windows.Forms.GroupBox
    Public WithEvents FrMaxMin As System.Windows.Forms.GroupBox
    Public WithEvents _ChMaxMin_0 As System.Windows.Forms.CheckBox
    Public WithEvents _ChMaxMin_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_18 As System.Windows.Forms.CheckBox
    Public WithEvents FrFlecha As System.Windows.Forms.GroupBox
    Public WithEvents _ChF_3 As System.Windows.Forms.CheckBox
    Public WithEvents _ChF_2 As System.Windows.Forms.CheckBox
    Public WithEvents _ChF_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_17 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_15 As System.Windows.Forms.CheckBox
    Public WithEvents FrHipo As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four suffixes 0 to 3 pair each _ChTodos_n check box with the _TNumeroHipo_n text box of
    ''' the same n, and with the _ChHipo_n check box declared below.
    ''' </summary>
    Public WithEvents _ChTodos_3 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_3 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_2 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_2 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_1 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_1 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_0 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_0 As System.Windows.Forms.TextBox
    Public WithEvents _ChHipo_3 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_2 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_1 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_0 As System.Windows.Forms.CheckBox
    Public WithEvents FrExtremos As System.Windows.Forms.GroupBox
    Public WithEvents _chequeo_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_10 As System.Windows.Forms.CheckBox
    Public WithEvents _chequeo_16 As System.Windows.Forms.CheckBox
    Public WithEvents p_opc As System.Windows.Forms.GroupBox
    Public WithEvents _c_var_0 As System.Windows.Forms.CheckBox
    Public WithEvents T_NLP As System.Windows.Forms.TextBox
    Public WithEvents f_formatos As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3D1_2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The Normal, Subt and Tit groups each repeat bold, italic and underline check boxes. Only the
    ''' Normal and Tit groups have a size combo box, and only the title group also has a font combo
    ''' box.
    ''' </summary>
    Public WithEvents CoAltoLetraNormal As System.Windows.Forms.ComboBox
    Public WithEvents ChNegritaNormal As System.Windows.Forms.CheckBox
    Public WithEvents ChCursivaNormal As System.Windows.Forms.CheckBox
    Public WithEvents ChSubrayadoNormal As System.Windows.Forms.CheckBox
    Public WithEvents _Frame3D1_1 As System.Windows.Forms.GroupBox
    Public WithEvents ChNegritaSubt As System.Windows.Forms.CheckBox
    Public WithEvents ChCursivaSubt As System.Windows.Forms.CheckBox
    Public WithEvents ChSubrayadoSubt As System.Windows.Forms.CheckBox
    Public WithEvents _Frame3D1_0 As System.Windows.Forms.GroupBox
    Public WithEvents ChSubrayadoTit As System.Windows.Forms.CheckBox
    Public WithEvents ChCursivaTit As System.Windows.Forms.CheckBox
    Public WithEvents ChNegritaTit As System.Windows.Forms.CheckBox
    Public WithEvents CoAltoLetraTitulo As System.Windows.Forms.ComboBox
    Public WithEvents CoFuenteTitulo As System.Windows.Forms.ComboBox
    Public WithEvents t_sep As System.Windows.Forms.TextBox
    Public WithEvents Panel3D6 As System.Windows.Forms.Label
    Public WithEvents Panel3D2 As System.Windows.Forms.Label
    Public WithEvents GrLey As System.Windows.Forms.GroupBox
    Public WithEvents ChNombre As System.Windows.Forms.CheckBox
    Public WithEvents _f_ff_3 As System.Windows.Forms.GroupBox
    Public WithEvents CTensiones As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_1 As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_2 As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_3 As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_4 As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_5 As System.Windows.Forms.CheckBox
    Public WithEvents _o_diagram_6 As System.Windows.Forms.CheckBox
    Public WithEvents _o_movim_3 As System.Windows.Forms.CheckBox
    Public WithEvents _o_movim_2 As System.Windows.Forms.CheckBox
    Public WithEvents _o_movim_1 As System.Windows.Forms.CheckBox
    Public WithEvents b_todos As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _f_ff_1 As System.Windows.Forms.GroupBox
    Public WithEvents t_x As System.Windows.Forms.TextBox
    ''' <summary>
    ''' RadioButton controls clear each other automatically only when they share the same parent
    ''' container, so moving o_x or o_y to another container would let both be checked at once.
    ''' </summary>
    Public WithEvents o_y As System.Windows.Forms.RadioButton
    Public WithEvents o_x As System.Windows.Forms.RadioButton
    Public WithEvents t_y As System.Windows.Forms.TextBox
    Public WithEvents LConco As System.Windows.Forms.Label
    ''' <summary>
    ''' Each tool strip button raises its own Click event. The separators only split the buttons
    ''' visually and raise no actions.
    ''' </summary>
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Public WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Public WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Public WithEvents TSB_Editor As System.Windows.Forms.ToolStripButton
    Public WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TSB_Impresora As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents TTitulo As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents BMarcar As Button

    ''' <summary>
    ''' Estr is a public reference field, so it stays Nothing until a caller assigns it. Code that
    ''' reads it before then fails with a NullReferenceException.
    ''' </summary>
    Public Estr As ClEstructura

    ''' <summary>
    ''' Like all Integer fields, Sep, tb, TB_TIT and the counters below start at zero each time the
    ''' form is constructed.
    ''' </summary>
    Private Sep As Integer
    Private tb As Integer
    Private TB_TIT As Integer
    Private Num_L_Pag As Integer 'numero de lineas por pag
    Private Contador_Lin As Integer 'contador
    ''' <summary>
    ''' As a String field, Ultimo_TIT starts as Nothing.
    ''' </summary>
    Private Ultimo_TIT As String
    Private Ultimo_TAB As Integer
    Private Titulo_Act As Integer 'Encabezamiento actual de resultados
    ''' <summary>
    ''' The field is declared without New, so it is Nothing until assigned. A PrinterSettings built
    ''' with New starts out describing the system default printer.
    ''' </summary>
    Private _PSettings As System.Drawing.Printing.PrinterSettings
    Private _StrP As StrPrint.StrPrint
    ''' <summary>
    ''' Each Font wraps a GDI+ handle and implements IDisposable, so each font assigned to these
    ''' three fields holds that resource until it is disposed.
    ''' </summary>
    Private _FuenteTitulo As System.Drawing.Font
    Private _FuenteSubTitulo As System.Drawing.Font
    Private _FuenteNormal As System.Drawing.Font
    ''' <summary>
    ''' This field has no WithEvents, so any events it raises can be handled only through
    ''' AddHandler, not through Handles clauses.
    ''' </summary>
    Private _Eventos As MITEVEX.Form.__Eventos

#Region " Manejadores de eventos "

#End Region
End Class
