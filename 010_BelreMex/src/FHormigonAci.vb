' Declares the controls of a Windows Forms dialog (a toolbar with accept and cancel buttons, a
' manual checkbox, a diagram button and radio, labels, a combo box and two group boxes), plus the
' event helper and the two material fields it works with.
Imports System.ComponentModel
Imports TelreVia
Imports SelraTra
Imports TallaVik
Imports StrPrint
Imports MITEVEX

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FHormigonAci
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' Each control field is declared WithEvents, so any method whose Handles clause names it stays
    ''' attached when a new control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LLFormulaC As System.Windows.Forms.Label
    Friend WithEvents LFormulaC As System.Windows.Forms.Label
    Friend WithEvents ChEManual As System.Windows.Forms.CheckBox
    Friend WithEvents BAceroDefinirDiagrama As System.Windows.Forms.Button
    Friend WithEvents RaDiagramaAceroDefinido As System.Windows.Forms.RadioButton
    Friend WithEvents LDiagramaDefinido As System.Windows.Forms.Label
    Friend WithEvents LId As Label
    Friend WithEvents GrResistenciasIniciales As GroupBox
    Friend WithEvents GrAceroActivo As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LAceroActivo As Label
    Friend WithEvents CoFpy As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents LLEi As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label7 As Label

    ''' <summary> Eventos del formulario </summary>
    Private _Eventos As MITEVEX.Form.__Eventos
    ''' <summary> Tipo de material generico, no necesariamente hormigon </summary>
    Public z_Hormigon As CMaterial
    ''' <summary>
    ''' This private field is separate from the public z_Hormigon, so the two can refer to different
    ''' CMaterial objects.
    ''' </summary>
    Private _Horm As CMaterial
End Class
