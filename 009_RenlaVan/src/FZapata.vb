' Holds the control fields and working state of a Windows Forms window: designer-created labels,
' group boxes, a tool-strip combo box and a text box, plus public fields callers fill in
' (z_Zapatas, z_NumeroZapata, z_Tipos) and private state for a drawing view, printer settings and
' mouse-drag coordinates.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FZapata
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so Handles clauses attach to it and replacing the
    ''' field's object moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents GrResCaliz As System.Windows.Forms.GroupBox
    Friend WithEvents LCalizF1 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents LCalizF3 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents LCalizF2 As System.Windows.Forms.Label
    Friend WithEvents LArmCalizInferior As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents LArmCalizCercosInf As System.Windows.Forms.Label
    Friend WithEvents LArmCalizCercosSup As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents LArmCalizVertical As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoTipoZapata As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GrExc As GroupBox
    Friend WithEvents TTensionAdmisible_MPa As TextBox

    ''' <summary>
    ''' Public fields with no validation, so any value a caller assigns, including Nothing or a
    ''' negative number, is kept as given.
    ''' </summary>
    Public z_Zapatas As EHE08.Zapatas
    Public z_NumeroZapata As Integer
    Public z_Tipos As Boolean

    Private z_Zapata As EHE08.Zapata

    ''' <summary>
    ''' Reference fields start as Nothing until code assigns them.
    ''' </summary>
    Private _VistaPe As EVROLIN.Dibujo.__Vista
    Private _Impresora As Drawing.Printing.PrinterSettings

    ''' <summary>
    ''' Value fields start at False or zero until assigned.
    ''' </summary>
    Private _Moviendo3D As Boolean
    Private _X As Single
    Private _Y As Single
    Private _XO As Double
    Private _ZO As Double

    Private _RellenandoAcciones As Boolean
    ''' <summary>
    ''' Corrige la coma decimal en las cajas de la ventana (Load).
    ''' </summary>
    Private _Eventos As New MITEVEX.Form.__Eventos

End Class
