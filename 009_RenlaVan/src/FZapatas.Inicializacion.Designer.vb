Partial Class FZapatas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZapatas))
        Me.FrGeom = New System.Windows.Forms.GroupBox()
        Me.t_canto = New System.Windows.Forms.TextBox()
        Me.t_ancho = New System.Windows.Forms.TextBox()
        Me.t_largo = New System.Windows.Forms.TextBox()
        Me.t_a = New System.Windows.Forms.TextBox()
        Me.t_e = New System.Windows.Forms.TextBox()
        Me.t_a_pila = New System.Windows.Forms.TextBox()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_esp = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.L_DEF = New System.Windows.Forms.Label()
        Me.l_q_1 = New System.Windows.Forms.Label()
        Me.l_q_0 = New System.Windows.Forms.Label()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.O_Muro_0 = New System.Windows.Forms.RadioButton()
        Me.O_Muro_1 = New System.Windows.Forms.RadioButton()
        Me.GrAcciones = New System.Windows.Forms.GroupBox()
        Me.GrSubpresion = New System.Windows.Forms.GroupBox()
        Me.t_sd = New System.Windows.Forms.TextBox()
        Me.t_si = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrSobrecarga = New System.Windows.Forms.GroupBox()
        Me.t_qad_1 = New System.Windows.Forms.TextBox()
        Me.t_qad_0 = New System.Windows.Forms.TextBox()
        Me.t_qai_1 = New System.Windows.Forms.TextBox()
        Me.t_qi_1 = New System.Windows.Forms.TextBox()
        Me.t_qd_1 = New System.Windows.Forms.TextBox()
        Me.t_qd_0 = New System.Windows.Forms.TextBox()
        Me.t_qi_0 = New System.Windows.Forms.TextBox()
        Me.t_qai_0 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.t_q_1 = New System.Windows.Forms.TextBox()
        Me.t_n_1 = New System.Windows.Forms.TextBox()
        Me.t_m_1 = New System.Windows.Forms.TextBox()
        Me.t_m_0 = New System.Windows.Forms.TextBox()
        Me.t_n_0 = New System.Windows.Forms.TextBox()
        Me.t_q_0 = New System.Windows.Forms.TextBox()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChSubpresion = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.b_armar_1 = New System.Windows.Forms.Button()
        Me.b_armar_0 = New System.Windows.Forms.Button()
        Me.P_Mds = New System.Windows.Forms.Label()
        Me.FrGamma = New System.Windows.Forms.GroupBox()
        Me.TGamma_1 = New System.Windows.Forms.TextBox()
        Me.TGamma_0 = New System.Windows.Forms.TextBox()
        Me.Label10_5 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10_4 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.P_Mdi = New System.Windows.Forms.Label()
        Me.Label10_2 = New System.Windows.Forms.Label()
        Me.Label10_3 = New System.Windows.Forms.Label()
        Me.Label10_0 = New System.Windows.Forms.Label()
        Me.Label10_1 = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.GrPunzonamiento = New System.Windows.Forms.GroupBox()
        Me.M_Punz = New System.Windows.Forms.Label()
        Me.P_Gp = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.P_Fc = New System.Windows.Forms.Label()
        Me.P_Th = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.P_Vp = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.P_SP = New System.Windows.Forms.Label()
        Me.ChComprobarPunzonamiento = New System.Windows.Forms.CheckBox()
        Me.GrDeslizamiento = New System.Windows.Forms.GroupBox()
        Me.M_Desliz = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.T_Fi = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.P_cdsd = New System.Windows.Forms.Label()
        Me.ChComprobarDeslizamiento = New System.Windows.Forms.CheckBox()
        Me.GrVuelco = New System.Windows.Forms.GroupBox()
        Me.m_vuelco = New System.Windows.Forms.Label()
        Me.p_cdsv = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.P_Ms = New System.Windows.Forms.Label()
        Me.L_SUBPR_2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.P_Mv = New System.Windows.Forms.Label()
        Me.P_Me = New System.Windows.Forms.Label()
        Me.L_SUBPR_1 = New System.Windows.Forms.Label()
        Me.P_Subpr = New System.Windows.Forms.Label()
        Me.L_SUBPR_0 = New System.Windows.Forms.Label()
        Me.p_eb_0 = New System.Windows.Forms.Label()
        Me.l_m_24 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.p_sfh = New System.Windows.Forms.Label()
        Me.p_sfv = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.l_m_23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.l_m_22 = New System.Windows.Forms.Label()
        Me.p_eo = New System.Windows.Forms.Label()
        Me.p_eb_1 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.P_PP = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.l_m_21 = New System.Windows.Forms.Label()
        Me.l_m_17 = New System.Windows.Forms.Label()
        Me.l_m_19 = New System.Windows.Forms.Label()
        Me.GrTensiones = New System.Windows.Forms.GroupBox()
        Me.l_m_18 = New System.Windows.Forms.Label()
        Me.l_m_28 = New System.Windows.Forms.Label()
        Me.l_m_30 = New System.Windows.Forms.Label()
        Me.P_Tb = New System.Windows.Forms.Label()
        Me.P_Ta = New System.Windows.Forms.Label()
        Me.P_Tipo = New System.Windows.Forms.Label()
        Me.p_tm = New System.Windows.Forms.Label()
        Me.l_m_15 = New System.Windows.Forms.Label()
        Me.l_m_25 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.ChComprobarVuelco = New System.Windows.Forms.CheckBox()
        Me.FrOtros = New System.Windows.Forms.GroupBox()
        Me.BKah = New System.Windows.Forms.Button()
        Me.t_kah = New System.Windows.Forms.TextBox()
        Me.t_densidad = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.SepararCargasPermanenteVariableMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargasEnToneladasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMeuItem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ImprimirDatosYResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirDiagramaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelZapata = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Mano = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Centrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ImprimirDiagrama = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_DiagramaImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_DiagramaVistaPrevia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_DiagramaImpresora = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CopiarDibujo = New System.Windows.Forms.ToolStripButton()
        Me.P_I = New System.Windows.Forms.PictureBox()
        Me.FrGeom.SuspendLayout()
        Me.FrTipo.SuspendLayout()
        Me.GrAcciones.SuspendLayout()
        Me.GrSubpresion.SuspendLayout()
        Me.GrSobrecarga.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.FrGamma.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.GrPunzonamiento.SuspendLayout()
        Me.GrDeslizamiento.SuspendLayout()
        Me.GrVuelco.SuspendLayout()
        Me.GrTensiones.SuspendLayout()
        Me.FrOtros.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelZapata.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrGeom
        '
        Me.FrGeom.BackColor = System.Drawing.SystemColors.Control
        Me.FrGeom.Controls.Add(Me.t_canto)
        Me.FrGeom.Controls.Add(Me.t_ancho)
        Me.FrGeom.Controls.Add(Me.t_largo)
        Me.FrGeom.Controls.Add(Me.t_a)
        Me.FrGeom.Controls.Add(Me.t_e)
        Me.FrGeom.Controls.Add(Me.t_a_pila)
        Me.FrGeom.Controls.Add(Me.l_m_1)
        Me.FrGeom.Controls.Add(Me.l_m_0)
        Me.FrGeom.Controls.Add(Me.l_alto)
        Me.FrGeom.Controls.Add(Me.l_ancho)
        Me.FrGeom.Controls.Add(Me.l_m_2)
        Me.FrGeom.Controls.Add(Me.Label1)
        Me.FrGeom.Controls.Add(Me.l_esp)
        Me.FrGeom.Controls.Add(Me.l_m_9)
        Me.FrGeom.Controls.Add(Me.Label5)
        Me.FrGeom.Controls.Add(Me.l_m_6)
        Me.FrGeom.Controls.Add(Me.L_DEF)
        Me.FrGeom.Controls.Add(Me.l_q_1)
        Me.FrGeom.Controls.Add(Me.l_q_0)
        Me.FrGeom.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrGeom.Location = New System.Drawing.Point(8, 75)
        Me.FrGeom.Name = "FrGeom"
        Me.FrGeom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGeom.Size = New System.Drawing.Size(165, 157)
        Me.FrGeom.TabIndex = 5
        Me.FrGeom.TabStop = False
        Me.FrGeom.Text = "&Definición"
        '
        't_canto
        '
        Me.t_canto.AcceptsReturn = True
        Me.t_canto.BackColor = System.Drawing.Color.White
        Me.t_canto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_canto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_canto.Location = New System.Drawing.Point(80, 53)
        Me.t_canto.MaxLength = 0
        Me.t_canto.Name = "t_canto"
        Me.t_canto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_canto.Size = New System.Drawing.Size(45, 20)
        Me.t_canto.TabIndex = 11
        '
        't_ancho
        '
        Me.t_ancho.AcceptsReturn = True
        Me.t_ancho.BackColor = System.Drawing.Color.White
        Me.t_ancho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ancho.Location = New System.Drawing.Point(80, 13)
        Me.t_ancho.MaxLength = 0
        Me.t_ancho.Name = "t_ancho"
        Me.t_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ancho.Size = New System.Drawing.Size(45, 20)
        Me.t_ancho.TabIndex = 5
        '
        't_largo
        '
        Me.t_largo.AcceptsReturn = True
        Me.t_largo.BackColor = System.Drawing.Color.White
        Me.t_largo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_largo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_largo.Location = New System.Drawing.Point(80, 33)
        Me.t_largo.MaxLength = 0
        Me.t_largo.Name = "t_largo"
        Me.t_largo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_largo.Size = New System.Drawing.Size(45, 20)
        Me.t_largo.TabIndex = 8
        '
        't_a
        '
        Me.t_a.AcceptsReturn = True
        Me.t_a.BackColor = System.Drawing.Color.White
        Me.t_a.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_a.Location = New System.Drawing.Point(80, 73)
        Me.t_a.MaxLength = 0
        Me.t_a.Name = "t_a"
        Me.t_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_a.Size = New System.Drawing.Size(45, 20)
        Me.t_a.TabIndex = 14
        '
        't_e
        '
        Me.t_e.AcceptsReturn = True
        Me.t_e.BackColor = System.Drawing.Color.White
        Me.t_e.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_e.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_e.Location = New System.Drawing.Point(80, 113)
        Me.t_e.MaxLength = 0
        Me.t_e.Name = "t_e"
        Me.t_e.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_e.Size = New System.Drawing.Size(45, 20)
        Me.t_e.TabIndex = 20
        Me.t_e.Text = "0"
        Me.t_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_a_pila
        '
        Me.t_a_pila.AcceptsReturn = True
        Me.t_a_pila.BackColor = System.Drawing.Color.White
        Me.t_a_pila.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_a_pila.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_a_pila.Location = New System.Drawing.Point(80, 93)
        Me.t_a_pila.MaxLength = 0
        Me.t_a_pila.Name = "t_a_pila"
        Me.t_a_pila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_a_pila.Size = New System.Drawing.Size(45, 20)
        Me.t_a_pila.TabIndex = 17
        Me.t_a_pila.Visible = False
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(128, 53)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 12
        Me.l_m_1.Text = "m"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(128, 13)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 6
        Me.l_m_0.Text = "m"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(8, 56)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(35, 13)
        Me.l_alto.TabIndex = 10
        Me.l_alto.Text = "Canto"
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.SystemColors.Control
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(8, 16)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(38, 13)
        Me.l_ancho.TabIndex = 4
        Me.l_ancho.Text = "Ancho"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(128, 33)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(15, 13)
        Me.l_m_2.TabIndex = 9
        Me.l_m_2.Text = "m"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Largo"
        '
        'l_esp
        '
        Me.l_esp.AutoSize = True
        Me.l_esp.BackColor = System.Drawing.SystemColors.Control
        Me.l_esp.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_esp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_esp.Location = New System.Drawing.Point(8, 76)
        Me.l_esp.Name = "l_esp"
        Me.l_esp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_esp.Size = New System.Drawing.Size(51, 13)
        Me.l_esp.TabIndex = 13
        Me.l_esp.Text = "Esp.muro"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(128, 73)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(15, 13)
        Me.l_m_9.TabIndex = 15
        Me.l_m_9.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(8, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Excentric."
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = True
        Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(128, 117)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(15, 13)
        Me.l_m_6.TabIndex = 21
        Me.l_m_6.Text = "m"
        '
        'L_DEF
        '
        Me.L_DEF.BackColor = System.Drawing.SystemColors.Control
        Me.L_DEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_DEF.ForeColor = System.Drawing.Color.Black
        Me.L_DEF.Location = New System.Drawing.Point(24, 135)
        Me.L_DEF.Name = "L_DEF"
        Me.L_DEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_DEF.Size = New System.Drawing.Size(117, 17)
        Me.L_DEF.TabIndex = 22
        Me.L_DEF.Text = "---"
        Me.L_DEF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_q_1
        '
        Me.l_q_1.AutoSize = True
        Me.l_q_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_q_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_q_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_q_1.Location = New System.Drawing.Point(128, 93)
        Me.l_q_1.Name = "l_q_1"
        Me.l_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_q_1.Size = New System.Drawing.Size(15, 13)
        Me.l_q_1.TabIndex = 18
        Me.l_q_1.Text = "m"
        Me.l_q_1.Visible = False
        '
        'l_q_0
        '
        Me.l_q_0.AutoSize = True
        Me.l_q_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_q_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_q_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_q_0.Location = New System.Drawing.Point(8, 96)
        Me.l_q_0.Name = "l_q_0"
        Me.l_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_q_0.Size = New System.Drawing.Size(57, 13)
        Me.l_q_0.TabIndex = 16
        Me.l_q_0.Text = "Ancho pila"
        Me.l_q_0.Visible = False
        '
        'FrTipo
        '
        Me.FrTipo.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipo.Controls.Add(Me.O_Muro_0)
        Me.FrTipo.Controls.Add(Me.O_Muro_1)
        Me.FrTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipo.Location = New System.Drawing.Point(8, 35)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(165, 37)
        Me.FrTipo.TabIndex = 4
        Me.FrTipo.TabStop = False
        Me.FrTipo.Text = "&Tipo"
        '
        'O_Muro_0
        '
        Me.O_Muro_0.AutoSize = True
        Me.O_Muro_0.BackColor = System.Drawing.SystemColors.Control
        Me.O_Muro_0.Checked = True
        Me.O_Muro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_Muro_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_Muro_0.Location = New System.Drawing.Point(40, 16)
        Me.O_Muro_0.Name = "O_Muro_0"
        Me.O_Muro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_Muro_0.Size = New System.Drawing.Size(49, 17)
        Me.O_Muro_0.TabIndex = 1
        Me.O_Muro_0.TabStop = True
        Me.O_Muro_0.Text = "Muro"
        Me.O_Muro_0.UseVisualStyleBackColor = False
        '
        'O_Muro_1
        '
        Me.O_Muro_1.AutoSize = True
        Me.O_Muro_1.BackColor = System.Drawing.SystemColors.Control
        Me.O_Muro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_Muro_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_Muro_1.Location = New System.Drawing.Point(98, 16)
        Me.O_Muro_1.Name = "O_Muro_1"
        Me.O_Muro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_Muro_1.Size = New System.Drawing.Size(45, 17)
        Me.O_Muro_1.TabIndex = 2
        Me.O_Muro_1.TabStop = True
        Me.O_Muro_1.Text = "Pilar"
        Me.O_Muro_1.UseVisualStyleBackColor = False
        '
        'GrAcciones
        '
        Me.GrAcciones.Controls.Add(Me.GrSubpresion)
        Me.GrAcciones.Controls.Add(Me.GrSobrecarga)
        Me.GrAcciones.Controls.Add(Me.Image1)
        Me.GrAcciones.Controls.Add(Me.t_q_1)
        Me.GrAcciones.Controls.Add(Me.t_n_1)
        Me.GrAcciones.Controls.Add(Me.t_m_1)
        Me.GrAcciones.Controls.Add(Me.t_m_0)
        Me.GrAcciones.Controls.Add(Me.t_n_0)
        Me.GrAcciones.Controls.Add(Me.t_q_0)
        Me.GrAcciones.Controls.Add(Me.l_m_5)
        Me.GrAcciones.Controls.Add(Me.l_m_4)
        Me.GrAcciones.Controls.Add(Me.Label4)
        Me.GrAcciones.Controls.Add(Me.Label3)
        Me.GrAcciones.Controls.Add(Me.l_m_3)
        Me.GrAcciones.Controls.Add(Me.Label2)
        Me.GrAcciones.Controls.Add(Me.ChSubpresion)
        Me.GrAcciones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrAcciones.Location = New System.Drawing.Point(178, 35)
        Me.GrAcciones.Name = "GrAcciones"
        Me.GrAcciones.Size = New System.Drawing.Size(236, 264)
        Me.GrAcciones.TabIndex = 151
        Me.GrAcciones.TabStop = False
        Me.GrAcciones.Text = "&Accion SOBRE zapata (perman//variable)"
        '
        'GrSubpresion
        '
        Me.GrSubpresion.Controls.Add(Me.t_sd)
        Me.GrSubpresion.Controls.Add(Me.t_si)
        Me.GrSubpresion.Controls.Add(Me.Label20)
        Me.GrSubpresion.Controls.Add(Me.Label19)
        Me.GrSubpresion.Location = New System.Drawing.Point(4, 208)
        Me.GrSubpresion.Name = "GrSubpresion"
        Me.GrSubpresion.Size = New System.Drawing.Size(224, 52)
        Me.GrSubpresion.TabIndex = 56
        Me.GrSubpresion.TabStop = False
        Me.GrSubpresion.Text = "Subpresión (T/m²)"
        Me.GrSubpresion.Visible = False
        '
        't_sd
        '
        Me.t_sd.AcceptsReturn = True
        Me.t_sd.BackColor = System.Drawing.Color.White
        Me.t_sd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_sd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_sd.Location = New System.Drawing.Point(156, 20)
        Me.t_sd.MaxLength = 0
        Me.t_sd.Name = "t_sd"
        Me.t_sd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_sd.Size = New System.Drawing.Size(44, 20)
        Me.t_sd.TabIndex = 59
        Me.t_sd.Text = "0"
        Me.t_sd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_si
        '
        Me.t_si.AcceptsReturn = True
        Me.t_si.BackColor = System.Drawing.Color.White
        Me.t_si.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_si.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_si.Location = New System.Drawing.Point(52, 20)
        Me.t_si.MaxLength = 0
        Me.t_si.Name = "t_si"
        Me.t_si.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_si.Size = New System.Drawing.Size(40, 20)
        Me.t_si.TabIndex = 57
        Me.t_si.Text = "0"
        Me.t_si.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(12, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "S izda"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(108, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "S dcha"
        '
        'GrSobrecarga
        '
        Me.GrSobrecarga.Controls.Add(Me.t_qad_1)
        Me.GrSobrecarga.Controls.Add(Me.t_qad_0)
        Me.GrSobrecarga.Controls.Add(Me.t_qai_1)
        Me.GrSobrecarga.Controls.Add(Me.t_qi_1)
        Me.GrSobrecarga.Controls.Add(Me.t_qd_1)
        Me.GrSobrecarga.Controls.Add(Me.t_qd_0)
        Me.GrSobrecarga.Controls.Add(Me.t_qi_0)
        Me.GrSobrecarga.Controls.Add(Me.t_qai_0)
        Me.GrSobrecarga.Controls.Add(Me.Label13)
        Me.GrSobrecarga.Controls.Add(Me.Label7)
        Me.GrSobrecarga.Controls.Add(Me.Label17)
        Me.GrSobrecarga.Controls.Add(Me.Label6)
        Me.GrSobrecarga.Controls.Add(Me.Label14)
        Me.GrSobrecarga.Location = New System.Drawing.Point(4, 96)
        Me.GrSobrecarga.Name = "GrSobrecarga"
        Me.GrSobrecarga.Size = New System.Drawing.Size(224, 84)
        Me.GrSobrecarga.TabIndex = 54
        Me.GrSobrecarga.TabStop = False
        Me.GrSobrecarga.Text = " Sobrecargas derecha (T/m²)"
        '
        't_qad_1
        '
        Me.t_qad_1.AcceptsReturn = True
        Me.t_qad_1.BackColor = System.Drawing.Color.White
        Me.t_qad_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qad_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qad_1.Location = New System.Drawing.Point(169, 20)
        Me.t_qad_1.MaxLength = 0
        Me.t_qad_1.Name = "t_qad_1"
        Me.t_qad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qad_1.Size = New System.Drawing.Size(28, 20)
        Me.t_qad_1.TabIndex = 63
        Me.t_qad_1.Text = "0"
        Me.t_qad_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qad_0
        '
        Me.t_qad_0.AcceptsReturn = True
        Me.t_qad_0.BackColor = System.Drawing.Color.White
        Me.t_qad_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qad_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qad_0.Location = New System.Drawing.Point(140, 20)
        Me.t_qad_0.MaxLength = 0
        Me.t_qad_0.Name = "t_qad_0"
        Me.t_qad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qad_0.Size = New System.Drawing.Size(28, 20)
        Me.t_qad_0.TabIndex = 62
        Me.t_qad_0.Text = "0"
        Me.t_qad_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qai_1
        '
        Me.t_qai_1.AcceptsReturn = True
        Me.t_qai_1.BackColor = System.Drawing.Color.White
        Me.t_qai_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qai_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qai_1.Location = New System.Drawing.Point(169, 60)
        Me.t_qai_1.MaxLength = 0
        Me.t_qai_1.Name = "t_qai_1"
        Me.t_qai_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qai_1.Size = New System.Drawing.Size(28, 20)
        Me.t_qai_1.TabIndex = 61
        Me.t_qai_1.Text = "0"
        Me.t_qai_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qi_1
        '
        Me.t_qi_1.AcceptsReturn = True
        Me.t_qi_1.BackColor = System.Drawing.Color.White
        Me.t_qi_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qi_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qi_1.Location = New System.Drawing.Point(69, 60)
        Me.t_qi_1.MaxLength = 0
        Me.t_qi_1.Name = "t_qi_1"
        Me.t_qi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qi_1.Size = New System.Drawing.Size(28, 20)
        Me.t_qi_1.TabIndex = 58
        Me.t_qi_1.Text = "0"
        Me.t_qi_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qd_1
        '
        Me.t_qd_1.AcceptsReturn = True
        Me.t_qd_1.BackColor = System.Drawing.Color.White
        Me.t_qd_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qd_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qd_1.Location = New System.Drawing.Point(69, 20)
        Me.t_qd_1.MaxLength = 0
        Me.t_qd_1.Name = "t_qd_1"
        Me.t_qd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qd_1.Size = New System.Drawing.Size(28, 20)
        Me.t_qd_1.TabIndex = 53
        Me.t_qd_1.Text = "0"
        Me.t_qd_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qd_0
        '
        Me.t_qd_0.AcceptsReturn = True
        Me.t_qd_0.BackColor = System.Drawing.Color.White
        Me.t_qd_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qd_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qd_0.Location = New System.Drawing.Point(40, 20)
        Me.t_qd_0.MaxLength = 0
        Me.t_qd_0.Name = "t_qd_0"
        Me.t_qd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qd_0.Size = New System.Drawing.Size(28, 20)
        Me.t_qd_0.TabIndex = 52
        Me.t_qd_0.Text = "0"
        Me.t_qd_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qi_0
        '
        Me.t_qi_0.AcceptsReturn = True
        Me.t_qi_0.BackColor = System.Drawing.Color.White
        Me.t_qi_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qi_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qi_0.Location = New System.Drawing.Point(40, 60)
        Me.t_qi_0.MaxLength = 0
        Me.t_qi_0.Name = "t_qi_0"
        Me.t_qi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qi_0.Size = New System.Drawing.Size(28, 20)
        Me.t_qi_0.TabIndex = 57
        Me.t_qi_0.Text = "0"
        Me.t_qi_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_qai_0
        '
        Me.t_qai_0.AcceptsReturn = True
        Me.t_qai_0.BackColor = System.Drawing.Color.White
        Me.t_qai_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qai_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qai_0.Location = New System.Drawing.Point(140, 60)
        Me.t_qai_0.MaxLength = 0
        Me.t_qai_0.Name = "t_qai_0"
        Me.t_qai_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qai_0.Size = New System.Drawing.Size(28, 20)
        Me.t_qai_0.TabIndex = 60
        Me.t_qai_0.Text = "0"
        Me.t_qai_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(100, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Líquido:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(1, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Tierras"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(4, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(161, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Sobrecargas izquierda: (T/m²)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(1, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Tierras"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(100, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Líquido:"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(172, 36)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 53
        Me.Image1.TabStop = False
        '
        't_q_1
        '
        Me.t_q_1.AcceptsReturn = True
        Me.t_q_1.BackColor = System.Drawing.Color.White
        Me.t_q_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_q_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_q_1.Location = New System.Drawing.Point(78, 55)
        Me.t_q_1.MaxLength = 0
        Me.t_q_1.Name = "t_q_1"
        Me.t_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_q_1.Size = New System.Drawing.Size(41, 20)
        Me.t_q_1.TabIndex = 42
        '
        't_n_1
        '
        Me.t_n_1.AcceptsReturn = True
        Me.t_n_1.BackColor = System.Drawing.Color.White
        Me.t_n_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_n_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_n_1.Location = New System.Drawing.Point(78, 34)
        Me.t_n_1.MaxLength = 0
        Me.t_n_1.Name = "t_n_1"
        Me.t_n_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_n_1.Size = New System.Drawing.Size(41, 20)
        Me.t_n_1.TabIndex = 38
        '
        't_m_1
        '
        Me.t_m_1.AcceptsReturn = True
        Me.t_m_1.BackColor = System.Drawing.Color.White
        Me.t_m_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_m_1.Location = New System.Drawing.Point(78, 76)
        Me.t_m_1.MaxLength = 0
        Me.t_m_1.Name = "t_m_1"
        Me.t_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_m_1.Size = New System.Drawing.Size(41, 20)
        Me.t_m_1.TabIndex = 46
        '
        't_m_0
        '
        Me.t_m_0.AcceptsReturn = True
        Me.t_m_0.BackColor = System.Drawing.Color.White
        Me.t_m_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_m_0.Location = New System.Drawing.Point(36, 76)
        Me.t_m_0.MaxLength = 0
        Me.t_m_0.Name = "t_m_0"
        Me.t_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_m_0.Size = New System.Drawing.Size(41, 20)
        Me.t_m_0.TabIndex = 45
        '
        't_n_0
        '
        Me.t_n_0.AcceptsReturn = True
        Me.t_n_0.BackColor = System.Drawing.Color.White
        Me.t_n_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_n_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_n_0.Location = New System.Drawing.Point(36, 34)
        Me.t_n_0.MaxLength = 0
        Me.t_n_0.Name = "t_n_0"
        Me.t_n_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_n_0.Size = New System.Drawing.Size(41, 20)
        Me.t_n_0.TabIndex = 37
        '
        't_q_0
        '
        Me.t_q_0.AcceptsReturn = True
        Me.t_q_0.BackColor = System.Drawing.Color.White
        Me.t_q_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_q_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_q_0.Location = New System.Drawing.Point(36, 55)
        Me.t_q_0.MaxLength = 0
        Me.t_q_0.Name = "t_q_0"
        Me.t_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_q_0.Size = New System.Drawing.Size(41, 20)
        Me.t_q_0.TabIndex = 41
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(120, 79)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(22, 13)
        Me.l_m_5.TabIndex = 47
        Me.l_m_5.Text = "mT"
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(120, 37)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(14, 13)
        Me.l_m_4.TabIndex = 39
        Me.l_m_4.Text = "T"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "M="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(9, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "N="
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(120, 58)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(14, 13)
        Me.l_m_3.TabIndex = 43
        Me.l_m_3.Text = "T"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(9, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Q="
        '
        'ChSubpresion
        '
        Me.ChSubpresion.AutoSize = True
        Me.ChSubpresion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSubpresion.Location = New System.Drawing.Point(8, 188)
        Me.ChSubpresion.Name = "ChSubpresion"
        Me.ChSubpresion.Size = New System.Drawing.Size(79, 17)
        Me.ChSubpresion.TabIndex = 152
        Me.ChSubpresion.Text = "Subpresion"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.b_armar_1)
        Me.Frame1.Controls.Add(Me.b_armar_0)
        Me.Frame1.Controls.Add(Me.P_Mds)
        Me.Frame1.Controls.Add(Me.FrGamma)
        Me.Frame1.Controls.Add(Me.P_Mdi)
        Me.Frame1.Controls.Add(Me.Label10_2)
        Me.Frame1.Controls.Add(Me.Label10_3)
        Me.Frame1.Controls.Add(Me.Label10_0)
        Me.Frame1.Controls.Add(Me.Label10_1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(572, 127)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(188, 127)
        Me.Frame1.TabIndex = 152
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Armado de zapata"
        '
        'b_armar_1
        '
        Me.b_armar_1.BackColor = System.Drawing.SystemColors.Control
        Me.b_armar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_armar_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_armar_1.Location = New System.Drawing.Point(134, 94)
        Me.b_armar_1.Name = "b_armar_1"
        Me.b_armar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_armar_1.Size = New System.Drawing.Size(48, 25)
        Me.b_armar_1.TabIndex = 83
        Me.b_armar_1.Text = "Ar&mar"
        Me.b_armar_1.UseVisualStyleBackColor = False
        '
        'b_armar_0
        '
        Me.b_armar_0.BackColor = System.Drawing.SystemColors.Control
        Me.b_armar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_armar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_armar_0.Location = New System.Drawing.Point(134, 66)
        Me.b_armar_0.Name = "b_armar_0"
        Me.b_armar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_armar_0.Size = New System.Drawing.Size(48, 25)
        Me.b_armar_0.TabIndex = 79
        Me.b_armar_0.Text = "&Armar"
        Me.b_armar_0.UseVisualStyleBackColor = False
        '
        'P_Mds
        '
        Me.P_Mds.BackColor = System.Drawing.SystemColors.Control
        Me.P_Mds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Mds.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Mds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Mds.Location = New System.Drawing.Point(48, 94)
        Me.P_Mds.Name = "P_Mds"
        Me.P_Mds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Mds.Size = New System.Drawing.Size(53, 21)
        Me.P_Mds.TabIndex = 81
        Me.P_Mds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrGamma
        '
        Me.FrGamma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FrGamma.BackColor = System.Drawing.SystemColors.Control
        Me.FrGamma.Controls.Add(Me.TGamma_1)
        Me.FrGamma.Controls.Add(Me.TGamma_0)
        Me.FrGamma.Controls.Add(Me.Label10_5)
        Me.FrGamma.Controls.Add(Me.Label25)
        Me.FrGamma.Controls.Add(Me.Label10_4)
        Me.FrGamma.Controls.Add(Me.Label24)
        Me.FrGamma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrGamma.Location = New System.Drawing.Point(5, 14)
        Me.FrGamma.Name = "FrGamma"
        Me.FrGamma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGamma.Size = New System.Drawing.Size(177, 42)
        Me.FrGamma.TabIndex = 154
        Me.FrGamma.TabStop = False
        Me.FrGamma.Text = "Coeficientes de mayoración"
        '
        'TGamma_1
        '
        Me.TGamma_1.AcceptsReturn = True
        Me.TGamma_1.BackColor = System.Drawing.SystemColors.Window
        Me.TGamma_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGamma_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGamma_1.Location = New System.Drawing.Point(122, 16)
        Me.TGamma_1.MaxLength = 0
        Me.TGamma_1.Name = "TGamma_1"
        Me.TGamma_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGamma_1.Size = New System.Drawing.Size(37, 20)
        Me.TGamma_1.TabIndex = 70
        '
        'TGamma_0
        '
        Me.TGamma_0.AcceptsReturn = True
        Me.TGamma_0.BackColor = System.Drawing.SystemColors.Window
        Me.TGamma_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGamma_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGamma_0.Location = New System.Drawing.Point(28, 16)
        Me.TGamma_0.MaxLength = 0
        Me.TGamma_0.Name = "TGamma_0"
        Me.TGamma_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGamma_0.Size = New System.Drawing.Size(37, 20)
        Me.TGamma_0.TabIndex = 68
        '
        'Label10_5
        '
        Me.Label10_5.AutoSize = True
        Me.Label10_5.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_5.Location = New System.Drawing.Point(102, 23)
        Me.Label10_5.Name = "Label10_5"
        Me.Label10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_5.Size = New System.Drawing.Size(15, 13)
        Me.Label10_5.TabIndex = 158
        Me.Label10_5.Text = "Q"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(90, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(15, 16)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "g"
        '
        'Label10_4
        '
        Me.Label10_4.AutoSize = True
        Me.Label10_4.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_4.Location = New System.Drawing.Point(13, 20)
        Me.Label10_4.Name = "Label10_4"
        Me.Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_4.Size = New System.Drawing.Size(15, 13)
        Me.Label10_4.TabIndex = 67
        Me.Label10_4.Text = "G"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(4, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(15, 16)
        Me.Label24.TabIndex = 157
        Me.Label24.Text = "g"
        '
        'P_Mdi
        '
        Me.P_Mdi.BackColor = System.Drawing.SystemColors.Control
        Me.P_Mdi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Mdi.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Mdi.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Mdi.Location = New System.Drawing.Point(48, 66)
        Me.P_Mdi.Name = "P_Mdi"
        Me.P_Mdi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Mdi.Size = New System.Drawing.Size(53, 21)
        Me.P_Mdi.TabIndex = 77
        Me.P_Mdi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10_2
        '
        Me.Label10_2.AutoSize = True
        Me.Label10_2.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_2.Location = New System.Drawing.Point(100, 98)
        Me.Label10_2.Name = "Label10_2"
        Me.Label10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_2.Size = New System.Drawing.Size(22, 13)
        Me.Label10_2.TabIndex = 82
        Me.Label10_2.Text = "mT"
        '
        'Label10_3
        '
        Me.Label10_3.AutoSize = True
        Me.Label10_3.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_3.Location = New System.Drawing.Point(2, 98)
        Me.Label10_3.Name = "Label10_3"
        Me.Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_3.Size = New System.Drawing.Size(48, 13)
        Me.Label10_3.TabIndex = 80
        Me.Label10_3.Text = "Md (sup)"
        '
        'Label10_0
        '
        Me.Label10_0.AutoSize = True
        Me.Label10_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_0.Location = New System.Drawing.Point(2, 70)
        Me.Label10_0.Name = "Label10_0"
        Me.Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_0.Size = New System.Drawing.Size(42, 13)
        Me.Label10_0.TabIndex = 76
        Me.Label10_0.Text = "Md (inf)"
        '
        'Label10_1
        '
        Me.Label10_1.AutoSize = True
        Me.Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me.Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_1.Location = New System.Drawing.Point(100, 70)
        Me.Label10_1.Name = "Label10_1"
        Me.Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_1.Size = New System.Drawing.Size(22, 13)
        Me.Label10_1.TabIndex = 78
        Me.Label10_1.Text = "mT"
        '
        'GrResultados
        '
        Me.GrResultados.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrResultados.Controls.Add(Me.GrPunzonamiento)
        Me.GrResultados.Controls.Add(Me.ChComprobarPunzonamiento)
        Me.GrResultados.Controls.Add(Me.GrDeslizamiento)
        Me.GrResultados.Controls.Add(Me.ChComprobarDeslizamiento)
        Me.GrResultados.Controls.Add(Me.GrVuelco)
        Me.GrResultados.Controls.Add(Me.L_SUBPR_1)
        Me.GrResultados.Controls.Add(Me.P_Subpr)
        Me.GrResultados.Controls.Add(Me.L_SUBPR_0)
        Me.GrResultados.Controls.Add(Me.Frame1)
        Me.GrResultados.Controls.Add(Me.p_eb_0)
        Me.GrResultados.Controls.Add(Me.l_m_24)
        Me.GrResultados.Controls.Add(Me.l_m_7)
        Me.GrResultados.Controls.Add(Me.p_sfh)
        Me.GrResultados.Controls.Add(Me.p_sfv)
        Me.GrResultados.Controls.Add(Me.Label22)
        Me.GrResultados.Controls.Add(Me.l_m_23)
        Me.GrResultados.Controls.Add(Me.Label21)
        Me.GrResultados.Controls.Add(Me.l_m_22)
        Me.GrResultados.Controls.Add(Me.p_eo)
        Me.GrResultados.Controls.Add(Me.p_eb_1)
        Me.GrResultados.Controls.Add(Me.l_m_14)
        Me.GrResultados.Controls.Add(Me.P_PP)
        Me.GrResultados.Controls.Add(Me.l_m_10)
        Me.GrResultados.Controls.Add(Me.l_m_20)
        Me.GrResultados.Controls.Add(Me.l_m_21)
        Me.GrResultados.Controls.Add(Me.l_m_17)
        Me.GrResultados.Controls.Add(Me.l_m_19)
        Me.GrResultados.Controls.Add(Me.GrTensiones)
        Me.GrResultados.Controls.Add(Me.ChComprobarVuelco)
        Me.GrResultados.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrResultados.Location = New System.Drawing.Point(8, 305)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(771, 259)
        Me.GrResultados.TabIndex = 153
        Me.GrResultados.TabStop = False
        Me.GrResultados.Text = "Resultados"
        '
        'GrPunzonamiento
        '
        Me.GrPunzonamiento.Controls.Add(Me.M_Punz)
        Me.GrPunzonamiento.Controls.Add(Me.P_Gp)
        Me.GrPunzonamiento.Controls.Add(Me.Label23)
        Me.GrPunzonamiento.Controls.Add(Me.P_Fc)
        Me.GrPunzonamiento.Controls.Add(Me.P_Th)
        Me.GrPunzonamiento.Controls.Add(Me.l_m_16)
        Me.GrPunzonamiento.Controls.Add(Me.l_m_13)
        Me.GrPunzonamiento.Controls.Add(Me.P_Vp)
        Me.GrPunzonamiento.Controls.Add(Me.l_m_12)
        Me.GrPunzonamiento.Controls.Add(Me.l_m_11)
        Me.GrPunzonamiento.Controls.Add(Me.P_SP)
        Me.GrPunzonamiento.Location = New System.Drawing.Point(365, 145)
        Me.GrPunzonamiento.Name = "GrPunzonamiento"
        Me.GrPunzonamiento.Size = New System.Drawing.Size(202, 80)
        Me.GrPunzonamiento.TabIndex = 180
        Me.GrPunzonamiento.TabStop = False
        '
        'M_Punz
        '
        Me.M_Punz.BackColor = System.Drawing.SystemColors.Control
        Me.M_Punz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.M_Punz.Cursor = System.Windows.Forms.Cursors.Default
        Me.M_Punz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.M_Punz.Location = New System.Drawing.Point(108, 60)
        Me.M_Punz.Name = "M_Punz"
        Me.M_Punz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.M_Punz.Size = New System.Drawing.Size(52, 17)
        Me.M_Punz.TabIndex = 196
        Me.M_Punz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Gp
        '
        Me.P_Gp.BackColor = System.Drawing.SystemColors.Control
        Me.P_Gp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Gp.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Gp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Gp.Location = New System.Drawing.Point(48, 60)
        Me.P_Gp.Name = "P_Gp"
        Me.P_Gp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Gp.Size = New System.Drawing.Size(52, 17)
        Me.P_Gp.TabIndex = 195
        Me.P_Gp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(4, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 194
        Me.Label23.Text = "C.d.s.="
        '
        'P_Fc
        '
        Me.P_Fc.BackColor = System.Drawing.SystemColors.Control
        Me.P_Fc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fc.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Fc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Fc.Location = New System.Drawing.Point(144, 32)
        Me.P_Fc.Name = "P_Fc"
        Me.P_Fc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Fc.Size = New System.Drawing.Size(52, 17)
        Me.P_Fc.TabIndex = 193
        Me.P_Fc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Th
        '
        Me.P_Th.BackColor = System.Drawing.SystemColors.Control
        Me.P_Th.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Th.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Th.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Th.Location = New System.Drawing.Point(144, 12)
        Me.P_Th.Name = "P_Th"
        Me.P_Th.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Th.Size = New System.Drawing.Size(52, 17)
        Me.P_Th.TabIndex = 192
        Me.P_Th.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = True
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(104, 32)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(38, 13)
        Me.l_m_16.TabIndex = 191
        Me.l_m_16.Text = "2*fcv="
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(104, 12)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(41, 13)
        Me.l_m_13.TabIndex = 190
        Me.l_m_13.Text = "Tao.h="
        '
        'P_Vp
        '
        Me.P_Vp.BackColor = System.Drawing.SystemColors.Control
        Me.P_Vp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Vp.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Vp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Vp.Location = New System.Drawing.Point(48, 32)
        Me.P_Vp.Name = "P_Vp"
        Me.P_Vp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Vp.Size = New System.Drawing.Size(52, 17)
        Me.P_Vp.TabIndex = 189
        Me.P_Vp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(8, 32)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(43, 13)
        Me.l_m_12.TabIndex = 188
        Me.l_m_12.Text = "Vpunz="
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(8, 12)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(26, 13)
        Me.l_m_11.TabIndex = 187
        Me.l_m_11.Text = "Sp="
        '
        'P_SP
        '
        Me.P_SP.BackColor = System.Drawing.SystemColors.Control
        Me.P_SP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_SP.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_SP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_SP.Location = New System.Drawing.Point(48, 12)
        Me.P_SP.Name = "P_SP"
        Me.P_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_SP.Size = New System.Drawing.Size(52, 17)
        Me.P_SP.TabIndex = 173
        Me.P_SP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChComprobarPunzonamiento
        '
        Me.ChComprobarPunzonamiento.AutoSize = True
        Me.ChComprobarPunzonamiento.Checked = True
        Me.ChComprobarPunzonamiento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChComprobarPunzonamiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarPunzonamiento.Location = New System.Drawing.Point(368, 127)
        Me.ChComprobarPunzonamiento.Name = "ChComprobarPunzonamiento"
        Me.ChComprobarPunzonamiento.Size = New System.Drawing.Size(152, 17)
        Me.ChComprobarPunzonamiento.TabIndex = 179
        Me.ChComprobarPunzonamiento.Text = "Comprobar punzonamiento"
        '
        'GrDeslizamiento
        '
        Me.GrDeslizamiento.Controls.Add(Me.M_Desliz)
        Me.GrDeslizamiento.Controls.Add(Me.Label8)
        Me.GrDeslizamiento.Controls.Add(Me.T_Fi)
        Me.GrDeslizamiento.Controls.Add(Me.Label9)
        Me.GrDeslizamiento.Controls.Add(Me.P_cdsd)
        Me.GrDeslizamiento.Location = New System.Drawing.Point(171, 145)
        Me.GrDeslizamiento.Name = "GrDeslizamiento"
        Me.GrDeslizamiento.Size = New System.Drawing.Size(188, 60)
        Me.GrDeslizamiento.TabIndex = 178
        Me.GrDeslizamiento.TabStop = False
        '
        'M_Desliz
        '
        Me.M_Desliz.BackColor = System.Drawing.SystemColors.Control
        Me.M_Desliz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.M_Desliz.Cursor = System.Windows.Forms.Cursors.Default
        Me.M_Desliz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.M_Desliz.Location = New System.Drawing.Point(144, 36)
        Me.M_Desliz.Name = "M_Desliz"
        Me.M_Desliz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.M_Desliz.Size = New System.Drawing.Size(36, 17)
        Me.M_Desliz.TabIndex = 187
        Me.M_Desliz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(12, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 186
        Me.Label8.Text = "C.d.s. desliz="
        '
        'T_Fi
        '
        Me.T_Fi.AcceptsReturn = True
        Me.T_Fi.BackColor = System.Drawing.Color.White
        Me.T_Fi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Fi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Fi.Location = New System.Drawing.Point(96, 13)
        Me.T_Fi.MaxLength = 0
        Me.T_Fi.Name = "T_Fi"
        Me.T_Fi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Fi.Size = New System.Drawing.Size(45, 20)
        Me.T_Fi.TabIndex = 184
        Me.T_Fi.Text = "----"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 185
        Me.Label9.Text = "Coef. rozam.="
        '
        'P_cdsd
        '
        Me.P_cdsd.BackColor = System.Drawing.SystemColors.Control
        Me.P_cdsd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_cdsd.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_cdsd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_cdsd.Location = New System.Drawing.Point(96, 36)
        Me.P_cdsd.Name = "P_cdsd"
        Me.P_cdsd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_cdsd.Size = New System.Drawing.Size(44, 17)
        Me.P_cdsd.TabIndex = 173
        Me.P_cdsd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChComprobarDeslizamiento
        '
        Me.ChComprobarDeslizamiento.AutoSize = True
        Me.ChComprobarDeslizamiento.Checked = True
        Me.ChComprobarDeslizamiento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChComprobarDeslizamiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarDeslizamiento.Location = New System.Drawing.Point(171, 127)
        Me.ChComprobarDeslizamiento.Name = "ChComprobarDeslizamiento"
        Me.ChComprobarDeslizamiento.Size = New System.Drawing.Size(143, 17)
        Me.ChComprobarDeslizamiento.TabIndex = 177
        Me.ChComprobarDeslizamiento.Text = "Comprobar deslizamiento"
        '
        'GrVuelco
        '
        Me.GrVuelco.Controls.Add(Me.m_vuelco)
        Me.GrVuelco.Controls.Add(Me.p_cdsv)
        Me.GrVuelco.Controls.Add(Me.Label10)
        Me.GrVuelco.Controls.Add(Me.P_Ms)
        Me.GrVuelco.Controls.Add(Me.L_SUBPR_2)
        Me.GrVuelco.Controls.Add(Me.Label16)
        Me.GrVuelco.Controls.Add(Me.Label15)
        Me.GrVuelco.Controls.Add(Me.Label11)
        Me.GrVuelco.Controls.Add(Me.Label12)
        Me.GrVuelco.Controls.Add(Me.Label18)
        Me.GrVuelco.Controls.Add(Me.P_Mv)
        Me.GrVuelco.Controls.Add(Me.P_Me)
        Me.GrVuelco.Location = New System.Drawing.Point(13, 145)
        Me.GrVuelco.Name = "GrVuelco"
        Me.GrVuelco.Size = New System.Drawing.Size(153, 101)
        Me.GrVuelco.TabIndex = 176
        Me.GrVuelco.TabStop = False
        '
        'm_vuelco
        '
        Me.m_vuelco.BackColor = System.Drawing.SystemColors.Control
        Me.m_vuelco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.m_vuelco.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_vuelco.ForeColor = System.Drawing.SystemColors.WindowText
        Me.m_vuelco.Location = New System.Drawing.Point(94, 81)
        Me.m_vuelco.Name = "m_vuelco"
        Me.m_vuelco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_vuelco.Size = New System.Drawing.Size(52, 17)
        Me.m_vuelco.TabIndex = 183
        Me.m_vuelco.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_cdsv
        '
        Me.p_cdsv.BackColor = System.Drawing.SystemColors.Control
        Me.p_cdsv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_cdsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_cdsv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_cdsv.Location = New System.Drawing.Point(39, 81)
        Me.p_cdsv.Name = "p_cdsv"
        Me.p_cdsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_cdsv.Size = New System.Drawing.Size(52, 17)
        Me.p_cdsv.TabIndex = 182
        Me.p_cdsv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(8, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 181
        Me.Label10.Text = "C.d.s."
        '
        'P_Ms
        '
        Me.P_Ms.BackColor = System.Drawing.SystemColors.Control
        Me.P_Ms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ms.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Ms.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Ms.Location = New System.Drawing.Point(36, 56)
        Me.P_Ms.Name = "P_Ms"
        Me.P_Ms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Ms.Size = New System.Drawing.Size(84, 17)
        Me.P_Ms.TabIndex = 174
        Me.P_Ms.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_SUBPR_2
        '
        Me.L_SUBPR_2.AutoSize = True
        Me.L_SUBPR_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_SUBPR_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_SUBPR_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L_SUBPR_2.Location = New System.Drawing.Point(8, 56)
        Me.L_SUBPR_2.Name = "L_SUBPR_2"
        Me.L_SUBPR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_SUBPR_2.Size = New System.Drawing.Size(21, 13)
        Me.L_SUBPR_2.TabIndex = 180
        Me.L_SUBPR_2.Text = "Ms"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(8, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(22, 13)
        Me.Label16.TabIndex = 179
        Me.Label16.Text = "Mv"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(22, 13)
        Me.Label15.TabIndex = 178
        Me.Label15.Text = "Me"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(124, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "mT"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(124, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 176
        Me.Label12.Text = "mT"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(124, 56)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(22, 13)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "mT"
        '
        'P_Mv
        '
        Me.P_Mv.BackColor = System.Drawing.SystemColors.Control
        Me.P_Mv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Mv.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Mv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Mv.Location = New System.Drawing.Point(36, 36)
        Me.P_Mv.Name = "P_Mv"
        Me.P_Mv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Mv.Size = New System.Drawing.Size(84, 17)
        Me.P_Mv.TabIndex = 173
        Me.P_Mv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Me
        '
        Me.P_Me.BackColor = System.Drawing.SystemColors.Control
        Me.P_Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Me.Location = New System.Drawing.Point(36, 16)
        Me.P_Me.Name = "P_Me"
        Me.P_Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Me.Size = New System.Drawing.Size(84, 17)
        Me.P_Me.TabIndex = 172
        Me.P_Me.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_SUBPR_1
        '
        Me.L_SUBPR_1.AutoSize = True
        Me.L_SUBPR_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_SUBPR_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_SUBPR_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L_SUBPR_1.Location = New System.Drawing.Point(400, 80)
        Me.L_SUBPR_1.Name = "L_SUBPR_1"
        Me.L_SUBPR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_SUBPR_1.Size = New System.Drawing.Size(14, 13)
        Me.L_SUBPR_1.TabIndex = 174
        Me.L_SUBPR_1.Text = "T"
        Me.L_SUBPR_1.Visible = False
        '
        'P_Subpr
        '
        Me.P_Subpr.BackColor = System.Drawing.SystemColors.Control
        Me.P_Subpr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Subpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Subpr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Subpr.Location = New System.Drawing.Point(336, 79)
        Me.P_Subpr.Name = "P_Subpr"
        Me.P_Subpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Subpr.Size = New System.Drawing.Size(60, 17)
        Me.P_Subpr.TabIndex = 173
        Me.P_Subpr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_SUBPR_0
        '
        Me.L_SUBPR_0.AutoSize = True
        Me.L_SUBPR_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_SUBPR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_SUBPR_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L_SUBPR_0.Location = New System.Drawing.Point(253, 80)
        Me.L_SUBPR_0.Name = "L_SUBPR_0"
        Me.L_SUBPR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_SUBPR_0.Size = New System.Drawing.Size(60, 13)
        Me.L_SUBPR_0.TabIndex = 172
        Me.L_SUBPR_0.Text = "Subpresión"
        Me.L_SUBPR_0.Visible = False
        '
        'p_eb_0
        '
        Me.p_eb_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_eb_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_eb_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_eb_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_eb_0.Location = New System.Drawing.Point(144, 20)
        Me.p_eb_0.Name = "p_eb_0"
        Me.p_eb_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_eb_0.Size = New System.Drawing.Size(84, 17)
        Me.p_eb_0.TabIndex = 171
        Me.p_eb_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_24
        '
        Me.l_m_24.AutoSize = True
        Me.l_m_24.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_24.Location = New System.Drawing.Point(400, 60)
        Me.l_m_24.Name = "l_m_24"
        Me.l_m_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_24.Size = New System.Drawing.Size(14, 13)
        Me.l_m_24.TabIndex = 170
        Me.l_m_24.Text = "T"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(400, 40)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(14, 13)
        Me.l_m_7.TabIndex = 169
        Me.l_m_7.Text = "T"
        '
        'p_sfh
        '
        Me.p_sfh.BackColor = System.Drawing.SystemColors.Control
        Me.p_sfh.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_sfh.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_sfh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_sfh.Location = New System.Drawing.Point(336, 60)
        Me.p_sfh.Name = "p_sfh"
        Me.p_sfh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_sfh.Size = New System.Drawing.Size(60, 17)
        Me.p_sfh.TabIndex = 168
        Me.p_sfh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_sfv
        '
        Me.p_sfv.BackColor = System.Drawing.SystemColors.Control
        Me.p_sfv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_sfv.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_sfv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_sfv.Location = New System.Drawing.Point(336, 40)
        Me.p_sfv.Name = "p_sfv"
        Me.p_sfv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_sfv.Size = New System.Drawing.Size(60, 17)
        Me.p_sfv.TabIndex = 167
        Me.p_sfv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(252, 60)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(75, 13)
        Me.Label22.TabIndex = 166
        Me.Label22.Text = "Fzas. horizont."
        '
        'l_m_23
        '
        Me.l_m_23.AutoSize = True
        Me.l_m_23.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_23.Location = New System.Drawing.Point(228, 40)
        Me.l_m_23.Name = "l_m_23"
        Me.l_m_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_23.Size = New System.Drawing.Size(15, 13)
        Me.l_m_23.TabIndex = 165
        Me.l_m_23.Text = "m"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(252, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(80, 13)
        Me.Label21.TabIndex = 164
        Me.Label21.Text = "Fzas. verticales"
        '
        'l_m_22
        '
        Me.l_m_22.AutoSize = True
        Me.l_m_22.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_22.Location = New System.Drawing.Point(228, 60)
        Me.l_m_22.Name = "l_m_22"
        Me.l_m_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_22.Size = New System.Drawing.Size(15, 13)
        Me.l_m_22.TabIndex = 163
        Me.l_m_22.Text = "m"
        '
        'p_eo
        '
        Me.p_eo.BackColor = System.Drawing.SystemColors.Control
        Me.p_eo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_eo.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_eo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_eo.Location = New System.Drawing.Point(144, 60)
        Me.p_eo.Name = "p_eo"
        Me.p_eo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_eo.Size = New System.Drawing.Size(84, 17)
        Me.p_eo.TabIndex = 162
        Me.p_eo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_eb_1
        '
        Me.p_eb_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_eb_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_eb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_eb_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_eb_1.Location = New System.Drawing.Point(144, 40)
        Me.p_eb_1.Name = "p_eb_1"
        Me.p_eb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_eb_1.Size = New System.Drawing.Size(84, 17)
        Me.p_eb_1.TabIndex = 161
        Me.p_eb_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(400, 20)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(14, 13)
        Me.l_m_14.TabIndex = 160
        Me.l_m_14.Text = "T"
        '
        'P_PP
        '
        Me.P_PP.BackColor = System.Drawing.SystemColors.Control
        Me.P_PP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_PP.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_PP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_PP.Location = New System.Drawing.Point(336, 20)
        Me.P_PP.Name = "P_PP"
        Me.P_PP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_PP.Size = New System.Drawing.Size(60, 17)
        Me.P_PP.TabIndex = 159
        Me.P_PP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(252, 20)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(63, 13)
        Me.l_m_10.TabIndex = 158
        Me.l_m_10.Text = "Peso propio"
        '
        'l_m_20
        '
        Me.l_m_20.AutoSize = True
        Me.l_m_20.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Location = New System.Drawing.Point(228, 20)
        Me.l_m_20.Name = "l_m_20"
        Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_20.Size = New System.Drawing.Size(15, 13)
        Me.l_m_20.TabIndex = 157
        Me.l_m_20.Text = "m"
        '
        'l_m_21
        '
        Me.l_m_21.AutoSize = True
        Me.l_m_21.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_21.Location = New System.Drawing.Point(8, 40)
        Me.l_m_21.Name = "l_m_21"
        Me.l_m_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_21.Size = New System.Drawing.Size(125, 13)
        Me.l_m_21.TabIndex = 155
        Me.l_m_21.Text = "Excentricidad al borde B:"
        '
        'l_m_17
        '
        Me.l_m_17.AutoSize = True
        Me.l_m_17.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_17.Location = New System.Drawing.Point(8, 20)
        Me.l_m_17.Name = "l_m_17"
        Me.l_m_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_17.Size = New System.Drawing.Size(125, 13)
        Me.l_m_17.TabIndex = 154
        Me.l_m_17.Text = "Excentricidad al borde A:"
        '
        'l_m_19
        '
        Me.l_m_19.AutoSize = True
        Me.l_m_19.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_19.Location = New System.Drawing.Point(8, 60)
        Me.l_m_19.Name = "l_m_19"
        Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_19.Size = New System.Drawing.Size(133, 13)
        Me.l_m_19.TabIndex = 153
        Me.l_m_19.Text = "Excentricidad al centro: eo"
        '
        'GrTensiones
        '
        Me.GrTensiones.Controls.Add(Me.l_m_18)
        Me.GrTensiones.Controls.Add(Me.l_m_28)
        Me.GrTensiones.Controls.Add(Me.l_m_30)
        Me.GrTensiones.Controls.Add(Me.P_Tb)
        Me.GrTensiones.Controls.Add(Me.P_Ta)
        Me.GrTensiones.Controls.Add(Me.P_Tipo)
        Me.GrTensiones.Controls.Add(Me.p_tm)
        Me.GrTensiones.Controls.Add(Me.l_m_15)
        Me.GrTensiones.Controls.Add(Me.l_m_25)
        Me.GrTensiones.Controls.Add(Me.l_m_27)
        Me.GrTensiones.Location = New System.Drawing.Point(422, 10)
        Me.GrTensiones.Name = "GrTensiones"
        Me.GrTensiones.Size = New System.Drawing.Size(338, 111)
        Me.GrTensiones.TabIndex = 150
        Me.GrTensiones.TabStop = False
        '
        'l_m_18
        '
        Me.l_m_18.AutoSize = True
        Me.l_m_18.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_18.Location = New System.Drawing.Point(176, 16)
        Me.l_m_18.Name = "l_m_18"
        Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_18.Size = New System.Drawing.Size(41, 13)
        Me.l_m_18.TabIndex = 175
        Me.l_m_18.Text = "kp/cm²"
        '
        'l_m_28
        '
        Me.l_m_28.AutoSize = True
        Me.l_m_28.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_28.Location = New System.Drawing.Point(176, 36)
        Me.l_m_28.Name = "l_m_28"
        Me.l_m_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_28.Size = New System.Drawing.Size(41, 13)
        Me.l_m_28.TabIndex = 176
        Me.l_m_28.Text = "kp/cm²"
        '
        'l_m_30
        '
        Me.l_m_30.AutoSize = True
        Me.l_m_30.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_30.Location = New System.Drawing.Point(176, 56)
        Me.l_m_30.Name = "l_m_30"
        Me.l_m_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_30.Size = New System.Drawing.Size(41, 13)
        Me.l_m_30.TabIndex = 177
        Me.l_m_30.Text = "kp/cm²"
        '
        'P_Tb
        '
        Me.P_Tb.BackColor = System.Drawing.SystemColors.Control
        Me.P_Tb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Tb.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Tb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Tb.Location = New System.Drawing.Point(88, 56)
        Me.P_Tb.Name = "P_Tb"
        Me.P_Tb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Tb.Size = New System.Drawing.Size(84, 17)
        Me.P_Tb.TabIndex = 174
        Me.P_Tb.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Ta
        '
        Me.P_Ta.BackColor = System.Drawing.SystemColors.Control
        Me.P_Ta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ta.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Ta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Ta.Location = New System.Drawing.Point(88, 36)
        Me.P_Ta.Name = "P_Ta"
        Me.P_Ta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Ta.Size = New System.Drawing.Size(84, 17)
        Me.P_Ta.TabIndex = 173
        Me.P_Ta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Tipo
        '
        Me.P_Tipo.BackColor = System.Drawing.SystemColors.Control
        Me.P_Tipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Tipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Tipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.P_Tipo.Location = New System.Drawing.Point(6, 75)
        Me.P_Tipo.Name = "P_Tipo"
        Me.P_Tipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Tipo.Size = New System.Drawing.Size(326, 30)
        Me.P_Tipo.TabIndex = 175
        Me.P_Tipo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_tm
        '
        Me.p_tm.BackColor = System.Drawing.SystemColors.Control
        Me.p_tm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_tm.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_tm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_tm.Location = New System.Drawing.Point(88, 16)
        Me.p_tm.Name = "p_tm"
        Me.p_tm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_tm.Size = New System.Drawing.Size(84, 17)
        Me.p_tm.TabIndex = 172
        Me.p_tm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_15
        '
        Me.l_m_15.AutoSize = True
        Me.l_m_15.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_15.Location = New System.Drawing.Point(8, 16)
        Me.l_m_15.Name = "l_m_15"
        Me.l_m_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_15.Size = New System.Drawing.Size(76, 13)
        Me.l_m_15.TabIndex = 143
        Me.l_m_15.Text = "Tensión media"
        '
        'l_m_25
        '
        Me.l_m_25.AutoSize = True
        Me.l_m_25.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_25.Location = New System.Drawing.Point(8, 36)
        Me.l_m_25.Name = "l_m_25"
        Me.l_m_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_25.Size = New System.Drawing.Size(70, 13)
        Me.l_m_25.TabIndex = 144
        Me.l_m_25.Text = "Tensión en A"
        '
        'l_m_27
        '
        Me.l_m_27.AutoSize = True
        Me.l_m_27.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Location = New System.Drawing.Point(8, 56)
        Me.l_m_27.Name = "l_m_27"
        Me.l_m_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_27.Size = New System.Drawing.Size(70, 13)
        Me.l_m_27.TabIndex = 145
        Me.l_m_27.Text = "Tensión en B"
        '
        'ChComprobarVuelco
        '
        Me.ChComprobarVuelco.AutoSize = True
        Me.ChComprobarVuelco.Checked = True
        Me.ChComprobarVuelco.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChComprobarVuelco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarVuelco.Location = New System.Drawing.Point(13, 127)
        Me.ChComprobarVuelco.Name = "ChComprobarVuelco"
        Me.ChComprobarVuelco.Size = New System.Drawing.Size(112, 17)
        Me.ChComprobarVuelco.TabIndex = 150
        Me.ChComprobarVuelco.Text = "Comprobar vuelco"
        '
        'FrOtros
        '
        Me.FrOtros.BackColor = System.Drawing.SystemColors.Control
        Me.FrOtros.Controls.Add(Me.BKah)
        Me.FrOtros.Controls.Add(Me.t_kah)
        Me.FrOtros.Controls.Add(Me.t_densidad)
        Me.FrOtros.Controls.Add(Me.Label26)
        Me.FrOtros.Controls.Add(Me.Label28)
        Me.FrOtros.Controls.Add(Me.l_m_8)
        Me.FrOtros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrOtros.Location = New System.Drawing.Point(8, 238)
        Me.FrOtros.Name = "FrOtros"
        Me.FrOtros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrOtros.Size = New System.Drawing.Size(165, 61)
        Me.FrOtros.TabIndex = 156
        Me.FrOtros.TabStop = False
        '
        'BKah
        '
        Me.BKah.BackColor = System.Drawing.SystemColors.Control
        Me.BKah.Cursor = System.Windows.Forms.Cursors.Default
        Me.BKah.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BKah.Location = New System.Drawing.Point(126, 35)
        Me.BKah.Name = "BKah"
        Me.BKah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BKah.Size = New System.Drawing.Size(33, 21)
        Me.BKah.TabIndex = 90
        Me.BKah.Text = "..."
        Me.BKah.UseVisualStyleBackColor = False
        '
        't_kah
        '
        Me.t_kah.AcceptsReturn = True
        Me.t_kah.BackColor = System.Drawing.Color.White
        Me.t_kah.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_kah.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_kah.Location = New System.Drawing.Point(80, 36)
        Me.t_kah.MaxLength = 0
        Me.t_kah.Name = "t_kah"
        Me.t_kah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_kah.Size = New System.Drawing.Size(45, 20)
        Me.t_kah.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.t_kah, "Coeficiente de empuje activo")
        '
        't_densidad
        '
        Me.t_densidad.AcceptsReturn = True
        Me.t_densidad.BackColor = System.Drawing.Color.White
        Me.t_densidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_densidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_densidad.Location = New System.Drawing.Point(80, 16)
        Me.t_densidad.MaxLength = 0
        Me.t_densidad.Name = "t_densidad"
        Me.t_densidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_densidad.Size = New System.Drawing.Size(45, 20)
        Me.t_densidad.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.t_densidad, "Densidad del hormigón")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(5, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 88
        Me.Label26.Text = "Ka (e.activo)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(5, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 85
        Me.Label28.Text = "Densidad hon."
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(128, 19)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(30, 13)
        Me.l_m_8.TabIndex = 87
        Me.l_m_8.Text = "T/m³"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator4, Me.ToolStripSplitButton1, Me.ToolStripSeparator1, Me.ImprimirMeuItem, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(790, 25)
        Me.ToolStrip1.TabIndex = 162
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Calcular.Text = "(F5) &Calcular"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SepararCargasPermanenteVariableMenuItem, Me.CargasEnToneladasToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton1.Text = "Opciones"
        '
        'SepararCargasPermanenteVariableMenuItem
        '
        Me.SepararCargasPermanenteVariableMenuItem.Checked = True
        Me.SepararCargasPermanenteVariableMenuItem.CheckOnClick = True
        Me.SepararCargasPermanenteVariableMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SepararCargasPermanenteVariableMenuItem.Name = "SepararCargasPermanenteVariableMenuItem"
        Me.SepararCargasPermanenteVariableMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SepararCargasPermanenteVariableMenuItem.Text = "Separar cargas permanentes y variables"
        '
        'CargasEnToneladasToolStripMenuItem
        '
        Me.CargasEnToneladasToolStripMenuItem.Checked = True
        Me.CargasEnToneladasToolStripMenuItem.CheckOnClick = True
        Me.CargasEnToneladasToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CargasEnToneladasToolStripMenuItem.Enabled = False
        Me.CargasEnToneladasToolStripMenuItem.Name = "CargasEnToneladasToolStripMenuItem"
        Me.CargasEnToneladasToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.CargasEnToneladasToolStripMenuItem.Text = "Cargas en toneladas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ImprimirMeuItem
        '
        Me.ImprimirMeuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirDatosYResultadosToolStripMenuItem, Me.ImprimirDiagramaMenuItem})
        Me.ImprimirMeuItem.Image = My.Resources.Resources.PrintHS
        Me.ImprimirMeuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirMeuItem.Name = "ImprimirMeuItem"
        Me.ImprimirMeuItem.Size = New System.Drawing.Size(74, 22)
        Me.ImprimirMeuItem.Text = "Imprimir"
        '
        'ImprimirDatosYResultadosToolStripMenuItem
        '
        Me.ImprimirDatosYResultadosToolStripMenuItem.Name = "ImprimirDatosYResultadosToolStripMenuItem"
        Me.ImprimirDatosYResultadosToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ImprimirDatosYResultadosToolStripMenuItem.Text = "Imprimir datos y resultados"
        '
        'ImprimirDiagramaMenuItem
        '
        Me.ImprimirDiagramaMenuItem.Name = "ImprimirDiagramaMenuItem"
        Me.ImprimirDiagramaMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ImprimirDiagramaMenuItem.Text = "Imprimir diagrama tensiones"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PanelZapata
        '
        Me.PanelZapata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelZapata.Controls.Add(Me.ToolStrip2)
        Me.PanelZapata.Controls.Add(Me.P_I)
        Me.PanelZapata.Location = New System.Drawing.Point(420, 35)
        Me.PanelZapata.Name = "PanelZapata"
        Me.PanelZapata.Size = New System.Drawing.Size(358, 264)
        Me.PanelZapata.TabIndex = 163
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Mano, Me.TSB_Centrar, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator3, Me.TSB_ImprimirDiagrama, Me.ToolStripSeparator5, Me.TSB_CopiarDibujo})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(358, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_Mano
        '
        Me.TSB_Mano.CheckOnClick = True
        Me.TSB_Mano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Mano.Image = My.Resources.Resources.Desplazar
        Me.TSB_Mano.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Mano.Name = "TSB_Mano"
        Me.TSB_Mano.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Mano.Text = "Desplazar"
        '
        'TSB_Centrar
        '
        Me.TSB_Centrar.Checked = True
        Me.TSB_Centrar.CheckOnClick = True
        Me.TSB_Centrar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_Centrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Centrar.Image = My.Resources.Resources.ZoomTodo
        Me.TSB_Centrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Centrar.Name = "TSB_Centrar"
        Me.TSB_Centrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Centrar.Text = "Centrar diagrama"
        '
        'TSB_ZoomMas
        '
        Me.TSB_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMas.Enabled = False
        Me.TSB_ZoomMas.Image = My.Resources.Resources.ZoomMas
        Me.TSB_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        Me.TSB_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMas.Text = "Ampliar diagrama"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Enabled = False
        Me.TSB_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        Me.TSB_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        Me.TSB_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMenos.Text = "Reducir diagrama"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ImprimirDiagrama
        '
        Me.TSB_ImprimirDiagrama.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirDiagrama.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_DiagramaImprimir, Me.TSB_DiagramaVistaPrevia, Me.ToolStripSeparator8, Me.TSB_DiagramaImpresora})
        Me.TSB_ImprimirDiagrama.Image = My.Resources.Resources.PrintHS
        Me.TSB_ImprimirDiagrama.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirDiagrama.Name = "TSB_ImprimirDiagrama"
        Me.TSB_ImprimirDiagrama.Size = New System.Drawing.Size(32, 22)
        Me.TSB_ImprimirDiagrama.Text = "Imprimir diagrama"
        '
        'TSB_DiagramaImprimir
        '
        Me.TSB_DiagramaImprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_DiagramaImprimir.Name = "TSB_DiagramaImprimir"
        Me.TSB_DiagramaImprimir.Size = New System.Drawing.Size(141, 22)
        Me.TSB_DiagramaImprimir.Text = "Imprimir"
        '
        'TSB_DiagramaVistaPrevia
        '
        Me.TSB_DiagramaVistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
        Me.TSB_DiagramaVistaPrevia.Name = "TSB_DiagramaVistaPrevia"
        Me.TSB_DiagramaVistaPrevia.Size = New System.Drawing.Size(141, 22)
        Me.TSB_DiagramaVistaPrevia.Text = "Vista previa"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(138, 6)
        '
        'TSB_DiagramaImpresora
        '
        Me.TSB_DiagramaImpresora.Image = My.Resources.Resources.PrintSetupHS
        Me.TSB_DiagramaImpresora.Name = "TSB_DiagramaImpresora"
        Me.TSB_DiagramaImpresora.Size = New System.Drawing.Size(141, 22)
        Me.TSB_DiagramaImpresora.Text = "Impresora"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_CopiarDibujo
        '
        Me.TSB_CopiarDibujo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CopiarDibujo.Image = My.Resources.Resources.CopyHS
        Me.TSB_CopiarDibujo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CopiarDibujo.Name = "TSB_CopiarDibujo"
        Me.TSB_CopiarDibujo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CopiarDibujo.Text = "Copiar dibujo al portapapales"
        '
        'P_I
        '
        Me.P_I.BackColor = System.Drawing.Color.White
        Me.P_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_I.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_I.Location = New System.Drawing.Point(0, 0)
        Me.P_I.Name = "P_I"
        Me.P_I.Size = New System.Drawing.Size(358, 264)
        Me.P_I.TabIndex = 150
        Me.P_I.TabStop = False
        '
        'FZapatas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(790, 576)
        Me.Controls.Add(Me.PanelZapata)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.FrOtros)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.GrAcciones)
        Me.Controls.Add(Me.FrGeom)
        Me.Controls.Add(Me.FrTipo)
        Me.KeyPreview = True
        Me.Name = "FZapatas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zapatas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FrGeom.ResumeLayout(False)
        Me.FrGeom.PerformLayout()
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        Me.GrAcciones.ResumeLayout(False)
        Me.GrAcciones.PerformLayout()
        Me.GrSubpresion.ResumeLayout(False)
        Me.GrSubpresion.PerformLayout()
        Me.GrSobrecarga.ResumeLayout(False)
        Me.GrSobrecarga.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrGamma.ResumeLayout(False)
        Me.FrGamma.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.GrPunzonamiento.ResumeLayout(False)
        Me.GrPunzonamiento.PerformLayout()
        Me.GrDeslizamiento.ResumeLayout(False)
        Me.GrDeslizamiento.PerformLayout()
        Me.GrVuelco.ResumeLayout(False)
        Me.GrVuelco.PerformLayout()
        Me.GrTensiones.ResumeLayout(False)
        Me.GrTensiones.PerformLayout()
        Me.FrOtros.ResumeLayout(False)
        Me.FrOtros.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelZapata.ResumeLayout(False)
        Me.PanelZapata.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
