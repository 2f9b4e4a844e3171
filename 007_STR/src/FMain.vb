' Declares the fields of the main window's partial Form class; the attribute marks the class as
' designer-managed. The private fields hold drawing and interaction state: two bitmaps,
' single-precision coordinate pairs, the current node and bar numbers, a copy-origin coordinate
' array, four pointer-over-arrow flags, and five arrow margin and size integers. Estruct is the
' one public field, so code outside the form can reach the structure object it holds. Every
' control, from menu items and toolstrip buttons to panels and scroll bars, is a Friend WithEvents
' field, so any method of the class can bind to its events through a Handles clause.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "01. CAMPOS PRIVADOS "
    Private _EstaActivado As Boolean
    ''' <summary>
    ''' Public, unlike the other state fields, so it is the one piece of state here that other
    ''' classes can read or replace directly.
    ''' </summary>
    Public Estruct As ClEstructura
    ''' <summary>
    ''' Bitmap holds unmanaged GDI+ memory and implements IDisposable; when either image field is
    ''' replaced, the previous bitmap keeps that memory until it is disposed or finalized.
    ''' </summary>
    Private ImagenX As Bitmap
    Private ImagenY As Bitmap
    Private Visu As Integer
    ''' <summary>
    ''' The four Single coordinates form two X/Y pairs, numbered 3 and 4. Single keeps only about
    ''' seven significant digits, unlike the Double copy-origin array below.
    ''' </summary>
    Private X3st As Single
    Private Y3st As Single
    Private X4st As Single
    Private Y4st As Single
    Private _HayEstructura As Boolean ' Si hay una estructura con nudos y barras (puede no tener vistas guardadas)
    ''' <summary>
    ''' CX and CZ are Single and start at 0 until assigned.
    ''' </summary>
    Private CX As Single
    Private CZ As Single
    ''' <summary>
    ''' Nudo seleccionado más cercano al puntero del ratón al hacer click
    ''' </summary>
    Private _NudoActual As Integer
    ''' <summary>
    ''' An Integer like _NudoActual. It reads 0 until first assigned, so 0 alone does not show that
    ''' a bar was picked.
    ''' </summary>
    Private _BarraActual As Integer
    ''' <summary>
    ''' Kept alongside _BarraActual as a separate flag, so code that changes the current bar can
    ''' update both together.
    ''' </summary>
    Private _MitadBarraActual As Boolean
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd. Reading an
    ''' element before then throws NullReferenceException, and ReDim without Preserve clears any
    ''' stored coordinates.
    ''' </summary>
    Private CoordenadasInicioCopia() As Double
    Private Aux_1 As Double
    Private Aux_2 As Double
    ''' <summary>
    ''' Boolean that starts False until set.
    ''' </summary>
    Private _NoRedibujar As Boolean
    ''' <summary>
    ''' In VB.NET the single As clause types all four names, so each is Boolean and starts False.
    ''' </summary>
    Private _PunteroEnFlechaIzquierda, _PunteroEnFlechaDerecha, _PunteroEnFlechaSup, _PunteroEnFlechaInf As Boolean
    ''' <summary>
    ''' All five names share the As Integer clause and start at 0, so any size or margin computed
    ''' from them is 0 until they are set.
    ''' </summary>
    Private _FlechaMargenSup, _FlechaMargenIzq, _FlechaMargenDer, _FlechaMargenInf, _FlechaTamaño As Integer
#End Region

    ''' <summary>
    ''' Designer container for components that are not controls, such as context menus, so the form
    ''' can dispose of them as a group.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control field visible to all code in the same assembly. WithEvents makes
    ''' assigning a new object to the field move every Handles-bound handler from the old object to
    ''' the new one.
    ''' </summary>
    Friend WithEvents SoportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RenlaVanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_ZoomVentana As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_ZoomTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_ZoomAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_ZoomMas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_ZoomMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_DesplazarVentana As System.Windows.Forms.ToolStripButton
    Friend WithEvents SEP_Zoom As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_DibujoOpciones As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Redibujar As System.Windows.Forms.ToolStripButton
    Friend WithEvents SEP_Dibujo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_Seleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_SeleccionarTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AnularSeleccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents SEP_Seleccion As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Grupos As System.Windows.Forms.ToolStripButton
    Friend WithEvents SEP_Grupos As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GruposMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoGrupoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarGruposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStrip of its own, separate from the menu items and buttons declared around it.
    ''' </summary>
    Friend WithEvents TS_Resultados As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' ToolStripTextBox.Text is a String, so numeric use of T_1 or T_2 needs parsing, which fails
    ''' on empty or non-numeric text.
    ''' </summary>
    Friend WithEvents T_1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents T_2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Labels show text only; whatever writes a maximum or minimum here must format the number
    ''' first.
    ''' </summary>
    Friend WithEvents LResultadoMaximo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LResultadoMinimo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ZoomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomVentanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomTodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomAnteriorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomAumentarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomReducirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecuperarVistaGuardadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PuntoDeVistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistasPredefinidasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaPlantaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaAlzadoXZMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaAlzadoYZMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VistaIsometricaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaAxonometricaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaCaballera455MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaCaballera451MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaCaballera305MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaCaballera301MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Vistas As System.Windows.Forms.ToolStripButton
    Friend WithEvents SEP_Vistas As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_CX As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSL_CY As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSL_CZ As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SEP_Coordenadas As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarCargasNudoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarCargasBarraSel As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three coordinate text boxes return Strings. Code that turns them into numbers must
    ''' handle blank input and the decimal separator of the current culture.
    ''' </summary>
    Friend WithEvents TST_CX As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TST_CY As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TST_CZ As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CargasCambiarDeEstadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargaMultiplicarCoefMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarCargaMovilMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarrasDefMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarMaterialYSeccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarAnchoTributarioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarTipoElementoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarCoefReduccionDeRigidezMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_3D As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PantallaCompleta As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AsignarGiroEjeXLocalMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarrasGiroEnValorAbsolutoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarrasIncrementoDeGiroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarRotulasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DividirBarrasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarrasAsignarNombreSelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarNudoMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears only when shown explicitly or when it is attached to a control's
    ''' ContextMenuStrip property.
    ''' </summary>
    Friend WithEvents BarraContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PropiedadesBarraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DividirBarraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarBarraMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The six panels can each raise their own Paint and mouse events, separate from the form's
    ''' events.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelReglaSuperior As System.Windows.Forms.Panel
    Friend WithEvents PanelZoom As System.Windows.Forms.Panel
    Friend WithEvents PanelReglaIzquierda As System.Windows.Forms.Panel
    Friend WithEvents PanelScrollHorizontal As System.Windows.Forms.Panel
    Friend WithEvents PanelScrollVertical As System.Windows.Forms.Panel
    Friend WithEvents ReglaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefinirMallaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Licencia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripSplitButton raises ButtonClick for its button part, while its drop-down part
    ''' opens the item list. A handler bound only to ButtonClick does not run when the user opens
    ''' the list.
    ''' </summary>
    Friend WithEvents TSB_SeleccionarMenu As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents MenuImprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents CopiarDibujoActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_EjesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_CargasNudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_CargasBarra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSM_Activar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnirBarrasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DimZapatasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZapatasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZapatasParametrosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarZapatasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaZapatasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A user can drag a scroll bar only up to Maximum - LargeChange + 1. With Minimum 0, Maximum
    ''' 100 and LargeChange 10, the thumb stops at 91, although code can still set Value up to 100.
    ''' </summary>
    Friend WithEvents HS1 As System.Windows.Forms.HScrollBar
    ''' <summary>
    ''' The same reachable-range rule applies to the vertical bar. Setting Value outside
    ''' Minimum..Maximum in code throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents VS1 As System.Windows.Forms.VScrollBar
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZapatasSeleccionadasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NombrarZapatasSegunEjesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarZapatasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelZapatasAsignarTipoMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like the other control fields, it is Nothing until it is assigned, and any access before
    ''' then throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ParametrosMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
