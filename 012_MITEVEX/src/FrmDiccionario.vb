' Declares a DevExpress XtraForm for viewing and editing a dictionary, with a tab page for each
' kind of item. There are pages for the general data, tables, views, foreign keys, indices,
' triggers, procedures and tasks. The table, view and procedure pages each declare a split
' container with a list box, a small toolbar with new and delete buttons, a filter box, and text
' and combo fields for the selected item. The constructor runs InitializeComponent and then keeps
' the connection and dictionary it was given. For the table, view and procedure items there is a
' field for the current object and a Boolean flag, and a separate field holds a table field.
Imports System.Net.Mime.MediaTypeNames
Imports DevExpress.Utils.Menu
Imports EVROLIN.__Diccionario
Imports DevExpress.Utils.Frames
Imports SL.__System
Imports TelreVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDiccionario
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses. Friend makes
    ''' each control reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Archivo As ToolStripSplitButton
    Friend WithEvents TSB_NuevoDiccionarioEnBlancoMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSB_Importar As ToolStripMenuItem
    Friend WithEvents TSB_ImportarSobreActual As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ArchivoAbrirMenuItem As ToolStripMenuItem
    Friend WithEvents ArchivoGuardarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ArchivoCerrarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ImportarComplementoMenuItem As ToolStripMenuItem
    Friend WithEvents ExportarDiccionarioMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents SalirMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' TSB_Guardar and TSB_Salir are plain toolbar buttons, apart from the ArchivoGuardarMenuItem
    ''' and SalirMenuItem menu items declared above, so saving and leaving each have two separate
    ''' controls.
    ''' </summary>
    Friend WithEvents TSB_Guardar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Comprobar As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_Salir As ToolStripButton
    Friend WithEvents LInfo As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents TSL_Conexion As ToolStripStatusLabel
    Friend WithEvents TSL_Fecha As ToolStripStatusLabel
    Friend WithEvents TSL_Info As ToolStripStatusLabel
    ''' <summary>
    ''' TabC is the form's main TabControl; TabClaves, declared further down, is a second TabControl
    ''' with its own page field, TabClavesCampo.
    ''' </summary>
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabPrincipal As TabPage
    Friend WithEvents Label19 As Label
    Friend WithEvents TCodigo As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents LFechaModificacion As Label
    Friend WithEvents LArchivo As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents CoTipoDiccionario As ComboBox
    Friend WithEvents TObservacion As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TEmpresa As TextBox
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' The version is split into four text boxes (major, minor, build, revision), the same four
    ''' parts System.Version uses; as TextBox fields they hold plain strings.
    ''' </summary>
    Friend WithEvents TVersionRevision As TextBox
    Friend WithEvents TVersionBuild As TextBox
    Friend WithEvents TVersionMinor As TextBox
    Friend WithEvents TVersionMajor As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TPrograma As TextBox
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' The table page pattern repeats for views (SplitCVistas, ListaVistas, ToolStrip2) and for
    ''' procedures (SplitContainerProcedimientos, ListaProcedimientos, ToolStrip4). Only the table
    ''' toolbar has an extra TSB_TablaLista button.
    ''' </summary>
    Friend WithEvents TabTablas As TabPage
    Friend WithEvents SplitCTablas As SplitContainer
    Friend WithEvents ListaTablas As ListBox
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents TSB_TablaLista As ToolStripButton
    Friend WithEvents TSB_TablaNueva As ToolStripButton
    Friend WithEvents TSB_TablaBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TTablaFiltro As ToolStripTextBox
    Friend WithEvents BNuevosCamposMaestro As Button
    Friend WithEvents BCamposMas As Button
    Friend WithEvents LCampos As Label
    Friend WithEvents TTablaObservacion As TextBox
    Friend WithEvents Label24 As Label
    ''' <summary>
    ''' The creation date is a Label, which the user cannot type into, while the obsolete date just
    ''' below is a TextBox the user can edit. Views (LVistaFechaCrea) and procedures
    ''' (LProcFechaCrea) follow the same split.
    ''' </summary>
    Friend WithEvents LTablaFechaCrea As Label
    Friend WithEvents TTablaFechaObsoleta As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents TTablaReplica As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TTablaVersion As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TTablaDescripcion As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TTablaAlias As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents CoTablaTipo As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TTabla As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents TTablaPropietario As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TabVistas As TabPage
    Friend WithEvents SplitCVistas As SplitContainer
    Friend WithEvents ListaVistas As ListBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents TSB_VistaNueva As ToolStripButton
    Friend WithEvents TSB_VistaBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TVistaFiltro As ToolStripTextBox
    ''' <summary>
    ''' The view's SQL is held in a TextBox, like TProcSql for procedures, so the statement is kept
    ''' as plain text.
    ''' </summary>
    Friend WithEvents TVistaInstruccionSql As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TVistaObservacion As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents LVistaFechaCrea As Label
    Friend WithEvents TVistaFechaObsoleta As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TVistaReplica As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TVistaVersion As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TVistaAlias As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TVistaDescripcion As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents CoVistaTipo As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TVista As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TVistaPropietario As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TabClavesExternas As TabPage
    Friend WithEvents TabClaves As TabControl
    Friend WithEvents TabClavesCampo As TabPage
    Friend WithEvents Label25 As Label
    Friend WithEvents TabIndices As TabPage
    Friend WithEvents TabTrigger As TabPage
    Friend WithEvents TabProcedimientos As TabPage
    Friend WithEvents SplitContainerProcedimientos As SplitContainer
    Friend WithEvents ListaProcedimientos As ListBox
    Friend WithEvents ToolStrip4 As ToolStrip
    Friend WithEvents TSB_NuevoProcedimiento As ToolStripButton
    Friend WithEvents TSB_BorrarProcedimiento As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents TFiltroProcedimiento As ToolStripTextBox
    Friend WithEvents TProcSql As TextBox
    Friend WithEvents LProcSql As Label
    Friend WithEvents TProcObservacion As TextBox
    Friend WithEvents LProcObservacion As Label
    Friend WithEvents LProcFechaCrea As Label
    Friend WithEvents TProcFechaObsoleto As TextBox
    Friend WithEvents LProcFechaObsoleto As Label
    Friend WithEvents LLProcFechaCrea As Label
    Friend WithEvents TProcVersion As TextBox
    Friend WithEvents LProcVersion As Label
    Friend WithEvents TProcDescripcion As TextBox
    Friend WithEvents LProcDescripcion As Label
    Friend WithEvents CoProcTipo As ComboBox
    Friend WithEvents LProcTipo As Label
    Friend WithEvents TProcedimiento As TextBox
    Friend WithEvents LProcedimiento As Label
    Friend WithEvents TProcPropietario As TextBox
    Friend WithEvents LProcPropietario As Label
    Friend WithEvents TabTareas As TabPage
    Friend WithEvents Label31 As Label
    ''' <summary>
    ''' These two grid fields are fully qualified even though TelreVia is imported, so they
    ''' still compile if that import is removed.
    ''' </summary>
    Friend WithEvents StrGrCampos As TelreVia.StrGrid
    Friend WithEvents StrGrClavesExternas As TelreVia.StrGrid

    ''' <summary>
    ''' _diccionario is declared Private, and the Dim fields below are private as well, since Dim at
    ''' class level gives the same access.
    ''' </summary>
    Private _diccionario As EVROLIN.__Diccionario
    ''' <summary>
    ''' A class-level Boolean starts as False, so this flag is off until code sets it.
    ''' </summary>
    Dim _rellenando As Boolean
    Dim _db As __DB 'Controlar todo

    ''' <summary>
    ''' Tables, views and procedures each get a current-item field plus a Boolean flag of their own.
    ''' All of them start as Nothing and False until assigned.
    ''' </summary>
    Dim _Procedimiento As DiccProcedimiento
    Dim _RellenandoProcedimiento As Boolean

    Dim _Vista As DiccVista
    Dim _RellenandoVista As Boolean


    Dim _Tabla As DiccTabla
    Dim _RellenandoTabla As Boolean

    ''' <summary>
    ''' DiccCampo is a type nested inside DiccTabla. Unlike the three item kinds above, it has no
    ''' flag of its own.
    ''' </summary>
    Dim _Campo As DiccTabla.DiccCampo

    ''' <summary>
    ''' The connection and the dictionary that __Diccionario.__W_Mostrar hands over; either may be
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal db As __DB, ByVal diccionario As __Diccionario)
        InitializeComponent()
        ' Both fields are set only after InitializeComponent returns, so any handler that fires
        ' while the controls are being set up still sees _db and _diccionario as Nothing.
        _db = db
        ' The argument is stored as given, with no Nothing check, so every later use of
        ' _diccionario has to cope with a missing dictionary.
        _diccionario = diccionario
    End Sub

End Class
