Partial Class FMuro
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMuro))
        Me.GrMuro = New System.Windows.Forms.GroupBox()
        Me.t_ei = New System.Windows.Forms.TextBox()
        Me.t_ed = New System.Windows.Forms.TextBox()
        Me.t_hm = New System.Windows.Forms.TextBox()
        Me.t_em = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.GrAcciones = New System.Windows.Forms.GroupBox()
        Me.GrAccionesExt = New System.Windows.Forms.GroupBox()
        Me.t_qc = New System.Windows.Forms.TextBox()
        Me.t_mc = New System.Windows.Forms.TextBox()
        Me.t_hc = New System.Windows.Forms.TextBox()
        Me.t_nc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.ChAccionesExt = New System.Windows.Forms.CheckBox()
        Me.GrLiquido = New System.Windows.Forms.GroupBox()
        Me.t_dl = New System.Windows.Forms.TextBox()
        Me.t_hl = New System.Windows.Forms.TextBox()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChLiquido = New System.Windows.Forms.CheckBox()
        Me.GrTierras = New System.Windows.Forms.GroupBox()
        Me.t_hnf = New System.Windows.Forms.TextBox()
        Me.t_q = New System.Windows.Forms.TextBox()
        Me.t_ht = New System.Windows.Forms.TextBox()
        Me.t_ds = New System.Windows.Forms.TextBox()
        Me.t_dd = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.BKa = New System.Windows.Forms.Button()
        Me.t_kah = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChTierras = New System.Windows.Forms.CheckBox()
        Me.GrZapata = New System.Windows.Forms.GroupBox()
        Me.TFi = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_DEF = New System.Windows.Forms.Label()
        Me.t_hz = New System.Windows.Forms.TextBox()
        Me.t_lz = New System.Windows.Forms.TextBox()
        Me.t_e = New System.Windows.Forms.TextBox()
        Me.l_m_18 = New System.Windows.Forms.Label()
        Me.l_m_17 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GrHipotesisI = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LPunz1 = New System.Windows.Forms.Label()
        Me.LTension1 = New System.Windows.Forms.Label()
        Me.LVuelco1 = New System.Windows.Forms.Label()
        Me.LDes1 = New System.Windows.Forms.Label()
        Me.l_e_3 = New System.Windows.Forms.Label()
        Me.l_e_2 = New System.Windows.Forms.Label()
        Me.l_e_1 = New System.Windows.Forms.Label()
        Me.l_e_0 = New System.Windows.Forms.Label()
        Me.LM1 = New System.Windows.Forms.Label()
        Me.LQ1 = New System.Windows.Forms.Label()
        Me.LN1 = New System.Windows.Forms.Label()
        Me.BFlexion1 = New System.Windows.Forms.Button()
        Me.BZapata1 = New System.Windows.Forms.Button()
        Me.BCortante1 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.PIcture1 = New System.Windows.Forms.PictureBox()
        Me.BCalcular = New System.Windows.Forms.Button()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.b_salir = New System.Windows.Forms.Button()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.BImprimirDibujo = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LPunz2 = New System.Windows.Forms.Label()
        Me.LTension2 = New System.Windows.Forms.Label()
        Me.LVuelco2 = New System.Windows.Forms.Label()
        Me.LDes2 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LM2 = New System.Windows.Forms.Label()
        Me.LQ2 = New System.Windows.Forms.Label()
        Me.LN2 = New System.Windows.Forms.Label()
        Me.BFlexion2 = New System.Windows.Forms.Button()
        Me.BZapata2 = New System.Windows.Forms.Button()
        Me.BCortante2 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LPunz3 = New System.Windows.Forms.Label()
        Me.LTension3 = New System.Windows.Forms.Label()
        Me.LVuelco3 = New System.Windows.Forms.Label()
        Me.LDes3 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LM3 = New System.Windows.Forms.Label()
        Me.LQ3 = New System.Windows.Forms.Label()
        Me.LN3 = New System.Windows.Forms.Label()
        Me.BFlexion3 = New System.Windows.Forms.Button()
        Me.BZapata3 = New System.Windows.Forms.Button()
        Me.BCortante3 = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GrMuro.SuspendLayout()
        Me.GrAcciones.SuspendLayout()
        Me.GrAccionesExt.SuspendLayout()
        Me.GrLiquido.SuspendLayout()
        Me.GrTierras.SuspendLayout()
        Me.GrZapata.SuspendLayout()
        Me.GrHipotesisI.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIcture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrMuro
        '
        Me.GrMuro.Controls.Add(Me.t_ei)
        Me.GrMuro.Controls.Add(Me.t_ed)
        Me.GrMuro.Controls.Add(Me.t_hm)
        Me.GrMuro.Controls.Add(Me.t_em)
        Me.GrMuro.Controls.Add(Me.Label2)
        Me.GrMuro.Controls.Add(Me.l_m_3)
        Me.GrMuro.Controls.Add(Me.Label1)
        Me.GrMuro.Controls.Add(Me.l_m_2)
        Me.GrMuro.Controls.Add(Me.l_ancho)
        Me.GrMuro.Controls.Add(Me.l_alto)
        Me.GrMuro.Controls.Add(Me.l_m_0)
        Me.GrMuro.Controls.Add(Me.l_m_1)
        Me.GrMuro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMuro.Location = New System.Drawing.Point(8, 4)
        Me.GrMuro.Name = "GrMuro"
        Me.GrMuro.Size = New System.Drawing.Size(252, 136)
        Me.GrMuro.TabIndex = 0
        Me.GrMuro.TabStop = False
        Me.GrMuro.Text = "Geometría de muro"
        '
        't_ei
        '
        Me.t_ei.AcceptsReturn = True
        Me.t_ei.BackColor = System.Drawing.Color.White
        Me.t_ei.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ei.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ei.Location = New System.Drawing.Point(172, 76)
        Me.t_ei.MaxLength = 0
        Me.t_ei.Name = "t_ei"
        Me.t_ei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ei.Size = New System.Drawing.Size(52, 20)
        Me.t_ei.TabIndex = 47
        Me.t_ei.Text = "0"
        '
        't_ed
        '
        Me.t_ed.AcceptsReturn = True
        Me.t_ed.BackColor = System.Drawing.Color.White
        Me.t_ed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ed.Location = New System.Drawing.Point(172, 56)
        Me.t_ed.MaxLength = 0
        Me.t_ed.Name = "t_ed"
        Me.t_ed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ed.Size = New System.Drawing.Size(52, 20)
        Me.t_ed.TabIndex = 46
        Me.t_ed.Text = "0"
        '
        't_hm
        '
        Me.t_hm.AcceptsReturn = True
        Me.t_hm.BackColor = System.Drawing.Color.White
        Me.t_hm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_hm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_hm.Location = New System.Drawing.Point(172, 16)
        Me.t_hm.MaxLength = 0
        Me.t_hm.Name = "t_hm"
        Me.t_hm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_hm.Size = New System.Drawing.Size(52, 20)
        Me.t_hm.TabIndex = 44
        '
        't_em
        '
        Me.t_em.AcceptsReturn = True
        Me.t_em.BackColor = System.Drawing.Color.White
        Me.t_em.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_em.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_em.Location = New System.Drawing.Point(172, 36)
        Me.t_em.MaxLength = 0
        Me.t_em.Name = "t_em"
        Me.t_em.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_em.Size = New System.Drawing.Size(52, 20)
        Me.t_em.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(145, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Incremento espesor izquierda"
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(228, 80)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(15, 13)
        Me.l_m_3.TabIndex = 54
        Me.l_m_3.Text = "m"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(8, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Incremento espesor derecha"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(228, 60)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(15, 13)
        Me.l_m_2.TabIndex = 52
        Me.l_m_2.Text = "m"
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.SystemColors.Control
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(8, 20)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(75, 13)
        Me.l_ancho.TabIndex = 51
        Me.l_ancho.Text = "Altura de muro"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(8, 40)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(141, 13)
        Me.l_alto.TabIndex = 50
        Me.l_alto.Text = "Espesor del muro en cabeza"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(228, 18)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 49
        Me.l_m_0.Text = "m"
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(228, 40)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 48
        Me.l_m_1.Text = "m"
        '
        'GrAcciones
        '
        Me.GrAcciones.Controls.Add(Me.GrAccionesExt)
        Me.GrAcciones.Controls.Add(Me.ChAccionesExt)
        Me.GrAcciones.Controls.Add(Me.GrLiquido)
        Me.GrAcciones.Controls.Add(Me.ChLiquido)
        Me.GrAcciones.Controls.Add(Me.GrTierras)
        Me.GrAcciones.Controls.Add(Me.ChTierras)
        Me.GrAcciones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrAcciones.Location = New System.Drawing.Point(8, 144)
        Me.GrAcciones.Name = "GrAcciones"
        Me.GrAcciones.Size = New System.Drawing.Size(252, 396)
        Me.GrAcciones.TabIndex = 1
        Me.GrAcciones.TabStop = False
        Me.GrAcciones.Text = "Definición de acciones"
        '
        'GrAccionesExt
        '
        Me.GrAccionesExt.Controls.Add(Me.t_qc)
        Me.GrAccionesExt.Controls.Add(Me.t_mc)
        Me.GrAccionesExt.Controls.Add(Me.t_hc)
        Me.GrAccionesExt.Controls.Add(Me.t_nc)
        Me.GrAccionesExt.Controls.Add(Me.Label14)
        Me.GrAccionesExt.Controls.Add(Me.l_m_14)
        Me.GrAccionesExt.Controls.Add(Me.Label13)
        Me.GrAccionesExt.Controls.Add(Me.l_m_13)
        Me.GrAccionesExt.Controls.Add(Me.Label12)
        Me.GrAccionesExt.Controls.Add(Me.l_m_12)
        Me.GrAccionesExt.Controls.Add(Me.Label15)
        Me.GrAccionesExt.Controls.Add(Me.l_m_11)
        Me.GrAccionesExt.Location = New System.Drawing.Point(4, 280)
        Me.GrAccionesExt.Name = "GrAccionesExt"
        Me.GrAccionesExt.Size = New System.Drawing.Size(244, 108)
        Me.GrAccionesExt.TabIndex = 157
        Me.GrAccionesExt.TabStop = False
        '
        't_qc
        '
        Me.t_qc.AcceptsReturn = True
        Me.t_qc.BackColor = System.Drawing.Color.White
        Me.t_qc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_qc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_qc.Location = New System.Drawing.Point(152, 52)
        Me.t_qc.MaxLength = 0
        Me.t_qc.Name = "t_qc"
        Me.t_qc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_qc.Size = New System.Drawing.Size(48, 20)
        Me.t_qc.TabIndex = 72
        '
        't_mc
        '
        Me.t_mc.AcceptsReturn = True
        Me.t_mc.BackColor = System.Drawing.Color.White
        Me.t_mc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mc.Location = New System.Drawing.Point(152, 72)
        Me.t_mc.MaxLength = 0
        Me.t_mc.Name = "t_mc"
        Me.t_mc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mc.Size = New System.Drawing.Size(48, 20)
        Me.t_mc.TabIndex = 73
        '
        't_hc
        '
        Me.t_hc.AcceptsReturn = True
        Me.t_hc.BackColor = System.Drawing.Color.White
        Me.t_hc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_hc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_hc.Location = New System.Drawing.Point(152, 12)
        Me.t_hc.MaxLength = 0
        Me.t_hc.Name = "t_hc"
        Me.t_hc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_hc.Size = New System.Drawing.Size(48, 20)
        Me.t_hc.TabIndex = 70
        '
        't_nc
        '
        Me.t_nc.AcceptsReturn = True
        Me.t_nc.BackColor = System.Drawing.Color.White
        Me.t_nc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nc.Location = New System.Drawing.Point(152, 32)
        Me.t_nc.MaxLength = 0
        Me.t_nc.Name = "t_nc"
        Me.t_nc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nc.Size = New System.Drawing.Size(48, 20)
        Me.t_nc.TabIndex = 71
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(8, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(127, 13)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Cortante   Q ( + derecha )"
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(208, 56)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(10, 13)
        Me.l_m_14.TabIndex = 81
        Me.l_m_14.Text = "t"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(8, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Flector M (+ horario)"
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(208, 76)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(18, 13)
        Me.l_m_13.TabIndex = 79
        Me.l_m_13.Text = "mt"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(8, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(106, 13)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "Altura pto. aplicación"
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(208, 16)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(15, 13)
        Me.l_m_12.TabIndex = 77
        Me.l_m_12.Text = "m"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(8, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 76
        Me.Label15.Text = "Axil  N ( + abajo )"
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(208, 36)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(10, 13)
        Me.l_m_11.TabIndex = 75
        Me.l_m_11.Text = "t"
        '
        'ChAccionesExt
        '
        Me.ChAccionesExt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAccionesExt.Location = New System.Drawing.Point(8, 264)
        Me.ChAccionesExt.Name = "ChAccionesExt"
        Me.ChAccionesExt.Size = New System.Drawing.Size(204, 16)
        Me.ChAccionesExt.TabIndex = 156
        Me.ChAccionesExt.Text = "Acciones exteriores puntuales"
        '
        'GrLiquido
        '
        Me.GrLiquido.Controls.Add(Me.t_dl)
        Me.GrLiquido.Controls.Add(Me.t_hl)
        Me.GrLiquido.Controls.Add(Me.l_m_10)
        Me.GrLiquido.Controls.Add(Me.Label11)
        Me.GrLiquido.Controls.Add(Me.l_m_9)
        Me.GrLiquido.Controls.Add(Me.Label10)
        Me.GrLiquido.Location = New System.Drawing.Point(4, 196)
        Me.GrLiquido.Name = "GrLiquido"
        Me.GrLiquido.Size = New System.Drawing.Size(244, 64)
        Me.GrLiquido.TabIndex = 155
        Me.GrLiquido.TabStop = False
        '
        't_dl
        '
        Me.t_dl.AcceptsReturn = True
        Me.t_dl.BackColor = System.Drawing.Color.White
        Me.t_dl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_dl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_dl.Location = New System.Drawing.Point(152, 36)
        Me.t_dl.MaxLength = 0
        Me.t_dl.Name = "t_dl"
        Me.t_dl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_dl.Size = New System.Drawing.Size(48, 20)
        Me.t_dl.TabIndex = 63
        Me.t_dl.Text = "1"
        '
        't_hl
        '
        Me.t_hl.AcceptsReturn = True
        Me.t_hl.BackColor = System.Drawing.Color.White
        Me.t_hl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_hl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_hl.Location = New System.Drawing.Point(152, 16)
        Me.t_hl.MaxLength = 0
        Me.t_hl.Name = "t_hl"
        Me.t_hl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_hl.Size = New System.Drawing.Size(48, 20)
        Me.t_hl.TabIndex = 62
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(204, 40)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(26, 13)
        Me.l_m_10.TabIndex = 66
        Me.l_m_10.Text = "t/m³"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(104, 13)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "Densidad del líquido"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(204, 20)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(15, 13)
        Me.l_m_9.TabIndex = 64
        Me.l_m_9.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Altura líquido sobre arranque"
        '
        'ChLiquido
        '
        Me.ChLiquido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChLiquido.Location = New System.Drawing.Point(8, 180)
        Me.ChLiquido.Name = "ChLiquido"
        Me.ChLiquido.Size = New System.Drawing.Size(204, 16)
        Me.ChLiquido.TabIndex = 154
        Me.ChLiquido.Text = "Líquido"
        '
        'GrTierras
        '
        Me.GrTierras.Controls.Add(Me.t_hnf)
        Me.GrTierras.Controls.Add(Me.t_q)
        Me.GrTierras.Controls.Add(Me.t_ht)
        Me.GrTierras.Controls.Add(Me.t_ds)
        Me.GrTierras.Controls.Add(Me.t_dd)
        Me.GrTierras.Controls.Add(Me.Label8)
        Me.GrTierras.Controls.Add(Me.l_m_8)
        Me.GrTierras.Controls.Add(Me.l_m_6)
        Me.GrTierras.Controls.Add(Me.Label7)
        Me.GrTierras.Controls.Add(Me.Label4)
        Me.GrTierras.Controls.Add(Me.l_m_4)
        Me.GrTierras.Controls.Add(Me.Label6)
        Me.GrTierras.Controls.Add(Me.l_m_5)
        Me.GrTierras.Controls.Add(Me.Label9)
        Me.GrTierras.Controls.Add(Me.l_m_7)
        Me.GrTierras.Controls.Add(Me.BKa)
        Me.GrTierras.Controls.Add(Me.t_kah)
        Me.GrTierras.Controls.Add(Me.Label5)
        Me.GrTierras.Location = New System.Drawing.Point(4, 36)
        Me.GrTierras.Name = "GrTierras"
        Me.GrTierras.Size = New System.Drawing.Size(244, 140)
        Me.GrTierras.TabIndex = 153
        Me.GrTierras.TabStop = False
        '
        't_hnf
        '
        Me.t_hnf.AcceptsReturn = True
        Me.t_hnf.BackColor = System.Drawing.Color.White
        Me.t_hnf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_hnf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_hnf.Location = New System.Drawing.Point(152, 92)
        Me.t_hnf.MaxLength = 0
        Me.t_hnf.Name = "t_hnf"
        Me.t_hnf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_hnf.Size = New System.Drawing.Size(45, 20)
        Me.t_hnf.TabIndex = 59
        '
        't_q
        '
        Me.t_q.AcceptsReturn = True
        Me.t_q.BackColor = System.Drawing.Color.White
        Me.t_q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_q.Location = New System.Drawing.Point(152, 112)
        Me.t_q.MaxLength = 0
        Me.t_q.Name = "t_q"
        Me.t_q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_q.Size = New System.Drawing.Size(45, 20)
        Me.t_q.TabIndex = 60
        '
        't_ht
        '
        Me.t_ht.AcceptsReturn = True
        Me.t_ht.BackColor = System.Drawing.Color.White
        Me.t_ht.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ht.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ht.Location = New System.Drawing.Point(152, 32)
        Me.t_ht.MaxLength = 0
        Me.t_ht.Name = "t_ht"
        Me.t_ht.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ht.Size = New System.Drawing.Size(45, 20)
        Me.t_ht.TabIndex = 56
        '
        't_ds
        '
        Me.t_ds.AcceptsReturn = True
        Me.t_ds.BackColor = System.Drawing.Color.White
        Me.t_ds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ds.Location = New System.Drawing.Point(152, 72)
        Me.t_ds.MaxLength = 0
        Me.t_ds.Name = "t_ds"
        Me.t_ds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ds.Size = New System.Drawing.Size(45, 20)
        Me.t_ds.TabIndex = 58
        '
        't_dd
        '
        Me.t_dd.AcceptsReturn = True
        Me.t_dd.BackColor = System.Drawing.Color.White
        Me.t_dd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_dd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_dd.Location = New System.Drawing.Point(152, 52)
        Me.t_dd.MaxLength = 0
        Me.t_dd.Name = "t_dd"
        Me.t_dd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_dd.Size = New System.Drawing.Size(45, 20)
        Me.t_dd.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(8, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Altura N.F. sobre arranque"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(200, 96)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(26, 13)
        Me.l_m_8.TabIndex = 69
        Me.l_m_8.Text = "t/m²"
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = True
        Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(200, 116)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(26, 13)
        Me.l_m_6.TabIndex = 61
        Me.l_m_6.Text = "t/m²"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(8, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(131, 13)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Sobrecarga en terreno    q"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(8, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(139, 13)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Altura tierras sobre arranque"
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(200, 36)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(15, 13)
        Me.l_m_4.TabIndex = 64
        Me.l_m_4.Text = "m"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(8, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Densidad sumergida"
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(200, 76)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(26, 13)
        Me.l_m_5.TabIndex = 66
        Me.l_m_5.Text = "t/m³"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(8, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Densidad seca"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(200, 56)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(26, 13)
        Me.l_m_7.TabIndex = 68
        Me.l_m_7.Text = "t/m³"
        '
        'BKa
        '
        Me.BKa.Location = New System.Drawing.Point(200, 12)
        Me.BKa.Name = "BKa"
        Me.BKa.Size = New System.Drawing.Size(36, 20)
        Me.BKa.TabIndex = 49
        Me.BKa.Text = "..."
        '
        't_kah
        '
        Me.t_kah.AcceptsReturn = True
        Me.t_kah.BackColor = System.Drawing.Color.White
        Me.t_kah.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_kah.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_kah.Location = New System.Drawing.Point(152, 12)
        Me.t_kah.MaxLength = 0
        Me.t_kah.Name = "t_kah"
        Me.t_kah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_kah.Size = New System.Drawing.Size(45, 20)
        Me.t_kah.TabIndex = 48
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(135, 13)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Coef. empuje activo     Kah"
        '
        'ChTierras
        '
        Me.ChTierras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTierras.Location = New System.Drawing.Point(8, 20)
        Me.ChTierras.Name = "ChTierras"
        Me.ChTierras.Size = New System.Drawing.Size(204, 16)
        Me.ChTierras.TabIndex = 152
        Me.ChTierras.Text = "Tierras"
        '
        'GrZapata
        '
        Me.GrZapata.Controls.Add(Me.TFi)
        Me.GrZapata.Controls.Add(Me.Label3)
        Me.GrZapata.Controls.Add(Me.L_DEF)
        Me.GrZapata.Controls.Add(Me.t_hz)
        Me.GrZapata.Controls.Add(Me.t_lz)
        Me.GrZapata.Controls.Add(Me.t_e)
        Me.GrZapata.Controls.Add(Me.l_m_18)
        Me.GrZapata.Controls.Add(Me.l_m_17)
        Me.GrZapata.Controls.Add(Me.Label30)
        Me.GrZapata.Controls.Add(Me.Label29)
        Me.GrZapata.Controls.Add(Me.l_m_16)
        Me.GrZapata.Controls.Add(Me.Label28)
        Me.GrZapata.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrZapata.Location = New System.Drawing.Point(264, 4)
        Me.GrZapata.Name = "GrZapata"
        Me.GrZapata.Size = New System.Drawing.Size(212, 136)
        Me.GrZapata.TabIndex = 2
        Me.GrZapata.TabStop = False
        Me.GrZapata.Text = "Geometría de zapata"
        '
        'TFi
        '
        Me.TFi.AcceptsReturn = True
        Me.TFi.BackColor = System.Drawing.Color.White
        Me.TFi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFi.Location = New System.Drawing.Point(140, 108)
        Me.TFi.MaxLength = 0
        Me.TFi.Name = "TFi"
        Me.TFi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFi.Size = New System.Drawing.Size(45, 20)
        Me.TFi.TabIndex = 141
        Me.TFi.Text = "----"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(4, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "Coef.rozam.suelo-zapata"
        '
        'L_DEF
        '
        Me.L_DEF.BackColor = System.Drawing.SystemColors.Control
        Me.L_DEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_DEF.ForeColor = System.Drawing.Color.Black
        Me.L_DEF.Location = New System.Drawing.Point(16, 84)
        Me.L_DEF.Name = "L_DEF"
        Me.L_DEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_DEF.Size = New System.Drawing.Size(184, 13)
        Me.L_DEF.TabIndex = 138
        Me.L_DEF.Text = "---"
        Me.L_DEF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        't_hz
        '
        Me.t_hz.AcceptsReturn = True
        Me.t_hz.BackColor = System.Drawing.Color.White
        Me.t_hz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_hz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_hz.Location = New System.Drawing.Point(140, 32)
        Me.t_hz.MaxLength = 0
        Me.t_hz.Name = "t_hz"
        Me.t_hz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_hz.Size = New System.Drawing.Size(45, 20)
        Me.t_hz.TabIndex = 100
        '
        't_lz
        '
        Me.t_lz.AcceptsReturn = True
        Me.t_lz.BackColor = System.Drawing.Color.White
        Me.t_lz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_lz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_lz.Location = New System.Drawing.Point(140, 12)
        Me.t_lz.MaxLength = 0
        Me.t_lz.Name = "t_lz"
        Me.t_lz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_lz.Size = New System.Drawing.Size(45, 20)
        Me.t_lz.TabIndex = 99
        '
        't_e
        '
        Me.t_e.AcceptsReturn = True
        Me.t_e.BackColor = System.Drawing.Color.White
        Me.t_e.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_e.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_e.Location = New System.Drawing.Point(140, 52)
        Me.t_e.MaxLength = 0
        Me.t_e.Name = "t_e"
        Me.t_e.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_e.Size = New System.Drawing.Size(45, 20)
        Me.t_e.TabIndex = 101
        '
        'l_m_18
        '
        Me.l_m_18.AutoSize = True
        Me.l_m_18.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_18.Location = New System.Drawing.Point(188, 36)
        Me.l_m_18.Name = "l_m_18"
        Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_18.Size = New System.Drawing.Size(15, 13)
        Me.l_m_18.TabIndex = 102
        Me.l_m_18.Text = "m"
        '
        'l_m_17
        '
        Me.l_m_17.AutoSize = True
        Me.l_m_17.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_17.Location = New System.Drawing.Point(188, 15)
        Me.l_m_17.Name = "l_m_17"
        Me.l_m_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_17.Size = New System.Drawing.Size(15, 13)
        Me.l_m_17.TabIndex = 103
        Me.l_m_17.Text = "m"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(8, 36)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(124, 17)
        Me.Label30.TabIndex = 107
        Me.Label30.Text = "Canto de la zapata"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(8, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(120, 17)
        Me.Label29.TabIndex = 106
        Me.Label29.Text = "Largo de zapata"
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = True
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(188, 56)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(15, 13)
        Me.l_m_16.TabIndex = 105
        Me.l_m_16.Text = "m"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(8, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(132, 17)
        Me.Label28.TabIndex = 104
        Me.Label28.Text = "Excentricidad del muro"
        '
        'GrHipotesisI
        '
        Me.GrHipotesisI.Controls.Add(Me.GroupBox1)
        Me.GrHipotesisI.Controls.Add(Me.LM1)
        Me.GrHipotesisI.Controls.Add(Me.LQ1)
        Me.GrHipotesisI.Controls.Add(Me.LN1)
        Me.GrHipotesisI.Controls.Add(Me.BFlexion1)
        Me.GrHipotesisI.Controls.Add(Me.BZapata1)
        Me.GrHipotesisI.Controls.Add(Me.BCortante1)
        Me.GrHipotesisI.Controls.Add(Me.Label20)
        Me.GrHipotesisI.Controls.Add(Me.Label19)
        Me.GrHipotesisI.Controls.Add(Me.Label18)
        Me.GrHipotesisI.Controls.Add(Me.Label17)
        Me.GrHipotesisI.Controls.Add(Me.Label21)
        Me.GrHipotesisI.Controls.Add(Me.Label22)
        Me.GrHipotesisI.Controls.Add(Me.Label16)
        Me.GrHipotesisI.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrHipotesisI.Location = New System.Drawing.Point(264, 144)
        Me.GrHipotesisI.Name = "GrHipotesisI"
        Me.GrHipotesisI.Size = New System.Drawing.Size(432, 116)
        Me.GrHipotesisI.TabIndex = 3
        Me.GrHipotesisI.TabStop = False
        Me.GrHipotesisI.Text = "Hipótesis I"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LPunz1)
        Me.GroupBox1.Controls.Add(Me.LTension1)
        Me.GroupBox1.Controls.Add(Me.LVuelco1)
        Me.GroupBox1.Controls.Add(Me.LDes1)
        Me.GroupBox1.Controls.Add(Me.l_e_3)
        Me.GroupBox1.Controls.Add(Me.l_e_2)
        Me.GroupBox1.Controls.Add(Me.l_e_1)
        Me.GroupBox1.Controls.Add(Me.l_e_0)
        Me.GroupBox1.Location = New System.Drawing.Point(280, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 80)
        Me.GroupBox1.TabIndex = 156
        Me.GroupBox1.TabStop = False
        '
        'LPunz1
        '
        Me.LPunz1.BackColor = System.Drawing.SystemColors.Control
        Me.LPunz1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunz1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPunz1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPunz1.Location = New System.Drawing.Point(88, 60)
        Me.LPunz1.Name = "LPunz1"
        Me.LPunz1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPunz1.Size = New System.Drawing.Size(48, 17)
        Me.LPunz1.TabIndex = 157
        Me.LPunz1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTension1
        '
        Me.LTension1.BackColor = System.Drawing.SystemColors.Control
        Me.LTension1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTension1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTension1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTension1.Location = New System.Drawing.Point(88, 44)
        Me.LTension1.Name = "LTension1"
        Me.LTension1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTension1.Size = New System.Drawing.Size(48, 17)
        Me.LTension1.TabIndex = 156
        Me.LTension1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LVuelco1
        '
        Me.LVuelco1.BackColor = System.Drawing.SystemColors.Control
        Me.LVuelco1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVuelco1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVuelco1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVuelco1.Location = New System.Drawing.Point(88, 28)
        Me.LVuelco1.Name = "LVuelco1"
        Me.LVuelco1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVuelco1.Size = New System.Drawing.Size(48, 17)
        Me.LVuelco1.TabIndex = 155
        Me.LVuelco1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDes1
        '
        Me.LDes1.BackColor = System.Drawing.SystemColors.Control
        Me.LDes1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDes1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDes1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDes1.Location = New System.Drawing.Point(88, 12)
        Me.LDes1.Name = "LDes1"
        Me.LDes1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDes1.Size = New System.Drawing.Size(48, 17)
        Me.LDes1.TabIndex = 154
        Me.LDes1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_e_3
        '
        Me.l_e_3.AutoSize = True
        Me.l_e_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_e_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_e_3.Location = New System.Drawing.Point(4, 60)
        Me.l_e_3.Name = "l_e_3"
        Me.l_e_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_e_3.Size = New System.Drawing.Size(80, 13)
        Me.l_e_3.TabIndex = 120
        Me.l_e_3.Text = "Punzonamiento"
        '
        'l_e_2
        '
        Me.l_e_2.AutoSize = True
        Me.l_e_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_e_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_e_2.Location = New System.Drawing.Point(4, 44)
        Me.l_e_2.Name = "l_e_2"
        Me.l_e_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_e_2.Size = New System.Drawing.Size(70, 13)
        Me.l_e_2.TabIndex = 119
        Me.l_e_2.Text = "Tensión max."
        '
        'l_e_1
        '
        Me.l_e_1.AutoSize = True
        Me.l_e_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_e_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_e_1.Location = New System.Drawing.Point(4, 28)
        Me.l_e_1.Name = "l_e_1"
        Me.l_e_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_e_1.Size = New System.Drawing.Size(40, 13)
        Me.l_e_1.TabIndex = 118
        Me.l_e_1.Text = "Vuelco"
        '
        'l_e_0
        '
        Me.l_e_0.AutoSize = True
        Me.l_e_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_e_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_e_0.Location = New System.Drawing.Point(4, 12)
        Me.l_e_0.Name = "l_e_0"
        Me.l_e_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_e_0.Size = New System.Drawing.Size(72, 13)
        Me.l_e_0.TabIndex = 117
        Me.l_e_0.Text = "Deslizamiento"
        '
        'LM1
        '
        Me.LM1.BackColor = System.Drawing.SystemColors.Control
        Me.LM1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LM1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LM1.Location = New System.Drawing.Point(36, 88)
        Me.LM1.Name = "LM1"
        Me.LM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LM1.Size = New System.Drawing.Size(108, 17)
        Me.LM1.TabIndex = 155
        Me.LM1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LQ1
        '
        Me.LQ1.BackColor = System.Drawing.SystemColors.Control
        Me.LQ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LQ1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LQ1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LQ1.Location = New System.Drawing.Point(36, 68)
        Me.LQ1.Name = "LQ1"
        Me.LQ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LQ1.Size = New System.Drawing.Size(108, 17)
        Me.LQ1.TabIndex = 154
        Me.LQ1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LN1
        '
        Me.LN1.BackColor = System.Drawing.SystemColors.Control
        Me.LN1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LN1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LN1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LN1.Location = New System.Drawing.Point(36, 48)
        Me.LN1.Name = "LN1"
        Me.LN1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LN1.Size = New System.Drawing.Size(108, 17)
        Me.LN1.TabIndex = 153
        Me.LN1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BFlexion1
        '
        Me.BFlexion1.BackColor = System.Drawing.SystemColors.Control
        Me.BFlexion1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlexion1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlexion1.Location = New System.Drawing.Point(176, 84)
        Me.BFlexion1.Name = "BFlexion1"
        Me.BFlexion1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlexion1.Size = New System.Drawing.Size(96, 20)
        Me.BFlexion1.TabIndex = 152
        Me.BFlexion1.Text = "Armado flexión"
        Me.BFlexion1.UseVisualStyleBackColor = False
        '
        'BZapata1
        '
        Me.BZapata1.BackColor = System.Drawing.SystemColors.Control
        Me.BZapata1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZapata1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZapata1.Location = New System.Drawing.Point(176, 44)
        Me.BZapata1.Name = "BZapata1"
        Me.BZapata1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZapata1.Size = New System.Drawing.Size(96, 20)
        Me.BZapata1.TabIndex = 150
        Me.BZapata1.Text = "Zapata"
        Me.BZapata1.UseVisualStyleBackColor = False
        '
        'BCortante1
        '
        Me.BCortante1.BackColor = System.Drawing.SystemColors.Control
        Me.BCortante1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCortante1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCortante1.Location = New System.Drawing.Point(176, 64)
        Me.BCortante1.Name = "BCortante1"
        Me.BCortante1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCortante1.Size = New System.Drawing.Size(96, 20)
        Me.BCortante1.TabIndex = 151
        Me.BCortante1.Text = "Armado cortante"
        Me.BCortante1.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(148, 88)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 149
        Me.Label20.Text = "mt"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(148, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "t"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(148, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(10, 13)
        Me.Label18.TabIndex = 147
        Me.Label18.Text = "t"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(4, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 146
        Me.Label17.Text = "N1 ="
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(4, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(30, 13)
        Me.Label21.TabIndex = 145
        Me.Label21.Text = "Q1 ="
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(4, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 144
        Me.Label22.Text = "M1 ="
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.Purple
        Me.Label16.Location = New System.Drawing.Point(4, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(420, 16)
        Me.Label16.TabIndex = 143
        Me.Label16.Text = "Líquido + cargas puntuales + p.p."
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P1.Location = New System.Drawing.Point(484, 4)
        Me.P1.Name = "P1"
        Me.P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P1.Size = New System.Drawing.Size(148, 133)
        Me.P1.TabIndex = 149
        Me.P1.TabStop = False
        '
        'PIcture1
        '
        Me.PIcture1.BackColor = System.Drawing.SystemColors.Window
        Me.PIcture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIcture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PIcture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PIcture1.Image = CType(resources.GetObject("PIcture1.Image"), System.Drawing.Image)
        Me.PIcture1.Location = New System.Drawing.Point(680, 104)
        Me.PIcture1.Name = "PIcture1"
        Me.PIcture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PIcture1.Size = New System.Drawing.Size(34, 34)
        Me.PIcture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PIcture1.TabIndex = 148
        Me.PIcture1.TabStop = False
        '
        'BCalcular
        '
        Me.BCalcular.BackColor = System.Drawing.SystemColors.Control
        Me.BCalcular.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCalcular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCalcular.Location = New System.Drawing.Point(636, 4)
        Me.BCalcular.Name = "BCalcular"
        Me.BCalcular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCalcular.Size = New System.Drawing.Size(81, 29)
        Me.BCalcular.TabIndex = 145
        Me.BCalcular.Text = "&Calcular"
        Me.BCalcular.UseVisualStyleBackColor = False
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Location = New System.Drawing.Point(636, 36)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(81, 29)
        Me.BImprimir.TabIndex = 146
        Me.BImprimir.Text = "&Imprimir"
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'b_salir
        '
        Me.b_salir.BackColor = System.Drawing.SystemColors.Control
        Me.b_salir.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_salir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_salir.Location = New System.Drawing.Point(636, 68)
        Me.b_salir.Name = "b_salir"
        Me.b_salir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_salir.Size = New System.Drawing.Size(81, 29)
        Me.b_salir.TabIndex = 147
        Me.b_salir.Text = "Ce&rrar"
        Me.b_salir.UseVisualStyleBackColor = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(636, 104)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 150
        Me.Image1.TabStop = False
        '
        'BImprimirDibujo
        '
        Me.BImprimirDibujo.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimirDibujo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimirDibujo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimirDibujo.Location = New System.Drawing.Point(572, 8)
        Me.BImprimirDibujo.Name = "BImprimirDibujo"
        Me.BImprimirDibujo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimirDibujo.Size = New System.Drawing.Size(56, 20)
        Me.BImprimirDibujo.TabIndex = 151
        Me.BImprimirDibujo.Text = "&Imprimir"
        Me.BImprimirDibujo.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.LM2)
        Me.GroupBox2.Controls.Add(Me.LQ2)
        Me.GroupBox2.Controls.Add(Me.LN2)
        Me.GroupBox2.Controls.Add(Me.BFlexion2)
        Me.GroupBox2.Controls.Add(Me.BZapata2)
        Me.GroupBox2.Controls.Add(Me.BCortante2)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(264, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(432, 116)
        Me.GroupBox2.TabIndex = 152
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hipótesis II"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LPunz2)
        Me.GroupBox3.Controls.Add(Me.LTension2)
        Me.GroupBox3.Controls.Add(Me.LVuelco2)
        Me.GroupBox3.Controls.Add(Me.LDes2)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Location = New System.Drawing.Point(280, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(144, 80)
        Me.GroupBox3.TabIndex = 156
        Me.GroupBox3.TabStop = False
        '
        'LPunz2
        '
        Me.LPunz2.BackColor = System.Drawing.SystemColors.Control
        Me.LPunz2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunz2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPunz2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPunz2.Location = New System.Drawing.Point(88, 60)
        Me.LPunz2.Name = "LPunz2"
        Me.LPunz2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPunz2.Size = New System.Drawing.Size(48, 17)
        Me.LPunz2.TabIndex = 157
        Me.LPunz2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTension2
        '
        Me.LTension2.BackColor = System.Drawing.SystemColors.Control
        Me.LTension2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTension2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTension2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTension2.Location = New System.Drawing.Point(88, 44)
        Me.LTension2.Name = "LTension2"
        Me.LTension2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTension2.Size = New System.Drawing.Size(48, 17)
        Me.LTension2.TabIndex = 156
        Me.LTension2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LVuelco2
        '
        Me.LVuelco2.BackColor = System.Drawing.SystemColors.Control
        Me.LVuelco2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVuelco2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVuelco2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVuelco2.Location = New System.Drawing.Point(88, 28)
        Me.LVuelco2.Name = "LVuelco2"
        Me.LVuelco2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVuelco2.Size = New System.Drawing.Size(48, 17)
        Me.LVuelco2.TabIndex = 155
        Me.LVuelco2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDes2
        '
        Me.LDes2.BackColor = System.Drawing.SystemColors.Control
        Me.LDes2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDes2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDes2.Location = New System.Drawing.Point(88, 12)
        Me.LDes2.Name = "LDes2"
        Me.LDes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDes2.Size = New System.Drawing.Size(48, 17)
        Me.LDes2.TabIndex = 154
        Me.LDes2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(4, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 120
        Me.Label27.Text = "Punzonamiento"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(4, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(70, 13)
        Me.Label31.TabIndex = 119
        Me.Label31.Text = "Tensión max."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(4, 28)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 118
        Me.Label32.Text = "Vuelco"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(4, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 117
        Me.Label33.Text = "Deslizamiento"
        '
        'LM2
        '
        Me.LM2.BackColor = System.Drawing.SystemColors.Control
        Me.LM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LM2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LM2.Location = New System.Drawing.Point(36, 88)
        Me.LM2.Name = "LM2"
        Me.LM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LM2.Size = New System.Drawing.Size(108, 17)
        Me.LM2.TabIndex = 155
        Me.LM2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LQ2
        '
        Me.LQ2.BackColor = System.Drawing.SystemColors.Control
        Me.LQ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LQ2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LQ2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LQ2.Location = New System.Drawing.Point(36, 68)
        Me.LQ2.Name = "LQ2"
        Me.LQ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LQ2.Size = New System.Drawing.Size(108, 17)
        Me.LQ2.TabIndex = 154
        Me.LQ2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LN2
        '
        Me.LN2.BackColor = System.Drawing.SystemColors.Control
        Me.LN2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LN2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LN2.Location = New System.Drawing.Point(36, 48)
        Me.LN2.Name = "LN2"
        Me.LN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LN2.Size = New System.Drawing.Size(108, 17)
        Me.LN2.TabIndex = 153
        Me.LN2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BFlexion2
        '
        Me.BFlexion2.BackColor = System.Drawing.SystemColors.Control
        Me.BFlexion2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlexion2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlexion2.Location = New System.Drawing.Point(176, 84)
        Me.BFlexion2.Name = "BFlexion2"
        Me.BFlexion2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlexion2.Size = New System.Drawing.Size(96, 20)
        Me.BFlexion2.TabIndex = 152
        Me.BFlexion2.Text = "Armado flexión"
        Me.BFlexion2.UseVisualStyleBackColor = False
        '
        'BZapata2
        '
        Me.BZapata2.BackColor = System.Drawing.SystemColors.Control
        Me.BZapata2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZapata2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZapata2.Location = New System.Drawing.Point(176, 44)
        Me.BZapata2.Name = "BZapata2"
        Me.BZapata2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZapata2.Size = New System.Drawing.Size(96, 20)
        Me.BZapata2.TabIndex = 150
        Me.BZapata2.Text = "Zapata"
        Me.BZapata2.UseVisualStyleBackColor = False
        '
        'BCortante2
        '
        Me.BCortante2.BackColor = System.Drawing.SystemColors.Control
        Me.BCortante2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCortante2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCortante2.Location = New System.Drawing.Point(176, 64)
        Me.BCortante2.Name = "BCortante2"
        Me.BCortante2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCortante2.Size = New System.Drawing.Size(96, 20)
        Me.BCortante2.TabIndex = 151
        Me.BCortante2.Text = "Armado cortante"
        Me.BCortante2.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(148, 88)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(18, 13)
        Me.Label37.TabIndex = 149
        Me.Label37.Text = "mt"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label38.Location = New System.Drawing.Point(148, 68)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(10, 13)
        Me.Label38.TabIndex = 148
        Me.Label38.Text = "t"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(148, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(10, 13)
        Me.Label39.TabIndex = 147
        Me.Label39.Text = "t"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(4, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(30, 13)
        Me.Label40.TabIndex = 146
        Me.Label40.Text = "N2 ="
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Location = New System.Drawing.Point(4, 68)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(30, 13)
        Me.Label41.TabIndex = 145
        Me.Label41.Text = "Q2 ="
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(4, 88)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 144
        Me.Label42.Text = "M2 ="
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.Color.Purple
        Me.Label43.Location = New System.Drawing.Point(4, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(420, 16)
        Me.Label43.TabIndex = 143
        Me.Label43.Text = "Tierras + N.F. + q + cargas puntuales + p.p."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.LM3)
        Me.GroupBox4.Controls.Add(Me.LQ3)
        Me.GroupBox4.Controls.Add(Me.LN3)
        Me.GroupBox4.Controls.Add(Me.BFlexion3)
        Me.GroupBox4.Controls.Add(Me.BZapata3)
        Me.GroupBox4.Controls.Add(Me.BCortante3)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(264, 388)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(432, 116)
        Me.GroupBox4.TabIndex = 153
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Hipótesis III"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LPunz3)
        Me.GroupBox5.Controls.Add(Me.LTension3)
        Me.GroupBox5.Controls.Add(Me.LVuelco3)
        Me.GroupBox5.Controls.Add(Me.LDes3)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Location = New System.Drawing.Point(280, 32)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(144, 80)
        Me.GroupBox5.TabIndex = 156
        Me.GroupBox5.TabStop = False
        '
        'LPunz3
        '
        Me.LPunz3.BackColor = System.Drawing.SystemColors.Control
        Me.LPunz3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunz3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPunz3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPunz3.Location = New System.Drawing.Point(88, 60)
        Me.LPunz3.Name = "LPunz3"
        Me.LPunz3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPunz3.Size = New System.Drawing.Size(48, 17)
        Me.LPunz3.TabIndex = 157
        Me.LPunz3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTension3
        '
        Me.LTension3.BackColor = System.Drawing.SystemColors.Control
        Me.LTension3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTension3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTension3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTension3.Location = New System.Drawing.Point(88, 44)
        Me.LTension3.Name = "LTension3"
        Me.LTension3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTension3.Size = New System.Drawing.Size(48, 17)
        Me.LTension3.TabIndex = 156
        Me.LTension3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LVuelco3
        '
        Me.LVuelco3.BackColor = System.Drawing.SystemColors.Control
        Me.LVuelco3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVuelco3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVuelco3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVuelco3.Location = New System.Drawing.Point(88, 28)
        Me.LVuelco3.Name = "LVuelco3"
        Me.LVuelco3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVuelco3.Size = New System.Drawing.Size(48, 17)
        Me.LVuelco3.TabIndex = 155
        Me.LVuelco3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDes3
        '
        Me.LDes3.BackColor = System.Drawing.SystemColors.Control
        Me.LDes3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDes3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDes3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDes3.Location = New System.Drawing.Point(88, 12)
        Me.LDes3.Name = "LDes3"
        Me.LDes3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDes3.Size = New System.Drawing.Size(48, 17)
        Me.LDes3.TabIndex = 154
        Me.LDes3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(4, 60)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(80, 13)
        Me.Label34.TabIndex = 120
        Me.Label34.Text = "Punzonamiento"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(4, 44)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(70, 13)
        Me.Label35.TabIndex = 119
        Me.Label35.Text = "Tensión max."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(4, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(40, 13)
        Me.Label36.TabIndex = 118
        Me.Label36.Text = "Vuelco"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(4, 12)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(72, 13)
        Me.Label44.TabIndex = 117
        Me.Label44.Text = "Deslizamiento"
        '
        'LM3
        '
        Me.LM3.BackColor = System.Drawing.SystemColors.Control
        Me.LM3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LM3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LM3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LM3.Location = New System.Drawing.Point(36, 88)
        Me.LM3.Name = "LM3"
        Me.LM3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LM3.Size = New System.Drawing.Size(108, 17)
        Me.LM3.TabIndex = 155
        Me.LM3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LQ3
        '
        Me.LQ3.BackColor = System.Drawing.SystemColors.Control
        Me.LQ3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LQ3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LQ3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LQ3.Location = New System.Drawing.Point(36, 68)
        Me.LQ3.Name = "LQ3"
        Me.LQ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LQ3.Size = New System.Drawing.Size(108, 17)
        Me.LQ3.TabIndex = 154
        Me.LQ3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LN3
        '
        Me.LN3.BackColor = System.Drawing.SystemColors.Control
        Me.LN3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LN3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LN3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LN3.Location = New System.Drawing.Point(36, 48)
        Me.LN3.Name = "LN3"
        Me.LN3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LN3.Size = New System.Drawing.Size(108, 17)
        Me.LN3.TabIndex = 153
        Me.LN3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BFlexion3
        '
        Me.BFlexion3.BackColor = System.Drawing.SystemColors.Control
        Me.BFlexion3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlexion3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlexion3.Location = New System.Drawing.Point(176, 84)
        Me.BFlexion3.Name = "BFlexion3"
        Me.BFlexion3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlexion3.Size = New System.Drawing.Size(96, 20)
        Me.BFlexion3.TabIndex = 152
        Me.BFlexion3.Text = "Armado flexión"
        Me.BFlexion3.UseVisualStyleBackColor = False
        '
        'BZapata3
        '
        Me.BZapata3.BackColor = System.Drawing.SystemColors.Control
        Me.BZapata3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZapata3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZapata3.Location = New System.Drawing.Point(176, 44)
        Me.BZapata3.Name = "BZapata3"
        Me.BZapata3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZapata3.Size = New System.Drawing.Size(96, 20)
        Me.BZapata3.TabIndex = 150
        Me.BZapata3.Text = "Zapata"
        Me.BZapata3.UseVisualStyleBackColor = False
        '
        'BCortante3
        '
        Me.BCortante3.BackColor = System.Drawing.SystemColors.Control
        Me.BCortante3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCortante3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCortante3.Location = New System.Drawing.Point(176, 64)
        Me.BCortante3.Name = "BCortante3"
        Me.BCortante3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCortante3.Size = New System.Drawing.Size(96, 20)
        Me.BCortante3.TabIndex = 151
        Me.BCortante3.Text = "Armado cortante"
        Me.BCortante3.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(148, 88)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(18, 13)
        Me.Label48.TabIndex = 149
        Me.Label48.Text = "mt"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label49.Location = New System.Drawing.Point(148, 68)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(10, 13)
        Me.Label49.TabIndex = 148
        Me.Label49.Text = "t"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label50.Location = New System.Drawing.Point(148, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(10, 13)
        Me.Label50.TabIndex = 147
        Me.Label50.Text = "t"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label51.Location = New System.Drawing.Point(4, 48)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(30, 13)
        Me.Label51.TabIndex = 146
        Me.Label51.Text = "N3 ="
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label52.Location = New System.Drawing.Point(4, 68)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(30, 13)
        Me.Label52.TabIndex = 145
        Me.Label52.Text = "Q3 ="
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label53.Location = New System.Drawing.Point(4, 88)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(31, 13)
        Me.Label53.TabIndex = 144
        Me.Label53.Text = "M3 ="
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.Color.Purple
        Me.Label54.Location = New System.Drawing.Point(4, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(420, 16)
        Me.Label54.TabIndex = 143
        Me.Label54.Text = "Líquido + Tierras + N.F. + q + cargas puntuales + pp"
        '
        'FMuro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(724, 546)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BImprimirDibujo)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.PIcture1)
        Me.Controls.Add(Me.BCalcular)
        Me.Controls.Add(Me.BImprimir)
        Me.Controls.Add(Me.b_salir)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.GrHipotesisI)
        Me.Controls.Add(Me.GrZapata)
        Me.Controls.Add(Me.GrAcciones)
        Me.Controls.Add(Me.GrMuro)
        Me.Name = "FMuro"
        Me.Text = "Cálculo de muros rectos en ménsula con zapata rígida"
        Me.GrMuro.ResumeLayout(False)
        Me.GrMuro.PerformLayout()
        Me.GrAcciones.ResumeLayout(False)
        Me.GrAccionesExt.ResumeLayout(False)
        Me.GrAccionesExt.PerformLayout()
        Me.GrLiquido.ResumeLayout(False)
        Me.GrLiquido.PerformLayout()
        Me.GrTierras.ResumeLayout(False)
        Me.GrTierras.PerformLayout()
        Me.GrZapata.ResumeLayout(False)
        Me.GrZapata.PerformLayout()
        Me.GrHipotesisI.ResumeLayout(False)
        Me.GrHipotesisI.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIcture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
