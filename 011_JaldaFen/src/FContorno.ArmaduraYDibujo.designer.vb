Partial Class FContorno
    Inherits System.Windows.Forms.Form

    Friend WithEvents BT_12 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_11 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_10 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_9 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_8 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_7 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_6 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_5 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_4 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_3 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_2 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_1 As System.Windows.Forms.RadioButton


    Friend WithEvents TabCoordenadas As System.Windows.Forms.TabPage
    Friend WithEvents DataGr As TelreVia.StrGrid
    Friend WithEvents TabArmadura As System.Windows.Forms.TabPage
    Friend WithEvents TabCArmado As System.Windows.Forms.TabControl
    Friend WithEvents TabArmadoPerimetral As System.Windows.Forms.TabPage
    Public WithEvents GrArmaduraPerimetral As System.Windows.Forms.GroupBox
    Friend WithEvents StrGrLados As TelreVia.StrGrid
    Public WithEvents CoDiametro As System.Windows.Forms.ComboBox
    Public WithEvents TRecubrimiento As System.Windows.Forms.TextBox
    Public WithEvents l_m_28 As System.Windows.Forms.Label
    Public WithEvents l_m_27 As System.Windows.Forms.Label
    Public WithEvents l_m_24 As System.Windows.Forms.Label
    Public WithEvents l_m_23 As System.Windows.Forms.Label
    Public WithEvents p_rec As System.Windows.Forms.Label
    Public WithEvents ChArmaduraPerimetral As System.Windows.Forms.CheckBox
    Friend WithEvents TabArmadoCoordenadas As System.Windows.Forms.TabPage
    Public WithEvents GrArmaduraPorCoordenadas As System.Windows.Forms.GroupBox
    Friend WithEvents StrGr As TelreVia.StrGrid
    Public WithEvents l_m_12 As System.Windows.Forms.Label
    Public WithEvents ChArmaduraPorCoordenadas As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CoSigno As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents L_I As System.Windows.Forms.Label
    Friend WithEvents PContorno As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents LTipoCoordenadas As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoTipoContorno As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_CoordenadasInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Material As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoMaterial As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ChCentrado As System.Windows.Forms.CheckBox
    Friend WithEvents BT_17 As System.Windows.Forms.RadioButton
    Friend WithEvents CoAccionesTipo As System.Windows.Forms.ComboBox
    Friend WithEvents CoTipoCalculo As System.Windows.Forms.ComboBox
    Friend WithEvents TSB_Excel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BT_18 As System.Windows.Forms.RadioButton
    Friend WithEvents ChReducidas As System.Windows.Forms.CheckBox
End Class
