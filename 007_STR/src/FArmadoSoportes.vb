' Declares part of a Windows Forms dialog: its controls, helper objects, state fields and a set of
' grid column indices, plus construction and disposal. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up.
Imports System.ComponentModel

Imports JaldaFen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FArmadoSoportes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents BEsfuerzos As Button
    Friend WithEvents LInf As Label
    Friend WithEvents FrAproximado As GroupBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pb1 As ProgressBar
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents EditarColumnaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSM_DiagramaNM As ToolStripMenuItem
    Friend WithEvents ActualComprobarPandeoMenuItem As ToolStripMenuItem
    Friend WithEvents SeccionesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents GrCoefMayoracion As GroupBox
    Friend WithEvents TMatricialMayAxil As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TMatricialMayFlector As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TSM_DiagramaNM_Puntos As ToolStripMenuItem
    Friend WithEvents RaArmadoDimensionar As RadioButton
    Friend WithEvents RaArmadoMantener As RadioButton
    Friend WithEvents CerrarMenuItem As ToolStripMenuItem
    Friend WithEvents BMaterialAyuda As Button

    Private EHE_Mat As BelreMex.CMaterial
    Private EHE_Pan As JaldaFen.EHE_Pandeo

    ''' <summary>
    ''' Created during field initialisation, before the constructor body runs.
    ''' </summary>
    Private ColTipos As New ColPilarTipoArmado

    Private UdFza As String
    Private MensajeDado As Boolean
    ''' <summary>
    ''' Also created when the form is constructed, so it exists before any control code runs.
    ''' </summary>
    Private FAP As New JaldaFen.FPilaresArmadoParametros

    Public Estr As ClEstructura


#Region "Columnas"
    ''' <summary>
    ''' Only _ColBarra and _ColL have starting values (0 and 1); the rest default to 0, so any index
    ''' left unassigned refers to the same column as _ColBarra.
    ''' </summary>
    Private _ColBarra As Integer = 0
    Private _ColL As Integer = 1
    Private _ColExtremo As Integer
    Private _ColSeccion As Integer
    Private _ColMaterial As Integer

    Private _ColDimensionar As Integer

    Private _ColLy As Integer
    Private _ColLz As Integer
    Private _ColBetay As Integer
    Private _ColBetaz As Integer

    Private _ColCombi As Integer
    Private _ColN As Integer
    Private _ColMy As Integer
    Private _ColMz As Integer
    Private _ColMpy As Integer
    Private _ColMpz As Integer

    Private _ColArmado As Integer
    Private _ColArmadoOrden As Integer
    Private _ColArmadoNombre As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, managed objects are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
