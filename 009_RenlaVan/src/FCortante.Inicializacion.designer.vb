Partial Class FCortante
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCortante))
        Me.f_seccion = New System.Windows.Forms.GroupBox()
        Me.RaSinArmadura = New System.Windows.Forms.RadioButton()
        Me.RaConArmadura = New System.Windows.Forms.RadioButton()
        Me.BTipoElemento = New System.Windows.Forms.Button()
        Me.t_ancho = New System.Windows.Forms.TextBox()
        Me.t_canto = New System.Windows.Forms.TextBox()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LF1cd = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.LSepFinal = New System.Windows.Forms.Label()
        Me.f_esf = New System.Windows.Forms.GroupBox()
        Me.TNd = New System.Windows.Forms.TextBox()
        Me.CoUds = New System.Windows.Forms.ComboBox()
        Me.t_vd = New System.Windows.Forms.TextBox()
        Me.l_dl_5 = New System.Windows.Forms.Label()
        Me.LU = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.GrArmaduraDef = New System.Windows.Forms.GroupBox()
        Me.l_m_34 = New System.Windows.Forms.Label()
        Me.CoDiametroCercos = New System.Windows.Forms.ComboBox()
        Me.TRamas = New System.Windows.Forms.TextBox()
        Me.TTeta_1 = New System.Windows.Forms.TextBox()
        Me.TTeta_0 = New System.Windows.Forms.TextBox()
        Me.TAlfa = New System.Windows.Forms.TextBox()
        Me.l_m_37 = New System.Windows.Forms.Label()
        Me.l_dl_8 = New System.Windows.Forms.Label()
        Me.l_dl_7 = New System.Windows.Forms.Label()
        Me.l_dl_6 = New System.Windows.Forms.Label()
        Me.l_dl_4 = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.l_dl_3 = New System.Windows.Forms.Label()
        Me.l_dl_2 = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.l_dl_1 = New System.Windows.Forms.Label()
        Me.l_dl_10 = New System.Windows.Forms.Label()
        Me.l_dl_0 = New System.Windows.Forms.Label()
        Me.p_as = New System.Windows.Forms.GroupBox()
        Me.t_as = New System.Windows.Forms.TextBox()
        Me.l_m_15 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.LRo1 = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.GrVu1 = New System.Windows.Forms.GroupBox()
        Me.t_vcu = New System.Windows.Forms.Label()
        Me.l_m_24 = New System.Windows.Forms.Label()
        Me.P_Vu1 = New System.Windows.Forms.Label()
        Me.P_Vcu = New System.Windows.Forms.Label()
        Me.t_vu1 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.t_vsu = New System.Windows.Forms.Label()
        Me.l_m_18 = New System.Windows.Forms.Label()
        Me.P_TipoDD = New System.Windows.Forms.Label()
        Me.l_m_22 = New System.Windows.Forms.Label()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.l_m_23 = New System.Windows.Forms.Label()
        Me.P_SMin = New System.Windows.Forms.Label()
        Me.l_m_30 = New System.Windows.Forms.Label()
        Me.P_AAlfa = New System.Windows.Forms.Label()
        Me.P_SCalc = New System.Windows.Forms.Label()
        Me.P_Vsu = New System.Windows.Forms.Label()
        Me.P_C_Vu1 = New System.Windows.Forms.Label()
        Me.l_m_26 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.t_aalfa = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SSPK = New System.Windows.Forms.Label()
        Me.l_m_19 = New System.Windows.Forms.Label()
        Me.LSigmaCD = New System.Windows.Forms.Label()
        Me.l_m_36 = New System.Windows.Forms.Label()
        Me.l_m_35 = New System.Windows.Forms.Label()
        Me.LZ = New System.Windows.Forms.Label()
        Me.l_m_33 = New System.Windows.Forms.Label()
        Me.LBeta = New System.Windows.Forms.Label()
        Me.l_m_32 = New System.Windows.Forms.Label()
        Me.LFyad = New System.Windows.Forms.Label()
        Me.l_m_31 = New System.Windows.Forms.Label()
        Me.l_m_29 = New System.Windows.Forms.Label()
        Me.L_m_21 = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.LChi = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.LIncT = New System.Windows.Forms.Label()
        Me.LVsu = New System.Windows.Forms.Label()
        Me.f_vu2a = New System.Windows.Forms.GroupBox()
        Me.P_Puede = New System.Windows.Forms.Label()
        Me.P_Vu2a = New System.Windows.Forms.Label()
        Me.l_m_17 = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.l_m_43 = New System.Windows.Forms.Label()
        Me.LIncAs = New System.Windows.Forms.Label()
        Me.l_m_42 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.l_m_41 = New System.Windows.Forms.Label()
        Me.l_m_40 = New System.Windows.Forms.Label()
        Me.LResultado = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LAAlfaFinal = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GrArmado = New System.Windows.Forms.GroupBox()
        Me.GrCoefVu1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrArmaduraNecesaria = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LAAlfaMin = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GrPiezasSinArmadura = New System.Windows.Forms.GroupBox()
        Me.RaFisuradas = New System.Windows.Forms.RadioButton()
        Me.RaNoFisuradas = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CoFiMax = New System.Windows.Forms.ComboBox()
        Me.LFiMax = New System.Windows.Forms.Label()
        Me.LLFiMax = New System.Windows.Forms.Label()
        Me.CoFiMin = New System.Windows.Forms.ComboBox()
        Me.LFiMin = New System.Windows.Forms.Label()
        Me.LLFiMin = New System.Windows.Forms.Label()
        Me.ChHayArmaduraComprimida = New System.Windows.Forms.CheckBox()
        Me.PIcture1 = New System.Windows.Forms.PictureBox()
        Me.TSB_ApoyoSimple = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.f_seccion.SuspendLayout()
        Me.FrMaterial.SuspendLayout()
        Me.f_esf.SuspendLayout()
        Me.GrArmaduraDef.SuspendLayout()
        Me.p_as.SuspendLayout()
        Me.GrVu1.SuspendLayout()
        Me.f_vu2a.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GrArmado.SuspendLayout()
        Me.GrCoefVu1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrArmaduraNecesaria.SuspendLayout()
        Me.GrPiezasSinArmadura.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PIcture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'f_seccion
        '
        Me.f_seccion.BackColor = System.Drawing.SystemColors.Control
        Me.f_seccion.Controls.Add(Me.RaSinArmadura)
        Me.f_seccion.Controls.Add(Me.RaConArmadura)
        Me.f_seccion.Controls.Add(Me.BTipoElemento)
        Me.f_seccion.Controls.Add(Me.t_ancho)
        Me.f_seccion.Controls.Add(Me.t_canto)
        Me.f_seccion.Controls.Add(Me.l_ancho)
        Me.f_seccion.Controls.Add(Me.l_alto)
        Me.f_seccion.Controls.Add(Me.l_m_0)
        Me.f_seccion.Controls.Add(Me.l_m_1)
        Me.f_seccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_seccion.Location = New System.Drawing.Point(8, 37)
        Me.f_seccion.Name = "f_seccion"
        Me.f_seccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_seccion.Size = New System.Drawing.Size(168, 124)
        Me.f_seccion.TabIndex = 1
        Me.f_seccion.TabStop = False
        Me.f_seccion.Text = "&Sección"
        '
        'RaSinArmadura
        '
        Me.RaSinArmadura.AutoSize = True
        Me.RaSinArmadura.BackColor = System.Drawing.SystemColors.Control
        Me.RaSinArmadura.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaSinArmadura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaSinArmadura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaSinArmadura.Location = New System.Drawing.Point(4, 104)
        Me.RaSinArmadura.Name = "RaSinArmadura"
        Me.RaSinArmadura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaSinArmadura.Size = New System.Drawing.Size(143, 17)
        Me.RaSinArmadura.TabIndex = 93
        Me.RaSinArmadura.Text = "Sin armadura de cortante"
        Me.RaSinArmadura.UseVisualStyleBackColor = False
        '
        'RaConArmadura
        '
        Me.RaConArmadura.AutoSize = True
        Me.RaConArmadura.BackColor = System.Drawing.SystemColors.Control
        Me.RaConArmadura.Checked = True
        Me.RaConArmadura.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaConArmadura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaConArmadura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaConArmadura.Location = New System.Drawing.Point(4, 88)
        Me.RaConArmadura.Name = "RaConArmadura"
        Me.RaConArmadura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaConArmadura.Size = New System.Drawing.Size(147, 17)
        Me.RaConArmadura.TabIndex = 92
        Me.RaConArmadura.TabStop = True
        Me.RaConArmadura.Text = "Con armadura de cortante"
        Me.RaConArmadura.UseVisualStyleBackColor = False
        '
        'BTipoElemento
        '
        Me.BTipoElemento.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoElemento.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoElemento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTipoElemento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoElemento.Location = New System.Drawing.Point(32, 60)
        Me.BTipoElemento.Name = "BTipoElemento"
        Me.BTipoElemento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoElemento.Size = New System.Drawing.Size(105, 23)
        Me.BTipoElemento.TabIndex = 91
        Me.BTipoElemento.Text = "Viga"
        Me.BTipoElemento.UseVisualStyleBackColor = False
        '
        't_ancho
        '
        Me.t_ancho.AcceptsReturn = True
        Me.t_ancho.BackColor = System.Drawing.Color.White
        Me.t_ancho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_ancho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ancho.Location = New System.Drawing.Point(92, 12)
        Me.t_ancho.MaxLength = 0
        Me.t_ancho.Name = "t_ancho"
        Me.t_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ancho.Size = New System.Drawing.Size(45, 20)
        Me.t_ancho.TabIndex = 2
        '
        't_canto
        '
        Me.t_canto.AcceptsReturn = True
        Me.t_canto.BackColor = System.Drawing.Color.White
        Me.t_canto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_canto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_canto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_canto.Location = New System.Drawing.Point(92, 36)
        Me.t_canto.MaxLength = 0
        Me.t_canto.Name = "t_canto"
        Me.t_canto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_canto.Size = New System.Drawing.Size(45, 20)
        Me.t_canto.TabIndex = 5
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.SystemColors.Control
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(4, 16)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(89, 13)
        Me.l_ancho.TabIndex = 1
        Me.l_ancho.Text = "Anchura neta  bo"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(4, 40)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(84, 13)
        Me.l_alto.TabIndex = 4
        Me.l_alto.Text = "Canto útil         d"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(140, 16)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 3
        Me.l_m_0.Text = "m"
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(140, 40)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 6
        Me.l_m_1.Text = "m"
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.CoSituacion)
        Me.FrMaterial.Controls.Add(Me.Label5)
        Me.FrMaterial.Controls.Add(Me.LF1cd)
        Me.FrMaterial.Controls.Add(Me.Label3)
        Me.FrMaterial.Controls.Add(Me.Label4)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(180, 37)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(423, 81)
        Me.FrMaterial.TabIndex = 45
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(327, 52)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(93, 21)
        Me.CoSituacion.TabIndex = 134
        Me.CoSituacion.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(273, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Situación"
        '
        'LF1cd
        '
        Me.LF1cd.BackColor = System.Drawing.SystemColors.Control
        Me.LF1cd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LF1cd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LF1cd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LF1cd.Location = New System.Drawing.Point(319, 24)
        Me.LF1cd.Name = "LF1cd"
        Me.LF1cd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LF1cd.Size = New System.Drawing.Size(52, 21)
        Me.LF1cd.TabIndex = 53
        Me.LF1cd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LF1cd, "Resistencia a compresión del hormigón (EHE08 Art.44.2.3.1)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(371, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "N/mm²"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(290, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "f1cd"
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(180, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(53, 21)
        Me.LFyd.TabIndex = 47
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(180, 24)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(52, 21)
        Me.LFcd.TabIndex = 48
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BHormigon
        '
        Me.BHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.BHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHormigon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BHormigon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHormigon.Location = New System.Drawing.Point(4, 23)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHormigon.Size = New System.Drawing.Size(149, 23)
        Me.BHormigon.TabIndex = 46
        Me.BHormigon.UseVisualStyleBackColor = False
        '
        'BAcero
        '
        Me.BAcero.BackColor = System.Drawing.SystemColors.Control
        Me.BAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAcero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAcero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAcero.Location = New System.Drawing.Point(4, 51)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAcero.Size = New System.Drawing.Size(149, 23)
        Me.BAcero.TabIndex = 45
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(232, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 52
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(232, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 51
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(156, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 50
        Me.l_m_8.Text = "fyd"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(156, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 49
        Me.l_m_9.Text = "fcd"
        '
        'LSepFinal
        '
        Me.LSepFinal.BackColor = System.Drawing.Color.Yellow
        Me.LSepFinal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSepFinal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSepFinal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LSepFinal.Location = New System.Drawing.Point(545, 25)
        Me.LSepFinal.Name = "LSepFinal"
        Me.LSepFinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSepFinal.Size = New System.Drawing.Size(65, 21)
        Me.LSepFinal.TabIndex = 113
        Me.LSepFinal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LSepFinal.Visible = False
        '
        'f_esf
        '
        Me.f_esf.BackColor = System.Drawing.SystemColors.Control
        Me.f_esf.Controls.Add(Me.TNd)
        Me.f_esf.Controls.Add(Me.CoUds)
        Me.f_esf.Controls.Add(Me.t_vd)
        Me.f_esf.Controls.Add(Me.l_dl_5)
        Me.f_esf.Controls.Add(Me.LU)
        Me.f_esf.Controls.Add(Me.l_m_6)
        Me.f_esf.Controls.Add(Me.l_m_12)
        Me.f_esf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_esf.Location = New System.Drawing.Point(8, 165)
        Me.f_esf.Name = "f_esf"
        Me.f_esf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_esf.Size = New System.Drawing.Size(132, 108)
        Me.f_esf.TabIndex = 114
        Me.f_esf.TabStop = False
        Me.f_esf.Text = "&Esfuerzos"
        '
        'TNd
        '
        Me.TNd.AcceptsReturn = True
        Me.TNd.BackColor = System.Drawing.Color.White
        Me.TNd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNd.Location = New System.Drawing.Point(28, 52)
        Me.TNd.MaxLength = 0
        Me.TNd.Name = "TNd"
        Me.TNd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNd.Size = New System.Drawing.Size(52, 20)
        Me.TNd.TabIndex = 62
        '
        'CoUds
        '
        Me.CoUds.BackColor = System.Drawing.SystemColors.Window
        Me.CoUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUds.Location = New System.Drawing.Point(82, 28)
        Me.CoUds.Name = "CoUds"
        Me.CoUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUds.Size = New System.Drawing.Size(41, 21)
        Me.CoUds.TabIndex = 53
        '
        't_vd
        '
        Me.t_vd.AcceptsReturn = True
        Me.t_vd.BackColor = System.Drawing.Color.White
        Me.t_vd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_vd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_vd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_vd.Location = New System.Drawing.Point(28, 28)
        Me.t_vd.MaxLength = 0
        Me.t_vd.Name = "t_vd"
        Me.t_vd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_vd.Size = New System.Drawing.Size(52, 20)
        Me.t_vd.TabIndex = 9
        '
        'l_dl_5
        '
        Me.l_dl_5.AutoSize = True
        Me.l_dl_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_5.Location = New System.Drawing.Point(20, 76)
        Me.l_dl_5.Name = "l_dl_5"
        Me.l_dl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_5.Size = New System.Drawing.Size(94, 13)
        Me.l_dl_5.TabIndex = 66
        Me.l_dl_5.Text = "(Compresión positiva)"
        '
        'LU
        '
        Me.LU.AutoSize = True
        Me.LU.BackColor = System.Drawing.SystemColors.Control
        Me.LU.Cursor = System.Windows.Forms.Cursors.Default
        Me.LU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LU.Location = New System.Drawing.Point(84, 56)
        Me.LU.Name = "LU"
        Me.LU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LU.Size = New System.Drawing.Size(21, 13)
        Me.LU.TabIndex = 64
        Me.LU.Text = "kN"
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = True
        Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(4, 56)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(21, 13)
        Me.l_m_6.TabIndex = 63
        Me.l_m_6.Text = "Nd"
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(4, 32)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(23, 13)
        Me.l_m_12.TabIndex = 8
        Me.l_m_12.Text = "Vrd"
        '
        'GrArmaduraDef
        '
        Me.GrArmaduraDef.BackColor = System.Drawing.SystemColors.Control
        Me.GrArmaduraDef.Controls.Add(Me.l_m_34)
        Me.GrArmaduraDef.Controls.Add(Me.CoDiametroCercos)
        Me.GrArmaduraDef.Controls.Add(Me.TRamas)
        Me.GrArmaduraDef.Controls.Add(Me.TTeta_1)
        Me.GrArmaduraDef.Controls.Add(Me.TTeta_0)
        Me.GrArmaduraDef.Controls.Add(Me.TAlfa)
        Me.GrArmaduraDef.Controls.Add(Me.l_m_37)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_8)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_7)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_6)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_4)
        Me.GrArmaduraDef.Controls.Add(Me.l_m_5)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_3)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_2)
        Me.GrArmaduraDef.Controls.Add(Me.l_m_4)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_1)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_10)
        Me.GrArmaduraDef.Controls.Add(Me.l_dl_0)
        Me.GrArmaduraDef.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrArmaduraDef.Location = New System.Drawing.Point(144, 165)
        Me.GrArmaduraDef.Name = "GrArmaduraDef"
        Me.GrArmaduraDef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrArmaduraDef.Size = New System.Drawing.Size(280, 108)
        Me.GrArmaduraDef.TabIndex = 115
        Me.GrArmaduraDef.TabStop = False
        Me.GrArmaduraDef.Text = "&Armadura transversal"
        '
        'l_m_34
        '
        Me.l_m_34.AutoSize = True
        Me.l_m_34.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_34.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_34.Location = New System.Drawing.Point(171, 82)
        Me.l_m_34.Name = "l_m_34"
        Me.l_m_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_34.Size = New System.Drawing.Size(15, 16)
        Me.l_m_34.TabIndex = 84
        Me.l_m_34.Text = "q"
        '
        'CoDiametroCercos
        '
        Me.CoDiametroCercos.BackColor = System.Drawing.Color.White
        Me.CoDiametroCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroCercos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDiametroCercos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroCercos.Location = New System.Drawing.Point(57, 16)
        Me.CoDiametroCercos.Name = "CoDiametroCercos"
        Me.CoDiametroCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroCercos.Size = New System.Drawing.Size(52, 21)
        Me.CoDiametroCercos.TabIndex = 162
        '
        'TRamas
        '
        Me.TRamas.AcceptsReturn = True
        Me.TRamas.BackColor = System.Drawing.Color.White
        Me.TRamas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRamas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRamas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRamas.Location = New System.Drawing.Point(202, 16)
        Me.TRamas.MaxLength = 0
        Me.TRamas.Name = "TRamas"
        Me.TRamas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRamas.Size = New System.Drawing.Size(37, 20)
        Me.TRamas.TabIndex = 94
        Me.TRamas.Text = "2"
        '
        'TTeta_1
        '
        Me.TTeta_1.AcceptsReturn = True
        Me.TTeta_1.BackColor = System.Drawing.Color.White
        Me.TTeta_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTeta_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTeta_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTeta_1.Location = New System.Drawing.Point(202, 82)
        Me.TTeta_1.MaxLength = 0
        Me.TTeta_1.Name = "TTeta_1"
        Me.TTeta_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTeta_1.Size = New System.Drawing.Size(37, 20)
        Me.TTeta_1.TabIndex = 82
        Me.TTeta_1.Text = "45"
        '
        'TTeta_0
        '
        Me.TTeta_0.AcceptsReturn = True
        Me.TTeta_0.BackColor = System.Drawing.Color.White
        Me.TTeta_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTeta_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTeta_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTeta_0.Location = New System.Drawing.Point(202, 61)
        Me.TTeta_0.MaxLength = 0
        Me.TTeta_0.Name = "TTeta_0"
        Me.TTeta_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTeta_0.Size = New System.Drawing.Size(37, 20)
        Me.TTeta_0.TabIndex = 60
        Me.TTeta_0.Text = "45"
        '
        'TAlfa
        '
        Me.TAlfa.AcceptsReturn = True
        Me.TAlfa.BackColor = System.Drawing.Color.White
        Me.TAlfa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAlfa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAlfa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAlfa.Location = New System.Drawing.Point(202, 40)
        Me.TAlfa.MaxLength = 0
        Me.TAlfa.Name = "TAlfa"
        Me.TAlfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAlfa.Size = New System.Drawing.Size(37, 20)
        Me.TAlfa.TabIndex = 56
        Me.TAlfa.Text = "90"
        '
        'l_m_37
        '
        Me.l_m_37.AutoSize = True
        Me.l_m_37.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_37.Location = New System.Drawing.Point(148, 20)
        Me.l_m_37.Name = "l_m_37"
        Me.l_m_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_37.Size = New System.Drawing.Size(50, 13)
        Me.l_m_37.TabIndex = 95
        Me.l_m_37.Text = "Nº ramas"
        '
        'l_dl_8
        '
        Me.l_dl_8.AutoSize = True
        Me.l_dl_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_8.Location = New System.Drawing.Point(181, 86)
        Me.l_dl_8.Name = "l_dl_8"
        Me.l_dl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_8.Size = New System.Drawing.Size(13, 13)
        Me.l_dl_8.TabIndex = 86
        Me.l_dl_8.Text = "e"
        '
        'l_dl_7
        '
        Me.l_dl_7.AutoSize = True
        Me.l_dl_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_7.Location = New System.Drawing.Point(8, 86)
        Me.l_dl_7.Name = "l_dl_7"
        Me.l_dl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_7.Size = New System.Drawing.Size(133, 13)
        Me.l_dl_7.TabIndex = 85
        Me.l_dl_7.Text = "Ang. ref. inclinación fisuras"
        '
        'l_dl_6
        '
        Me.l_dl_6.AutoSize = True
        Me.l_dl_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_dl_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_6.Location = New System.Drawing.Point(242, 82)
        Me.l_dl_6.Name = "l_dl_6"
        Me.l_dl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_6.Size = New System.Drawing.Size(16, 16)
        Me.l_dl_6.TabIndex = 83
        Me.l_dl_6.Text = "º"
        '
        'l_dl_4
        '
        Me.l_dl_4.AutoSize = True
        Me.l_dl_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_dl_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_4.Location = New System.Drawing.Point(242, 61)
        Me.l_dl_4.Name = "l_dl_4"
        Me.l_dl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_4.Size = New System.Drawing.Size(16, 16)
        Me.l_dl_4.TabIndex = 61
        Me.l_dl_4.Text = "º"
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(171, 61)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(15, 16)
        Me.l_m_5.TabIndex = 59
        Me.l_m_5.Text = "q"
        '
        'l_dl_3
        '
        Me.l_dl_3.AutoSize = True
        Me.l_dl_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_3.Location = New System.Drawing.Point(8, 65)
        Me.l_dl_3.Name = "l_dl_3"
        Me.l_dl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_3.Size = New System.Drawing.Size(131, 13)
        Me.l_dl_3.TabIndex = 58
        Me.l_dl_3.Text = "Ang. bielas de compresión"
        '
        'l_dl_2
        '
        Me.l_dl_2.AutoSize = True
        Me.l_dl_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_dl_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_2.Location = New System.Drawing.Point(242, 40)
        Me.l_dl_2.Name = "l_dl_2"
        Me.l_dl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_2.Size = New System.Drawing.Size(16, 16)
        Me.l_dl_2.TabIndex = 57
        Me.l_dl_2.Text = "º"
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(173, 40)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(16, 16)
        Me.l_m_4.TabIndex = 55
        Me.l_m_4.Text = "a"
        '
        'l_dl_1
        '
        Me.l_dl_1.AutoSize = True
        Me.l_dl_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_1.Location = New System.Drawing.Point(8, 44)
        Me.l_dl_1.Name = "l_dl_1"
        Me.l_dl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_1.Size = New System.Drawing.Size(130, 13)
        Me.l_dl_1.TabIndex = 54
        Me.l_dl_1.Text = "Ang. armaduras con el eje"
        '
        'l_dl_10
        '
        Me.l_dl_10.AutoSize = True
        Me.l_dl_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_10.Location = New System.Drawing.Point(8, 20)
        Me.l_dl_10.Name = "l_dl_10"
        Me.l_dl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_10.Size = New System.Drawing.Size(50, 13)
        Me.l_dl_10.TabIndex = 11
        Me.l_dl_10.Text = "Ø cercos"
        '
        'l_dl_0
        '
        Me.l_dl_0.AutoSize = True
        Me.l_dl_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_dl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dl_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_dl_0.Location = New System.Drawing.Point(111, 20)
        Me.l_dl_0.Name = "l_dl_0"
        Me.l_dl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dl_0.Size = New System.Drawing.Size(23, 13)
        Me.l_dl_0.TabIndex = 12
        Me.l_dl_0.Text = "mm"
        '
        'p_as
        '
        Me.p_as.BackColor = System.Drawing.SystemColors.Control
        Me.p_as.Controls.Add(Me.t_as)
        Me.p_as.Controls.Add(Me.l_m_15)
        Me.p_as.Controls.Add(Me.l_m_13)
        Me.p_as.Controls.Add(Me.LRo1)
        Me.p_as.Controls.Add(Me.l_m_10)
        Me.p_as.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_as.Location = New System.Drawing.Point(431, 165)
        Me.p_as.Name = "p_as"
        Me.p_as.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_as.Size = New System.Drawing.Size(172, 108)
        Me.p_as.TabIndex = 116
        Me.p_as.TabStop = False
        Me.p_as.Text = "&Armadura longitudinal"
        '
        't_as
        '
        Me.t_as.AcceptsReturn = True
        Me.t_as.BackColor = System.Drawing.Color.White
        Me.t_as.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_as.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_as.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_as.Location = New System.Drawing.Point(51, 19)
        Me.t_as.MaxLength = 0
        Me.t_as.Name = "t_as"
        Me.t_as.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_as.Size = New System.Drawing.Size(57, 20)
        Me.t_as.TabIndex = 36
        '
        'l_m_15
        '
        Me.l_m_15.AutoSize = True
        Me.l_m_15.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_15.Location = New System.Drawing.Point(23, 23)
        Me.l_m_15.Name = "l_m_15"
        Me.l_m_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_15.Size = New System.Drawing.Size(19, 13)
        Me.l_m_15.TabIndex = 38
        Me.l_m_15.Text = "As"
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(111, 23)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(24, 13)
        Me.l_m_13.TabIndex = 37
        Me.l_m_13.Text = "cm²"
        '
        'LRo1
        '
        Me.LRo1.BackColor = System.Drawing.SystemColors.Control
        Me.LRo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRo1.Location = New System.Drawing.Point(51, 43)
        Me.LRo1.Name = "LRo1"
        Me.LRo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRo1.Size = New System.Drawing.Size(57, 17)
        Me.LRo1.TabIndex = 71
        Me.LRo1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LRo1, "Cuantía geométrica de la armadura longitudinal principal de tracción")
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(19, 43)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(20, 13)
        Me.l_m_10.TabIndex = 70
        Me.l_m_10.Text = "r1"
        '
        'GrVu1
        '
        Me.GrVu1.BackColor = System.Drawing.SystemColors.Control
        Me.GrVu1.Controls.Add(Me.t_vcu)
        Me.GrVu1.Controls.Add(Me.l_m_24)
        Me.GrVu1.Controls.Add(Me.P_Vu1)
        Me.GrVu1.Controls.Add(Me.P_Vcu)
        Me.GrVu1.Controls.Add(Me.t_vu1)
        Me.GrVu1.Controls.Add(Me.l_m_14)
        Me.GrVu1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrVu1.Location = New System.Drawing.Point(8, 280)
        Me.GrVu1.Name = "GrVu1"
        Me.GrVu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrVu1.Size = New System.Drawing.Size(416, 62)
        Me.GrVu1.TabIndex = 119
        Me.GrVu1.TabStop = False
        Me.GrVu1.Text = "Vu1 en piezas con armadura de cortante"
        '
        't_vcu
        '
        Me.t_vcu.AutoSize = True
        Me.t_vcu.BackColor = System.Drawing.SystemColors.Control
        Me.t_vcu.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_vcu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_vcu.Location = New System.Drawing.Point(6, 37)
        Me.t_vcu.Name = "t_vcu"
        Me.t_vcu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_vcu.Size = New System.Drawing.Size(257, 13)
        Me.t_vcu.TabIndex = 26
        Me.t_vcu.Text = "Contribución del hormigón a esfuerzo cortante.  Vcu="
        '
        'l_m_24
        '
        Me.l_m_24.AutoSize = True
        Me.l_m_24.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_24.Location = New System.Drawing.Point(349, 37)
        Me.l_m_24.Name = "l_m_24"
        Me.l_m_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_24.Size = New System.Drawing.Size(21, 13)
        Me.l_m_24.TabIndex = 29
        Me.l_m_24.Text = "kN"
        '
        'P_Vu1
        '
        Me.P_Vu1.BackColor = System.Drawing.SystemColors.Control
        Me.P_Vu1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Vu1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Vu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Vu1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Vu1.Location = New System.Drawing.Point(285, 15)
        Me.P_Vu1.Name = "P_Vu1"
        Me.P_Vu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Vu1.Size = New System.Drawing.Size(65, 17)
        Me.P_Vu1.TabIndex = 106
        Me.P_Vu1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Vcu
        '
        Me.P_Vcu.BackColor = System.Drawing.SystemColors.Control
        Me.P_Vcu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Vcu.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Vcu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Vcu.Location = New System.Drawing.Point(285, 37)
        Me.P_Vcu.Name = "P_Vcu"
        Me.P_Vcu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Vcu.Size = New System.Drawing.Size(65, 17)
        Me.P_Vcu.TabIndex = 105
        Me.P_Vcu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        't_vu1
        '
        Me.t_vu1.AutoSize = True
        Me.t_vu1.BackColor = System.Drawing.SystemColors.Control
        Me.t_vu1.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_vu1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_vu1.Location = New System.Drawing.Point(6, 16)
        Me.t_vu1.Name = "t_vu1"
        Me.t_vu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_vu1.Size = New System.Drawing.Size(273, 13)
        Me.t_vu1.TabIndex = 21
        Me.t_vu1.Text = "Cortante agotamiento por compresión oblicua alma   Vu1"
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(351, 16)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(21, 13)
        Me.l_m_14.TabIndex = 22
        Me.l_m_14.Text = "kN"
        '
        't_vsu
        '
        Me.t_vsu.AutoSize = True
        Me.t_vsu.BackColor = System.Drawing.SystemColors.Control
        Me.t_vsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_vsu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_vsu.Location = New System.Drawing.Point(6, 21)
        Me.t_vsu.Name = "t_vsu"
        Me.t_vsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_vsu.Size = New System.Drawing.Size(266, 13)
        Me.t_vsu.TabIndex = 23
        Me.t_vsu.Text = "Contribución mínima necesaria de armadura.  Vsu min="
        '
        'l_m_18
        '
        Me.l_m_18.AutoSize = True
        Me.l_m_18.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_18.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_18.Location = New System.Drawing.Point(28, 42)
        Me.l_m_18.Name = "l_m_18"
        Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_18.Size = New System.Drawing.Size(16, 16)
        Me.l_m_18.TabIndex = 87
        Me.l_m_18.Text = "a"
        '
        'P_TipoDD
        '
        Me.P_TipoDD.BackColor = System.Drawing.SystemColors.Control
        Me.P_TipoDD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_TipoDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_TipoDD.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_TipoDD.Location = New System.Drawing.Point(16, 61)
        Me.P_TipoDD.Name = "P_TipoDD"
        Me.P_TipoDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_TipoDD.Size = New System.Drawing.Size(368, 17)
        Me.P_TipoDD.TabIndex = 110
        Me.P_TipoDD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_22
        '
        Me.l_m_22.AutoSize = True
        Me.l_m_22.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_22.Location = New System.Drawing.Point(140, 42)
        Me.l_m_22.Name = "l_m_22"
        Me.l_m_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_22.Size = New System.Drawing.Size(37, 13)
        Me.l_m_22.TabIndex = 27
        Me.l_m_22.Text = "cm²/m"
        '
        'l_m_20
        '
        Me.l_m_20.AutoSize = True
        Me.l_m_20.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Location = New System.Drawing.Point(349, 21)
        Me.l_m_20.Name = "l_m_20"
        Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_20.Size = New System.Drawing.Size(21, 13)
        Me.l_m_20.TabIndex = 25
        Me.l_m_20.Text = "kN"
        '
        'l_m_23
        '
        Me.l_m_23.AutoSize = True
        Me.l_m_23.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_23.Location = New System.Drawing.Point(182, 42)
        Me.l_m_23.Name = "l_m_23"
        Me.l_m_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_23.Size = New System.Drawing.Size(98, 13)
        Me.l_m_23.TabIndex = 28
        Me.l_m_23.Text = "Separación cálculo"
        '
        'P_SMin
        '
        Me.P_SMin.BackColor = System.Drawing.SystemColors.Control
        Me.P_SMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_SMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_SMin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_SMin.Location = New System.Drawing.Point(284, 82)
        Me.P_SMin.Name = "P_SMin"
        Me.P_SMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_SMin.Size = New System.Drawing.Size(65, 17)
        Me.P_SMin.TabIndex = 102
        Me.P_SMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_30
        '
        Me.l_m_30.AutoSize = True
        Me.l_m_30.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_30.Location = New System.Drawing.Point(347, 82)
        Me.l_m_30.Name = "l_m_30"
        Me.l_m_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_30.Size = New System.Drawing.Size(21, 13)
        Me.l_m_30.TabIndex = 30
        Me.l_m_30.Text = "cm"
        '
        'P_AAlfa
        '
        Me.P_AAlfa.BackColor = System.Drawing.SystemColors.Control
        Me.P_AAlfa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_AAlfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_AAlfa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_AAlfa.Location = New System.Drawing.Point(64, 40)
        Me.P_AAlfa.Name = "P_AAlfa"
        Me.P_AAlfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_AAlfa.Size = New System.Drawing.Size(72, 17)
        Me.P_AAlfa.TabIndex = 109
        Me.P_AAlfa.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_SCalc
        '
        Me.P_SCalc.BackColor = System.Drawing.SystemColors.Control
        Me.P_SCalc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_SCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_SCalc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_SCalc.Location = New System.Drawing.Point(284, 42)
        Me.P_SCalc.Name = "P_SCalc"
        Me.P_SCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_SCalc.Size = New System.Drawing.Size(65, 17)
        Me.P_SCalc.TabIndex = 103
        Me.P_SCalc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Vsu
        '
        Me.P_Vsu.BackColor = System.Drawing.SystemColors.Control
        Me.P_Vsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Vsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Vsu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Vsu.Location = New System.Drawing.Point(285, 21)
        Me.P_Vsu.Name = "P_Vsu"
        Me.P_Vsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Vsu.Size = New System.Drawing.Size(65, 17)
        Me.P_Vsu.TabIndex = 104
        Me.P_Vsu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_C_Vu1
        '
        Me.P_C_Vu1.BackColor = System.Drawing.SystemColors.Control
        Me.P_C_Vu1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_C_Vu1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_C_Vu1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_C_Vu1.Location = New System.Drawing.Point(373, 20)
        Me.P_C_Vu1.Name = "P_C_Vu1"
        Me.P_C_Vu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_C_Vu1.Size = New System.Drawing.Size(24, 17)
        Me.P_C_Vu1.TabIndex = 108
        Me.P_C_Vu1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_26
        '
        Me.l_m_26.AutoSize = True
        Me.l_m_26.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_26.Location = New System.Drawing.Point(348, 42)
        Me.l_m_26.Name = "l_m_26"
        Me.l_m_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_26.Size = New System.Drawing.Size(21, 13)
        Me.l_m_26.TabIndex = 34
        Me.l_m_26.Text = "cm"
        '
        'l_m_27
        '
        Me.l_m_27.AutoSize = True
        Me.l_m_27.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Location = New System.Drawing.Point(184, 82)
        Me.l_m_27.Name = "l_m_27"
        Me.l_m_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_27.Size = New System.Drawing.Size(98, 13)
        Me.l_m_27.TabIndex = 33
        Me.l_m_27.Text = "Separación mínima"
        '
        't_aalfa
        '
        Me.t_aalfa.AutoSize = True
        Me.t_aalfa.BackColor = System.Drawing.SystemColors.Control
        Me.t_aalfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_aalfa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_aalfa.Location = New System.Drawing.Point(17, 42)
        Me.t_aalfa.Name = "t_aalfa"
        Me.t_aalfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_aalfa.Size = New System.Drawing.Size(14, 13)
        Me.t_aalfa.TabIndex = 24
        Me.t_aalfa.Text = "A"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(30, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(14, 13)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "K"
        '
        'SSPK
        '
        Me.SSPK.BackColor = System.Drawing.SystemColors.Control
        Me.SSPK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SSPK.Cursor = System.Windows.Forms.Cursors.Default
        Me.SSPK.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SSPK.Location = New System.Drawing.Point(51, 17)
        Me.SSPK.Name = "SSPK"
        Me.SSPK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSPK.Size = New System.Drawing.Size(57, 17)
        Me.SSPK.TabIndex = 107
        Me.SSPK.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.SSPK, "Coeficiente por efecto del axil")
        '
        'l_m_19
        '
        Me.l_m_19.AutoSize = True
        Me.l_m_19.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_19.Location = New System.Drawing.Point(28, 43)
        Me.l_m_19.Name = "l_m_19"
        Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_19.Size = New System.Drawing.Size(21, 13)
        Me.l_m_19.TabIndex = 73
        Me.l_m_19.Text = "'cd"
        '
        'LSigmaCD
        '
        Me.LSigmaCD.BackColor = System.Drawing.SystemColors.Control
        Me.LSigmaCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSigmaCD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSigmaCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSigmaCD.Location = New System.Drawing.Point(51, 36)
        Me.LSigmaCD.Name = "LSigmaCD"
        Me.LSigmaCD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSigmaCD.Size = New System.Drawing.Size(57, 17)
        Me.LSigmaCD.TabIndex = 72
        Me.LSigmaCD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_36
        '
        Me.l_m_36.AutoSize = True
        Me.l_m_36.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_36.Location = New System.Drawing.Point(111, 82)
        Me.l_m_36.Name = "l_m_36"
        Me.l_m_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_36.Size = New System.Drawing.Size(15, 13)
        Me.l_m_36.TabIndex = 90
        Me.l_m_36.Text = "m"
        '
        'l_m_35
        '
        Me.l_m_35.AutoSize = True
        Me.l_m_35.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_35.Location = New System.Drawing.Point(30, 82)
        Me.l_m_35.Name = "l_m_35"
        Me.l_m_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_35.Size = New System.Drawing.Size(12, 13)
        Me.l_m_35.TabIndex = 89
        Me.l_m_35.Text = "z"
        '
        'LZ
        '
        Me.LZ.BackColor = System.Drawing.SystemColors.Control
        Me.LZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LZ.Location = New System.Drawing.Point(51, 80)
        Me.LZ.Name = "LZ"
        Me.LZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LZ.Size = New System.Drawing.Size(57, 17)
        Me.LZ.TabIndex = 88
        Me.LZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LZ, "Brazo mecánico")
        '
        'l_m_33
        '
        Me.l_m_33.AutoSize = True
        Me.l_m_33.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_33.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_33.Location = New System.Drawing.Point(30, 60)
        Me.l_m_33.Name = "l_m_33"
        Me.l_m_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_33.Size = New System.Drawing.Size(15, 16)
        Me.l_m_33.TabIndex = 81
        Me.l_m_33.Text = "b"
        '
        'LBeta
        '
        Me.LBeta.BackColor = System.Drawing.SystemColors.Control
        Me.LBeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBeta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBeta.Location = New System.Drawing.Point(51, 59)
        Me.LBeta.Name = "LBeta"
        Me.LBeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBeta.Size = New System.Drawing.Size(57, 17)
        Me.LBeta.TabIndex = 80
        Me.LBeta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_32
        '
        Me.l_m_32.AutoSize = True
        Me.l_m_32.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_32.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_32.Location = New System.Drawing.Point(26, 44)
        Me.l_m_32.Name = "l_m_32"
        Me.l_m_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_32.Size = New System.Drawing.Size(14, 13)
        Me.l_m_32.TabIndex = 79
        Me.l_m_32.Text = "a"
        '
        'LFyad
        '
        Me.LFyad.BackColor = System.Drawing.SystemColors.Control
        Me.LFyad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyad.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFyad.Location = New System.Drawing.Point(51, 37)
        Me.LFyad.Name = "LFyad"
        Me.LFyad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyad.Size = New System.Drawing.Size(57, 17)
        Me.LFyad.TabIndex = 78
        Me.LFyad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_31
        '
        Me.l_m_31.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_31.Location = New System.Drawing.Point(15, 41)
        Me.l_m_31.Name = "l_m_31"
        Me.l_m_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_31.Size = New System.Drawing.Size(44, 17)
        Me.l_m_31.TabIndex = 77
        Me.l_m_31.Text = "fy    ,d"
        '
        'l_m_29
        '
        Me.l_m_29.AutoSize = True
        Me.l_m_29.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_29.Location = New System.Drawing.Point(111, 38)
        Me.l_m_29.Name = "l_m_29"
        Me.l_m_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_29.Size = New System.Drawing.Size(39, 13)
        Me.l_m_29.TabIndex = 76
        Me.l_m_29.Text = "N/mm²"
        '
        'L_m_21
        '
        Me.L_m_21.AutoSize = True
        Me.L_m_21.BackColor = System.Drawing.SystemColors.Control
        Me.L_m_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_m_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L_m_21.Location = New System.Drawing.Point(111, 38)
        Me.L_m_21.Name = "L_m_21"
        Me.L_m_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_m_21.Size = New System.Drawing.Size(39, 13)
        Me.L_m_21.TabIndex = 75
        Me.L_m_21.Text = "N/mm²"
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.Font = New System.Drawing.Font("Symbol", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(15, 37)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(17, 17)
        Me.l_m_11.TabIndex = 74
        Me.l_m_11.Text = "s"
        '
        'LChi
        '
        Me.LChi.BackColor = System.Drawing.SystemColors.Control
        Me.LChi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LChi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LChi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LChi.Location = New System.Drawing.Point(51, 14)
        Me.LChi.Name = "LChi"
        Me.LChi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LChi.Size = New System.Drawing.Size(57, 17)
        Me.LChi.TabIndex = 69
        Me.LChi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(28, 13)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(13, 16)
        Me.l_m_7.TabIndex = 68
        Me.l_m_7.Text = "x"
        '
        'LIncT
        '
        Me.LIncT.BackColor = System.Drawing.SystemColors.Control
        Me.LIncT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIncT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIncT.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIncT.Location = New System.Drawing.Point(220, 540)
        Me.LIncT.Name = "LIncT"
        Me.LIncT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIncT.Size = New System.Drawing.Size(49, 17)
        Me.LIncT.TabIndex = 126
        Me.LIncT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LVsu
        '
        Me.LVsu.BackColor = System.Drawing.SystemColors.Control
        Me.LVsu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVsu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LVsu.Location = New System.Drawing.Point(61, 38)
        Me.LVsu.Name = "LVsu"
        Me.LVsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVsu.Size = New System.Drawing.Size(65, 21)
        Me.LVsu.TabIndex = 123
        Me.LVsu.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'f_vu2a
        '
        Me.f_vu2a.BackColor = System.Drawing.SystemColors.Control
        Me.f_vu2a.Controls.Add(Me.P_Puede)
        Me.f_vu2a.Controls.Add(Me.P_Vu2a)
        Me.f_vu2a.Controls.Add(Me.l_m_17)
        Me.f_vu2a.Controls.Add(Me.l_m_16)
        Me.f_vu2a.ForeColor = System.Drawing.SystemColors.ControlText
        Me.f_vu2a.Location = New System.Drawing.Point(8, 458)
        Me.f_vu2a.Name = "f_vu2a"
        Me.f_vu2a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_vu2a.Size = New System.Drawing.Size(416, 65)
        Me.f_vu2a.TabIndex = 121
        Me.f_vu2a.TabStop = False
        Me.f_vu2a.Visible = False
        '
        'P_Puede
        '
        Me.P_Puede.BackColor = System.Drawing.SystemColors.Control
        Me.P_Puede.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Puede.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Puede.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Puede.Location = New System.Drawing.Point(12, 40)
        Me.P_Puede.Name = "P_Puede"
        Me.P_Puede.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Puede.Size = New System.Drawing.Size(356, 17)
        Me.P_Puede.TabIndex = 109
        Me.P_Puede.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Vu2a
        '
        Me.P_Vu2a.BackColor = System.Drawing.SystemColors.Control
        Me.P_Vu2a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Vu2a.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Vu2a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Vu2a.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Vu2a.Location = New System.Drawing.Point(272, 20)
        Me.P_Vu2a.Name = "P_Vu2a"
        Me.P_Vu2a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Vu2a.Size = New System.Drawing.Size(65, 17)
        Me.P_Vu2a.TabIndex = 108
        Me.P_Vu2a.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_17
        '
        Me.l_m_17.AutoSize = True
        Me.l_m_17.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_17.Location = New System.Drawing.Point(344, 20)
        Me.l_m_17.Name = "l_m_17"
        Me.l_m_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_17.Size = New System.Drawing.Size(21, 13)
        Me.l_m_17.TabIndex = 41
        Me.l_m_17.Text = "kN"
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = True
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(8, 20)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(255, 13)
        Me.l_m_16.TabIndex = 40
        Me.l_m_16.Text = "Cortante de agotamiento por tracción en el alma Vu2"
        '
        'l_m_43
        '
        Me.l_m_43.AutoSize = True
        Me.l_m_43.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_43.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_43.Location = New System.Drawing.Point(352, 540)
        Me.l_m_43.Name = "l_m_43"
        Me.l_m_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_43.Size = New System.Drawing.Size(24, 13)
        Me.l_m_43.TabIndex = 130
        Me.l_m_43.Text = "cm²"
        '
        'LIncAs
        '
        Me.LIncAs.BackColor = System.Drawing.SystemColors.Control
        Me.LIncAs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIncAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIncAs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIncAs.Location = New System.Drawing.Point(300, 540)
        Me.LIncAs.Name = "LIncAs"
        Me.LIncAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIncAs.Size = New System.Drawing.Size(49, 17)
        Me.LIncAs.TabIndex = 129
        Me.LIncAs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_42
        '
        Me.l_m_42.AutoSize = True
        Me.l_m_42.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_42.Location = New System.Drawing.Point(272, 540)
        Me.l_m_42.Name = "l_m_42"
        Me.l_m_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_42.Size = New System.Drawing.Size(21, 13)
        Me.l_m_42.TabIndex = 128
        Me.l_m_42.Text = "kN"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(12, 540)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(200, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Incremento tensión armadura longitudinal"
        '
        'l_m_41
        '
        Me.l_m_41.AutoSize = True
        Me.l_m_41.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_41.Location = New System.Drawing.Point(7, 42)
        Me.l_m_41.Name = "l_m_41"
        Me.l_m_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_41.Size = New System.Drawing.Size(47, 13)
        Me.l_m_41.TabIndex = 125
        Me.l_m_41.Text = "Vsu final"
        '
        'l_m_40
        '
        Me.l_m_40.AutoSize = True
        Me.l_m_40.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_40.Location = New System.Drawing.Point(129, 42)
        Me.l_m_40.Name = "l_m_40"
        Me.l_m_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_40.Size = New System.Drawing.Size(21, 13)
        Me.l_m_40.TabIndex = 124
        Me.l_m_40.Text = "kN"
        '
        'LResultado
        '
        Me.LResultado.BackColor = System.Drawing.SystemColors.Control
        Me.LResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResultado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LResultado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LResultado.Location = New System.Drawing.Point(16, 62)
        Me.LResultado.Name = "LResultado"
        Me.LResultado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LResultado.Size = New System.Drawing.Size(133, 29)
        Me.LResultado.TabIndex = 122
        Me.LResultado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.TSB_Material, Me.ToolStripSeparator1, Me.TSB_ApoyoSimple, Me.ToolStripSeparator3, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 25)
        Me.ToolStrip1.TabIndex = 131
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(93, 22)
        Me.TSB_Calcular.Text = "(F5) &Calcular"
        '
        'TSB_Material
        '
        Me.TSB_Material.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Material.Image = My.Resources.Resources.Material
        Me.TSB_Material.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Material.Name = "TSB_Material"
        Me.TSB_Material.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Material.Text = "Modificar materiales"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "&Imprimir"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 563)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(612, 22)
        Me.StatusStrip1.TabIndex = 132
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(34, 17)
        Me.LInfo.Text = "Linfo"
        '
        'LAAlfaFinal
        '
        Me.LAAlfaFinal.BackColor = System.Drawing.SystemColors.Control
        Me.LAAlfaFinal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAAlfaFinal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAAlfaFinal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAAlfaFinal.Location = New System.Drawing.Point(61, 16)
        Me.LAAlfaFinal.Name = "LAAlfaFinal"
        Me.LAAlfaFinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAAlfaFinal.Size = New System.Drawing.Size(65, 21)
        Me.LAAlfaFinal.TabIndex = 133
        Me.LAAlfaFinal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(129, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "cm²/m"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(19, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(16, 16)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "a"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(7, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "A      final"
        '
        'GrArmado
        '
        Me.GrArmado.Controls.Add(Me.Label6)
        Me.GrArmado.Controls.Add(Me.Label8)
        Me.GrArmado.Controls.Add(Me.LResultado)
        Me.GrArmado.Controls.Add(Me.l_m_40)
        Me.GrArmado.Controls.Add(Me.LAAlfaFinal)
        Me.GrArmado.Controls.Add(Me.l_m_41)
        Me.GrArmado.Controls.Add(Me.Label7)
        Me.GrArmado.Controls.Add(Me.LVsu)
        Me.GrArmado.Location = New System.Drawing.Point(431, 460)
        Me.GrArmado.Name = "GrArmado"
        Me.GrArmado.Size = New System.Drawing.Size(172, 97)
        Me.GrArmado.TabIndex = 110
        Me.GrArmado.TabStop = False
        Me.GrArmado.Text = "Armado (para Vu2=Vrd)"
        '
        'GrCoefVu1
        '
        Me.GrCoefVu1.Controls.Add(Me.l_m_32)
        Me.GrCoefVu1.Controls.Add(Me.SSPK)
        Me.GrCoefVu1.Controls.Add(Me.l_m_36)
        Me.GrCoefVu1.Controls.Add(Me.l_m_35)
        Me.GrCoefVu1.Controls.Add(Me.Label1)
        Me.GrCoefVu1.Controls.Add(Me.LZ)
        Me.GrCoefVu1.Controls.Add(Me.l_m_33)
        Me.GrCoefVu1.Controls.Add(Me.LBeta)
        Me.GrCoefVu1.Controls.Add(Me.LFyad)
        Me.GrCoefVu1.Controls.Add(Me.l_m_29)
        Me.GrCoefVu1.Controls.Add(Me.l_m_31)
        Me.GrCoefVu1.Location = New System.Drawing.Point(431, 348)
        Me.GrCoefVu1.Name = "GrCoefVu1"
        Me.GrCoefVu1.Size = New System.Drawing.Size(172, 109)
        Me.GrCoefVu1.TabIndex = 113
        Me.GrCoefVu1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LChi)
        Me.GroupBox1.Controls.Add(Me.l_m_7)
        Me.GroupBox1.Controls.Add(Me.LSigmaCD)
        Me.GroupBox1.Controls.Add(Me.l_m_19)
        Me.GroupBox1.Controls.Add(Me.l_m_11)
        Me.GroupBox1.Controls.Add(Me.L_m_21)
        Me.GroupBox1.Location = New System.Drawing.Point(431, 280)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 62)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        '
        'GrArmaduraNecesaria
        '
        Me.GrArmaduraNecesaria.Controls.Add(Me.Label13)
        Me.GrArmaduraNecesaria.Controls.Add(Me.Label9)
        Me.GrArmaduraNecesaria.Controls.Add(Me.Label10)
        Me.GrArmaduraNecesaria.Controls.Add(Me.LAAlfaMin)
        Me.GrArmaduraNecesaria.Controls.Add(Me.Label12)
        Me.GrArmaduraNecesaria.Controls.Add(Me.t_vsu)
        Me.GrArmaduraNecesaria.Controls.Add(Me.t_aalfa)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_27)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_C_Vu1)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_Vsu)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_SCalc)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_18)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_AAlfa)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_TipoDD)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_22)
        Me.GrArmaduraNecesaria.Controls.Add(Me.P_SMin)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_20)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_23)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_26)
        Me.GrArmaduraNecesaria.Controls.Add(Me.l_m_30)
        Me.GrArmaduraNecesaria.Location = New System.Drawing.Point(8, 348)
        Me.GrArmaduraNecesaria.Name = "GrArmaduraNecesaria"
        Me.GrArmaduraNecesaria.Size = New System.Drawing.Size(417, 109)
        Me.GrArmaduraNecesaria.TabIndex = 133
        Me.GrArmaduraNecesaria.TabStop = False
        Me.GrArmaduraNecesaria.Text = "Armadura necesaria"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(40, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 115
        Me.Label13.Text = "min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(18, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "A"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(29, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "a"
        '
        'LAAlfaMin
        '
        Me.LAAlfaMin.BackColor = System.Drawing.SystemColors.Control
        Me.LAAlfaMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAAlfaMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAAlfaMin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAAlfaMin.Location = New System.Drawing.Point(65, 82)
        Me.LAAlfaMin.Name = "LAAlfaMin"
        Me.LAAlfaMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAAlfaMin.Size = New System.Drawing.Size(72, 17)
        Me.LAAlfaMin.TabIndex = 114
        Me.LAAlfaMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(141, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "cm²/m"
        '
        'GrPiezasSinArmadura
        '
        Me.GrPiezasSinArmadura.Controls.Add(Me.RaFisuradas)
        Me.GrPiezasSinArmadura.Controls.Add(Me.RaNoFisuradas)
        Me.GrPiezasSinArmadura.Location = New System.Drawing.Point(9, 280)
        Me.GrPiezasSinArmadura.Name = "GrPiezasSinArmadura"
        Me.GrPiezasSinArmadura.Size = New System.Drawing.Size(260, 62)
        Me.GrPiezasSinArmadura.TabIndex = 107
        Me.GrPiezasSinArmadura.TabStop = False
        Me.GrPiezasSinArmadura.Text = "Piezas sin armadura de cortante"
        '
        'RaFisuradas
        '
        Me.RaFisuradas.AutoSize = True
        Me.RaFisuradas.BackColor = System.Drawing.SystemColors.Control
        Me.RaFisuradas.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaFisuradas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaFisuradas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaFisuradas.Location = New System.Drawing.Point(9, 35)
        Me.RaFisuradas.Name = "RaFisuradas"
        Me.RaFisuradas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaFisuradas.Size = New System.Drawing.Size(199, 17)
        Me.RaFisuradas.TabIndex = 95
        Me.RaFisuradas.Text = "Zonas fisuradas a flexión (Md>Mfis,d)"
        Me.RaFisuradas.UseVisualStyleBackColor = False
        '
        'RaNoFisuradas
        '
        Me.RaNoFisuradas.AutoSize = True
        Me.RaNoFisuradas.BackColor = System.Drawing.SystemColors.Control
        Me.RaNoFisuradas.Checked = True
        Me.RaNoFisuradas.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaNoFisuradas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaNoFisuradas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaNoFisuradas.Location = New System.Drawing.Point(9, 19)
        Me.RaNoFisuradas.Name = "RaNoFisuradas"
        Me.RaNoFisuradas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaNoFisuradas.Size = New System.Drawing.Size(220, 17)
        Me.RaNoFisuradas.TabIndex = 94
        Me.RaNoFisuradas.TabStop = True
        Me.RaNoFisuradas.Text = "Zonas no fisuradas a flexión (Md<=Mfis,d)"
        Me.RaNoFisuradas.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CoFiMax)
        Me.GroupBox2.Controls.Add(Me.LFiMax)
        Me.GroupBox2.Controls.Add(Me.LLFiMax)
        Me.GroupBox2.Controls.Add(Me.CoFiMin)
        Me.GroupBox2.Controls.Add(Me.LFiMin)
        Me.GroupBox2.Controls.Add(Me.LLFiMin)
        Me.GroupBox2.Controls.Add(Me.ChHayArmaduraComprimida)
        Me.GroupBox2.Location = New System.Drawing.Point(220, 121)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(383, 40)
        Me.GroupBox2.TabIndex = 94
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Armadura longitudinal comprimida"
        '
        'CoFiMax
        '
        Me.CoFiMax.BackColor = System.Drawing.Color.White
        Me.CoFiMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiMax.Location = New System.Drawing.Point(298, 15)
        Me.CoFiMax.Name = "CoFiMax"
        Me.CoFiMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiMax.Size = New System.Drawing.Size(52, 21)
        Me.CoFiMax.TabIndex = 168
        Me.CoFiMax.Visible = False
        '
        'LFiMax
        '
        Me.LFiMax.AutoSize = True
        Me.LFiMax.BackColor = System.Drawing.SystemColors.Control
        Me.LFiMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFiMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LFiMax.Location = New System.Drawing.Point(261, 18)
        Me.LFiMax.Name = "LFiMax"
        Me.LFiMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFiMax.Size = New System.Drawing.Size(37, 13)
        Me.LFiMax.TabIndex = 166
        Me.LFiMax.Text = "Ø max"
        Me.LFiMax.Visible = False
        '
        'LLFiMax
        '
        Me.LLFiMax.AutoSize = True
        Me.LLFiMax.BackColor = System.Drawing.SystemColors.Control
        Me.LLFiMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLFiMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLFiMax.Location = New System.Drawing.Point(348, 18)
        Me.LLFiMax.Name = "LLFiMax"
        Me.LLFiMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLFiMax.Size = New System.Drawing.Size(23, 13)
        Me.LLFiMax.TabIndex = 167
        Me.LLFiMax.Text = "mm"
        Me.LLFiMax.Visible = False
        '
        'CoFiMin
        '
        Me.CoFiMin.BackColor = System.Drawing.Color.White
        Me.CoFiMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiMin.Location = New System.Drawing.Point(178, 15)
        Me.CoFiMin.Name = "CoFiMin"
        Me.CoFiMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiMin.Size = New System.Drawing.Size(52, 21)
        Me.CoFiMin.TabIndex = 165
        Me.CoFiMin.Visible = False
        '
        'LFiMin
        '
        Me.LFiMin.AutoSize = True
        Me.LFiMin.BackColor = System.Drawing.SystemColors.Control
        Me.LFiMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFiMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LFiMin.Location = New System.Drawing.Point(141, 18)
        Me.LFiMin.Name = "LFiMin"
        Me.LFiMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFiMin.Size = New System.Drawing.Size(34, 13)
        Me.LFiMin.TabIndex = 163
        Me.LFiMin.Text = "Ø min"
        Me.LFiMin.Visible = False
        '
        'LLFiMin
        '
        Me.LLFiMin.AutoSize = True
        Me.LLFiMin.BackColor = System.Drawing.SystemColors.Control
        Me.LLFiMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLFiMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLFiMin.Location = New System.Drawing.Point(228, 18)
        Me.LLFiMin.Name = "LLFiMin"
        Me.LLFiMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLFiMin.Size = New System.Drawing.Size(23, 13)
        Me.LLFiMin.TabIndex = 164
        Me.LLFiMin.Text = "mm"
        Me.LLFiMin.Visible = False
        '
        'ChHayArmaduraComprimida
        '
        Me.ChHayArmaduraComprimida.AutoSize = True
        Me.ChHayArmaduraComprimida.Location = New System.Drawing.Point(7, 17)
        Me.ChHayArmaduraComprimida.Name = "ChHayArmaduraComprimida"
        Me.ChHayArmaduraComprimida.Size = New System.Drawing.Size(124, 17)
        Me.ChHayArmaduraComprimida.TabIndex = 134
        Me.ChHayArmaduraComprimida.Text = "Hay arm. comprimida"
        Me.ChHayArmaduraComprimida.UseVisualStyleBackColor = True
        '
        'PIcture1
        '
        Me.PIcture1.BackColor = System.Drawing.SystemColors.Window
        Me.PIcture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIcture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PIcture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PIcture1.Image = CType(resources.GetObject("PIcture1.Image"), System.Drawing.Image)
        Me.PIcture1.Location = New System.Drawing.Point(182, 124)
        Me.PIcture1.Name = "PIcture1"
        Me.PIcture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PIcture1.Size = New System.Drawing.Size(34, 34)
        Me.PIcture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PIcture1.TabIndex = 47
        Me.PIcture1.TabStop = False
        '
        'TSB_ApoyoSimple
        '
        Me.TSB_ApoyoSimple.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_ApoyoSimple.Image = CType(resources.GetObject("TSB_ApoyoSimple.Image"), System.Drawing.Image)
        Me.TSB_ApoyoSimple.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApoyoSimple.Name = "TSB_ApoyoSimple"
        Me.TSB_ApoyoSimple.Size = New System.Drawing.Size(84, 22)
        Me.TSB_ApoyoSimple.Text = "Apoyo simple"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'FCortante
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(612, 585)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GrPiezasSinArmadura)
        Me.Controls.Add(Me.GrArmaduraNecesaria)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrVu1)
        Me.Controls.Add(Me.GrCoefVu1)
        Me.Controls.Add(Me.GrArmado)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LIncT)
        Me.Controls.Add(Me.f_vu2a)
        Me.Controls.Add(Me.l_m_43)
        Me.Controls.Add(Me.LIncAs)
        Me.Controls.Add(Me.l_m_42)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.p_as)
        Me.Controls.Add(Me.GrArmaduraDef)
        Me.Controls.Add(Me.f_esf)
        Me.Controls.Add(Me.LSepFinal)
        Me.Controls.Add(Me.PIcture1)
        Me.Controls.Add(Me.FrMaterial)
        Me.Controls.Add(Me.f_seccion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FCortante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cortante en elementos lineales, placas y losas (EHE Art. 44.2)"
        Me.f_seccion.ResumeLayout(False)
        Me.f_seccion.PerformLayout()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.f_esf.ResumeLayout(False)
        Me.f_esf.PerformLayout()
        Me.GrArmaduraDef.ResumeLayout(False)
        Me.GrArmaduraDef.PerformLayout()
        Me.p_as.ResumeLayout(False)
        Me.p_as.PerformLayout()
        Me.GrVu1.ResumeLayout(False)
        Me.GrVu1.PerformLayout()
        Me.f_vu2a.ResumeLayout(False)
        Me.f_vu2a.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GrArmado.ResumeLayout(False)
        Me.GrArmado.PerformLayout()
        Me.GrCoefVu1.ResumeLayout(False)
        Me.GrCoefVu1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrArmaduraNecesaria.ResumeLayout(False)
        Me.GrArmaduraNecesaria.PerformLayout()
        Me.GrPiezasSinArmadura.ResumeLayout(False)
        Me.GrPiezasSinArmadura.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PIcture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
