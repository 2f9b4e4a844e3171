Partial Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

    Public Sub New()
        z_Situacion = Nothing
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents C_Min_C As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Friend WithEvents GrMinimosMecanicos As System.Windows.Forms.GroupBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents C_Meca As System.Windows.Forms.CheckBox
    Friend WithEvents GrMinimosGeometricos As System.Windows.Forms.GroupBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents C_Geom As System.Windows.Forms.CheckBox
    Friend WithEvents GrComprobacion As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents l_m_55 As System.Windows.Forms.Label
    Public WithEvents l_m_57 As System.Windows.Forms.Label
    Public WithEvents P_Us2 As System.Windows.Forms.Label
    Public WithEvents P_Us1 As System.Windows.Forms.Label
    Public WithEvents P_Curv As System.Windows.Forms.Label
    Public WithEvents P_Domi As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents t_nt_0 As System.Windows.Forms.TextBox
    Friend WithEvents GrCompresion As System.Windows.Forms.GroupBox
    Public WithEvents l_m_36 As System.Windows.Forms.Label
    Public WithEvents t_nt_1 As System.Windows.Forms.TextBox
    Public WithEvents l_m_39 As System.Windows.Forms.Label
    Public WithEvents l_m_37 As System.Windows.Forms.Label
    Public WithEvents l_m_56 As System.Windows.Forms.Label
    Public WithEvents l_m_54 As System.Windows.Forms.Label
    Public WithEvents l_m_16 As System.Windows.Forms.Label
    Public WithEvents l_m_14 As System.Windows.Forms.Label
    Public WithEvents P_Xfn As System.Windows.Forms.Label
    Public WithEvents P_Uc_alma As System.Windows.Forms.Label
    Public WithEvents P_Uc_ala As System.Windows.Forms.Label
    Public WithEvents P_dPrima As System.Windows.Forms.Label
    Public WithEvents P_d As System.Windows.Forms.Label
    Public WithEvents l_m_59 As System.Windows.Forms.Label
    Public WithEvents l_m_58 As System.Windows.Forms.Label
    Public WithEvents l_m_53 As System.Windows.Forms.Label
    Public WithEvents l_com As System.Windows.Forms.Label
    Public WithEvents l_m_19 As System.Windows.Forms.Label
    Public WithEvents l_m_13 As System.Windows.Forms.Label
    Public WithEvents l_m_10 As System.Windows.Forms.Label
    Public WithEvents P_As2 As System.Windows.Forms.Label
    Public WithEvents P_As1 As System.Windows.Forms.Label
    Public WithEvents P_Asmm As System.Windows.Forms.Label
    Public WithEvents P_Asmgc As System.Windows.Forms.Label
    Public WithEvents P_Asmg As System.Windows.Forms.Label
    Public WithEvents P_Mu As System.Windows.Forms.Label
    Public WithEvents p_asmax_0 As System.Windows.Forms.Label
    Public WithEvents p_AsMax_1 As System.Windows.Forms.Label
    Public WithEvents p_asfinal_0 As System.Windows.Forms.Label
    Public WithEvents p_asfinal_1 As System.Windows.Forms.Label
    Public WithEvents CoDiametroC As System.Windows.Forms.ComboBox
    Public WithEvents CoDiametroT As System.Windows.Forms.ComboBox
    Friend WithEvents PictDef As System.Windows.Forms.PictureBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents LUcAlmaUd As System.Windows.Forms.Label
    Public WithEvents LUcAlma As System.Windows.Forms.Label
    Public WithEvents LUcAla As System.Windows.Forms.Label
    Friend WithEvents PictSeccion As System.Windows.Forms.PictureBox
    Public WithEvents LUcAlaUd As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
End Class
