Partial Class FMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents BorrarNudosGraficamenteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LInfo1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LInfo2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FijarSeparacionEntreNudosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LTituloPanel As System.Windows.Forms.Label
    Friend WithEvents BMateriales As System.Windows.Forms.Button
    Friend WithEvents BSecciones As System.Windows.Forms.Button
    Friend WithEvents DibujarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedibujarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesDibujoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BCalcular As System.Windows.Forms.Button
    Friend WithEvents ExportarEsfuerzosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarReaccionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFinalizar As System.Windows.Forms.Button

    Friend WithEvents TS_Nudos As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_NudosDefinirMalla As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_MallaMostrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_MallaAlinear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_NudosDefinirEjes As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EjesMostrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EjesAlinearNudos As System.Windows.Forms.ToolStripButton

    Friend WithEvents TS_Barras As System.Windows.Forms.ToolStrip
    Friend WithEvents TSL_BarrasSeccion As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSC_Seccion As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSL_SeccionNombre As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_BarrasMaterial As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSC_Material As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSL_MaterialNombre As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Rotulas As System.Windows.Forms.ToolStripButton
    Friend WithEvents P_Visu_Ley As System.Windows.Forms.Panel
    Public WithEvents PictReglaV As System.Windows.Forms.PictureBox
    Public WithEvents PictReglaH As System.Windows.Forms.PictureBox
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Public WithEvents p_val_punt As System.Windows.Forms.GroupBox
    Public WithEvents ChMinimos As System.Windows.Forms.CheckBox
    Public WithEvents ChMaximos As System.Windows.Forms.CheckBox
    Public WithEvents c_valores As System.Windows.Forms.CheckBox
    Public WithEvents c_n_p As System.Windows.Forms.ComboBox
    Public WithEvents B_tipos_esf As System.Windows.Forms.Button
    Public WithEvents BRedMomentos As System.Windows.Forms.Button
    Public WithEvents L_VISUAL As System.Windows.Forms.GroupBox
    Public WithEvents T_factor As System.Windows.Forms.TextBox
    Friend WithEvents ElementosFlexionMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
