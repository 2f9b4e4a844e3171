' Part of a designer-generated Windows Forms class that declares its controls and a few integer
' and object fields. Setting up and using them must happen in the other parts of the partial
' class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FHipo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of the class attach with Handles clauses, and Friend
    ''' exposes each control to the whole assembly.
    ''' </summary>
    Friend WithEvents TNombreCombi As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabEnvolCombinaciones As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplitCombinaciones As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TSB_CombiRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Public fields have no validation, so any caller can replace them at any time.
    ''' </summary>
    Public Estr As ClEstructura
    ''' <summary>
    ''' Each of these integers reads as zero until some code assigns it.
    ''' </summary>
    Public z_TipoDefecto As Integer
    Public z_Nudo As Integer
    Public z_Barra As Integer
    Private _Eventos As MITEVEX.Form.__Eventos
    Private Orden As Integer ' Orden de la hipótesis que se está tratando
End Class
