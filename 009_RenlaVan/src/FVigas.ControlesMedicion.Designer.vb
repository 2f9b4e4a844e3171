Partial Class FVigas
    Inherits System.Windows.Forms.Form

    Friend WithEvents P_ESF_1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LU_1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents P_ESF_2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LU_2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents P_ESF_3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LU_3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabMedicion As System.Windows.Forms.TabPage
    Public WithEvents FrMedic As System.Windows.Forms.GroupBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents p_peso_4 As System.Windows.Forms.Label
    Public WithEvents p_peso_1 As System.Windows.Forms.Label
    Public WithEvents p_peso_0 As System.Windows.Forms.Label
    Public WithEvents l_m_1 As System.Windows.Forms.Label
    Public WithEvents p_peso_5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents l_m_47 As System.Windows.Forms.Label
    Public WithEvents l_m_46 As System.Windows.Forms.Label
    Public WithEvents l_m_45 As System.Windows.Forms.Label
    Public WithEvents l_m_35 As System.Windows.Forms.Label
    Public WithEvents l_m_28 As System.Windows.Forms.Label
    Public WithEvents l_m_27 As System.Windows.Forms.Label
    Public WithEvents l_m_26 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents l_m_10 As System.Windows.Forms.Label
    Public WithEvents p_peso_2 As System.Windows.Forms.Label
    Public WithEvents p_peso_3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarDXFItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TEscalaZ As System.Windows.Forms.TextBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents LNumBarra As System.Windows.Forms.Label
End Class
