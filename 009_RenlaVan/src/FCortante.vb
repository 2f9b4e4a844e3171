' Declares the state of a Windows Forms form: public material, diameter and element-type values, a
' private situation value, and toolbar, status, group box, combo box, check box and tooltip
' controls.
Partial Public Class FCortante
    Inherits System.Windows.Forms.Form

    Public EHE_Mat As BelreMex.CMaterial
    Public z_DiametroCerco_mm As Double

    ''' <summary>
    ''' Private, unlike the element type beside it, so only code inside this class can read or set
    ''' it.
    ''' </summary>
    Private _Situacion As BelreMex.EHE08.TiposSituacion
    Public z_TipoElemento As BelreMex.EHE08.TipoElemento

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this class handle these controls' events through Handles clauses, and Friend
    ''' opens them to the whole assembly.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Calcular As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents LInfo As ToolStripStatusLabel
    Friend WithEvents GrArmado As GroupBox
    Friend WithEvents GrCoefVu1 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GrArmaduraNecesaria As GroupBox
    Friend WithEvents GrPiezasSinArmadura As GroupBox
    Friend WithEvents CoSituacion As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ChHayArmaduraComprimida As CheckBox
    Friend WithEvents TSB_ApoyoSimple As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TSB_Material As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
End Class
