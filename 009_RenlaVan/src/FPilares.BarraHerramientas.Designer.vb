Partial Class FPilares
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Seccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Armado As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Material As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInformacion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpcionesMenuItem As ToolStripSplitButton
    Friend WithEvents ComprobarArmaduraActualMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents PermitirModificarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents DiagramaNMMenuItem As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ParametrosPandeoMenuItem As ToolStripMenuItem
    Friend WithEvents CoSituacion As ComboBox
    Public WithEvents Label5 As Label
    Public WithEvents CoDiametroCercos As ComboBox
End Class
