' Declares the state of a Windows Forms form as a partial class: menu items and a toolbar button,
' project text fields, a section and a materials collection, a one-dimensional array of actions
' and two two-dimensional arrays of the same element type, drag-tracking fields, printer settings,
' print counters and preload values. Public fields can be set from outside the form. Private
' fields with a leading underscore are reached only from inside the class, across all its partial
' parts.
Option Explicit On

Imports BelreMex.EHE08
Imports BelreMex
Imports BelreMex.CMaterial
Imports BelreMex.BarraArmado
Imports System.IO.File
Imports System.Reflection.Assembly

Imports SL.Dibujo
Imports SL.Dibujo.ListaEntidades
Imports SL.Dibujo.Poligono

Imports SL.Structuras.Acciones.Clases
Imports SL.Structuras.ELU
Imports SL.Structuras

Imports StrPrint
Imports StrPrint.PrintDialogo

Imports TallaVik

Imports TelreVia.StrGrid

Imports Mat = System.Math


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ContinuarCalculandoRoturaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TraccionesPositivasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ElimininarHormigonTraccionadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerLogPuntoActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Log As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TablaDePuntosPrincipalesMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public z_ProyectoCodigo As String
    Public z_ProyectoNombre As String
    Public z_ProyectoAutor As String
    Public z_ProyectoFecha As String

    Public z_Seccion As ClSeccion
    Private _SeccionCalculo As ClSeccion

    Public z_Materiales As BelreMex.ColMateriales

    Public z_EnT As Boolean

    Public z_Acciones() As ELU.AccionesNormales
    Public Diagrama(,) As ELU.AccionesNormales
    ''' <summary>
    ''' This has the same element type and rank as Diagrama, so either can be assigned to the other
    ''' without conversion.
    ''' </summary>
    Public DiagramaIni(,) As ELU.AccionesNormales


    Private _TipoElemento As BelreMex.EHE08.TipoElemento


    Private _HayCambiosEnAcciones As Boolean



    ''' <summary>
    ''' Together with _Origen and the two doubles below, this flag forms one group: a flag, a start
    ''' Point and two coordinates. The section group that follows has the same shape, so a change to
    ''' one group's handling should be matched in the other.
    ''' </summary>
    Private _MoviendoGrafico As Boolean


    Private _Origen As Point


    Private _X_O_Ini As Double
    Private _Z_O_Ini As Double


    Private _MoviendoSeccion As Boolean


    Private _OrigenSeccion As Point


    Private _X_O_IniSeccion As Double
    Private _Z_O_IniSeccion As Double


    Private _ELU As ELU

    Private _TipoDiagrama As ELU.TipoDiagrama
    ''' <summary>
    ''' A second field of the same enum type lets the form keep an earlier diagram type next to the
    ''' current one.
    ''' </summary>
    Private _TipoDiagramaAnterior As ELU.TipoDiagrama


    Private _VistaSeccion As __Vista
    Private _Vista As __Vista


    Private _ImpresoraDiagrama As Printing.PrinterSettings


    Private _MaxMin As ELU.Maximos
    Private _Nd_Raton As Double
    Private _Md_Raton As Double


    Private _Nu_Raton As Double
    Private _Myu_Raton As Double
    Private _XFN_Raton As Double

    ''' <summary>
    ''' These are fields rather than locals, so their values carry over between separate method
    ''' calls.
    ''' </summary>
    Private _ImprimirDiagramaPaginaActual As Integer
    Private _ImprimirDiagramaAccionActual As Integer

    Private _DefLimiteTraccionHormigon As Double


    ''' <summary>
    ''' Both arrays start with two zero elements (no preload), the size CalcularPresolicitacion
    ''' gives them, so a calculation before the first preload reads zeros.
    ''' </summary>
    Private _Presol_Curvatura(1) As Double
    ''' <summary>
    ''' This is a single Integer, not an array, so it is not resized along with the two preload
    ''' arrays around it.
    ''' </summary>
    Private _Presol_SubseccionAfectada As Integer
    Private _Presol_EpsG(1) As Double


End Class
