Partial Class FPilares
    Inherits System.Windows.Forms.Form

    'NOTE: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar mediante el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPilares))
        Me.GrSeccion = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.t_canto = New System.Windows.Forms.TextBox()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.t_ancho = New System.Windows.Forms.TextBox()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.FrUds = New System.Windows.Forms.GroupBox()
        Me.OUds_0 = New System.Windows.Forms.RadioButton()
        Me.OUds_1 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CoDiametroCercos = New System.Windows.Forms.ComboBox()
        Me.CoDiametroC = New System.Windows.Forms.ComboBox()
        Me.t_recub = New System.Windows.Forms.TextBox()
        Me.t_nrd_1 = New System.Windows.Forms.TextBox()
        Me.t_nrd_0 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.l_as_2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.l_as_1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.l_sep = New System.Windows.Forms.Label()
        Me.l_as_0 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.F_ESF = New System.Windows.Forms.GroupBox()
        Me.t_mom_8 = New System.Windows.Forms.TextBox()
        Me.t_axil_8 = New System.Windows.Forms.TextBox()
        Me.t_mom_7 = New System.Windows.Forms.TextBox()
        Me.t_axil_7 = New System.Windows.Forms.TextBox()
        Me.t_mom_6 = New System.Windows.Forms.TextBox()
        Me.t_axil_6 = New System.Windows.Forms.TextBox()
        Me.t_mom_5 = New System.Windows.Forms.TextBox()
        Me.t_axil_5 = New System.Windows.Forms.TextBox()
        Me.t_mom_4 = New System.Windows.Forms.TextBox()
        Me.t_axil_4 = New System.Windows.Forms.TextBox()
        Me.t_mom_3 = New System.Windows.Forms.TextBox()
        Me.t_axil_3 = New System.Windows.Forms.TextBox()
        Me.t_mom_2 = New System.Windows.Forms.TextBox()
        Me.t_axil_2 = New System.Windows.Forms.TextBox()
        Me.t_mom_1 = New System.Windows.Forms.TextBox()
        Me.t_axil_1 = New System.Windows.Forms.TextBox()
        Me.t_mom_0 = New System.Windows.Forms.TextBox()
        Me.t_axil_0 = New System.Windows.Forms.TextBox()
        Me.l_md_8 = New System.Windows.Forms.Label()
        Me.l_md_7 = New System.Windows.Forms.Label()
        Me.l_md_6 = New System.Windows.Forms.Label()
        Me.l_md_5 = New System.Windows.Forms.Label()
        Me.l_md_4 = New System.Windows.Forms.Label()
        Me.l_md_3 = New System.Windows.Forms.Label()
        Me.l_md_2 = New System.Windows.Forms.Label()
        Me.l_md_1 = New System.Windows.Forms.Label()
        Me.l_md_0 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.l_ok_8 = New System.Windows.Forms.Label()
        Me.l_ll_8 = New System.Windows.Forms.Label()
        Me.l_ok_7 = New System.Windows.Forms.Label()
        Me.l_ll_7 = New System.Windows.Forms.Label()
        Me.l_ok_6 = New System.Windows.Forms.Label()
        Me.l_ll_6 = New System.Windows.Forms.Label()
        Me.l_ok_5 = New System.Windows.Forms.Label()
        Me.l_ll_5 = New System.Windows.Forms.Label()
        Me.l_ok_4 = New System.Windows.Forms.Label()
        Me.l_ll_4 = New System.Windows.Forms.Label()
        Me.l_ok_3 = New System.Windows.Forms.Label()
        Me.l_ll_3 = New System.Windows.Forms.Label()
        Me.l_ok_2 = New System.Windows.Forms.Label()
        Me.l_ll_2 = New System.Windows.Forms.Label()
        Me.l_ok_1 = New System.Windows.Forms.Label()
        Me.l_ll_1 = New System.Windows.Forms.Label()
        Me.l_ok_0 = New System.Windows.Forms.Label()
        Me.LU_1 = New System.Windows.Forms.Label()
        Me.LU_0 = New System.Windows.Forms.Label()
        Me.l_ll_0 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.t_alfa = New System.Windows.Forms.TextBox()
        Me.t_l = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.t_diam_2 = New System.Windows.Forms.TextBox()
        Me.t_diam_1 = New System.Windows.Forms.TextBox()
        Me.t_diam_0 = New System.Windows.Forms.TextBox()
        Me.t_relac = New System.Windows.Forms.TextBox()
        Me.t_incr = New System.Windows.Forms.TextBox()
        Me.t_canto_ini = New System.Windows.Forms.TextBox()
        Me.t_ancho_ini = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiagramaNMMenuItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpcionesMenuItem = New System.Windows.Forms.ToolStripSplitButton()
        Me.ComprobarArmaduraActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PermitirModificarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParametrosPandeoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Armado = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInformacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GrSeccion.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrMaterial.SuspendLayout()
        Me.FrUds.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.F_ESF.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrSeccion
        '
        Me.GrSeccion.Controls.Add(Me.Label6)
        Me.GrSeccion.Controls.Add(Me.l_m_0)
        Me.GrSeccion.Controls.Add(Me.P1)
        Me.GrSeccion.Controls.Add(Me.t_canto)
        Me.GrSeccion.Controls.Add(Me.l_alto)
        Me.GrSeccion.Controls.Add(Me.t_ancho)
        Me.GrSeccion.Controls.Add(Me.l_ancho)
        Me.GrSeccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSeccion.Location = New System.Drawing.Point(12, 35)
        Me.GrSeccion.Name = "GrSeccion"
        Me.GrSeccion.Size = New System.Drawing.Size(128, 168)
        Me.GrSeccion.TabIndex = 124
        Me.GrSeccion.TabStop = False
        Me.GrSeccion.Text = "Sección"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(108, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "m"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(108, 16)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 13
        Me.l_m_0.Text = "m"
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P1.Location = New System.Drawing.Point(4, 60)
        Me.P1.Name = "P1"
        Me.P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P1.Size = New System.Drawing.Size(120, 101)
        Me.P1.TabIndex = 12
        Me.P1.TabStop = False
        '
        't_canto
        '
        Me.t_canto.AcceptsReturn = True
        Me.t_canto.BackColor = System.Drawing.Color.White
        Me.t_canto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_canto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_canto.Enabled = False
        Me.t_canto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_canto.Location = New System.Drawing.Point(48, 37)
        Me.t_canto.MaxLength = 0
        Me.t_canto.Name = "t_canto"
        Me.t_canto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_canto.Size = New System.Drawing.Size(57, 20)
        Me.t_canto.TabIndex = 11
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(8, 37)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(35, 13)
        Me.l_alto.TabIndex = 10
        Me.l_alto.Text = "Canto"
        '
        't_ancho
        '
        Me.t_ancho.AcceptsReturn = True
        Me.t_ancho.BackColor = System.Drawing.Color.White
        Me.t_ancho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_ancho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ancho.Enabled = False
        Me.t_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ancho.Location = New System.Drawing.Point(48, 16)
        Me.t_ancho.MaxLength = 0
        Me.t_ancho.Name = "t_ancho"
        Me.t_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ancho.Size = New System.Drawing.Size(57, 20)
        Me.t_ancho.TabIndex = 9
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
        Me.l_ancho.TabIndex = 8
        Me.l_ancho.Text = "Ancho"
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.CoSituacion)
        Me.FrMaterial.Controls.Add(Me.Label5)
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(148, 35)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(454, 105)
        Me.FrMaterial.TabIndex = 125
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(71, 80)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(93, 21)
        Me.CoSituacion.TabIndex = 132
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(17, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Situación"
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
        Me.BHormigon.Size = New System.Drawing.Size(160, 23)
        Me.BHormigon.TabIndex = 124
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
        Me.BAcero.Size = New System.Drawing.Size(160, 23)
        Me.BAcero.TabIndex = 123
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(256, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 130
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(256, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 129
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(168, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 128
        Me.l_m_8.Text = "fyd"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(168, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 127
        Me.l_m_9.Text = "fcd"
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(192, 24)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(61, 21)
        Me.LFcd.TabIndex = 126
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(192, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(61, 21)
        Me.LFyd.TabIndex = 125
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrUds
        '
        Me.FrUds.BackColor = System.Drawing.SystemColors.Control
        Me.FrUds.Controls.Add(Me.OUds_0)
        Me.FrUds.Controls.Add(Me.OUds_1)
        Me.FrUds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrUds.Location = New System.Drawing.Point(608, 35)
        Me.FrUds.Name = "FrUds"
        Me.FrUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUds.Size = New System.Drawing.Size(45, 81)
        Me.FrUds.TabIndex = 130
        Me.FrUds.TabStop = False
        Me.FrUds.Text = "Uds"
        '
        'OUds_0
        '
        Me.OUds_0.AutoSize = True
        Me.OUds_0.BackColor = System.Drawing.SystemColors.Control
        Me.OUds_0.Checked = True
        Me.OUds_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUds_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUds_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUds_0.Location = New System.Drawing.Point(6, 16)
        Me.OUds_0.Name = "OUds_0"
        Me.OUds_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUds_0.Size = New System.Drawing.Size(38, 17)
        Me.OUds_0.TabIndex = 121
        Me.OUds_0.TabStop = True
        Me.OUds_0.Text = "kN"
        Me.OUds_0.UseVisualStyleBackColor = False
        '
        'OUds_1
        '
        Me.OUds_1.AutoSize = True
        Me.OUds_1.BackColor = System.Drawing.SystemColors.Control
        Me.OUds_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUds_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUds_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUds_1.Location = New System.Drawing.Point(6, 36)
        Me.OUds_1.Name = "OUds_1"
        Me.OUds_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUds_1.Size = New System.Drawing.Size(31, 17)
        Me.OUds_1.TabIndex = 120
        Me.OUds_1.TabStop = True
        Me.OUds_1.Text = "T"
        Me.OUds_1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CoDiametroCercos)
        Me.Frame1.Controls.Add(Me.CoDiametroC)
        Me.Frame1.Controls.Add(Me.t_recub)
        Me.Frame1.Controls.Add(Me.t_nrd_1)
        Me.Frame1.Controls.Add(Me.t_nrd_0)
        Me.Frame1.Controls.Add(Me.Label31)
        Me.Frame1.Controls.Add(Me.Label30)
        Me.Frame1.Controls.Add(Me.l_as_2)
        Me.Frame1.Controls.Add(Me.Label28)
        Me.Frame1.Controls.Add(Me.Label27)
        Me.Frame1.Controls.Add(Me.l_as_1)
        Me.Frame1.Controls.Add(Me.Label25)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.l_sep)
        Me.Frame1.Controls.Add(Me.l_as_0)
        Me.Frame1.Controls.Add(Me.Label22)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 207)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(128, 230)
        Me.Frame1.TabIndex = 131
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Armadura"
        '
        'CoDiametroCercos
        '
        Me.CoDiametroCercos.BackColor = System.Drawing.Color.White
        Me.CoDiametroCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroCercos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDiametroCercos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroCercos.Location = New System.Drawing.Point(64, 164)
        Me.CoDiametroCercos.Name = "CoDiametroCercos"
        Me.CoDiametroCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroCercos.Size = New System.Drawing.Size(60, 21)
        Me.CoDiametroCercos.TabIndex = 162
        '
        'CoDiametroC
        '
        Me.CoDiametroC.BackColor = System.Drawing.Color.White
        Me.CoDiametroC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroC.Location = New System.Drawing.Point(68, 16)
        Me.CoDiametroC.Name = "CoDiametroC"
        Me.CoDiametroC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroC.Size = New System.Drawing.Size(56, 21)
        Me.CoDiametroC.TabIndex = 129
        '
        't_recub
        '
        Me.t_recub.AcceptsReturn = True
        Me.t_recub.BackColor = System.Drawing.Color.White
        Me.t_recub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_recub.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_recub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_recub.Location = New System.Drawing.Point(92, 88)
        Me.t_recub.MaxLength = 0
        Me.t_recub.Name = "t_recub"
        Me.t_recub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_recub.Size = New System.Drawing.Size(32, 20)
        Me.t_recub.TabIndex = 63
        Me.t_recub.Text = "4"
        '
        't_nrd_1
        '
        Me.t_nrd_1.AcceptsReturn = True
        Me.t_nrd_1.BackColor = System.Drawing.SystemColors.Window
        Me.t_nrd_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_nrd_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nrd_1.Enabled = False
        Me.t_nrd_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nrd_1.Location = New System.Drawing.Point(92, 64)
        Me.t_nrd_1.MaxLength = 0
        Me.t_nrd_1.Name = "t_nrd_1"
        Me.t_nrd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nrd_1.Size = New System.Drawing.Size(32, 20)
        Me.t_nrd_1.TabIndex = 12
        '
        't_nrd_0
        '
        Me.t_nrd_0.AcceptsReturn = True
        Me.t_nrd_0.BackColor = System.Drawing.SystemColors.Window
        Me.t_nrd_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_nrd_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nrd_0.Enabled = False
        Me.t_nrd_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nrd_0.Location = New System.Drawing.Point(92, 40)
        Me.t_nrd_0.MaxLength = 0
        Me.t_nrd_0.Name = "t_nrd_0"
        Me.t_nrd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nrd_0.Size = New System.Drawing.Size(32, 20)
        Me.t_nrd_0.TabIndex = 14
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(4, 142)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(47, 13)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "As máx="
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(96, 142)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 113
        Me.Label30.Text = "cm²"
        '
        'l_as_2
        '
        Me.l_as_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_as_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_as_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_as_2.Location = New System.Drawing.Point(44, 142)
        Me.l_as_2.Name = "l_as_2"
        Me.l_as_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_as_2.Size = New System.Drawing.Size(45, 17)
        Me.l_as_2.TabIndex = 112
        Me.l_as_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(4, 126)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 111
        Me.Label28.Text = "As mín="
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(96, 126)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(24, 13)
        Me.Label27.TabIndex = 110
        Me.Label27.Text = "cm²"
        '
        'l_as_1
        '
        Me.l_as_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_as_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_as_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_as_1.Location = New System.Drawing.Point(44, 126)
        Me.l_as_1.Name = "l_as_1"
        Me.l_as_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_as_1.Size = New System.Drawing.Size(45, 17)
        Me.l_as_1.TabIndex = 109
        Me.l_as_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(4, 188)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(50, 13)
        Me.Label25.TabIndex = 108
        Me.Label25.Text = "Separ.<="
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(100, 188)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(21, 13)
        Me.Label24.TabIndex = 107
        Me.Label24.Text = "cm"
        '
        'l_sep
        '
        Me.l_sep.BackColor = System.Drawing.SystemColors.Control
        Me.l_sep.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_sep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_sep.Location = New System.Drawing.Point(52, 188)
        Me.l_sep.Name = "l_sep"
        Me.l_sep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_sep.Size = New System.Drawing.Size(45, 17)
        Me.l_sep.TabIndex = 106
        Me.l_sep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_as_0
        '
        Me.l_as_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_as_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_as_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_as_0.Location = New System.Drawing.Point(44, 112)
        Me.l_as_0.Name = "l_as_0"
        Me.l_as_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_as_0.Size = New System.Drawing.Size(45, 17)
        Me.l_as_0.TabIndex = 105
        Me.l_as_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(96, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = "cm²"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(4, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 103
        Me.Label21.Text = "As ="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(4, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Rec.mec.(cm)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(4, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "nº redondos(2)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(4, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "nº redondos(1)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(4, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Estribos >="
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Longitudinal"
        '
        'F_ESF
        '
        Me.F_ESF.BackColor = System.Drawing.SystemColors.Control
        Me.F_ESF.Controls.Add(Me.t_mom_8)
        Me.F_ESF.Controls.Add(Me.t_axil_8)
        Me.F_ESF.Controls.Add(Me.t_mom_7)
        Me.F_ESF.Controls.Add(Me.t_axil_7)
        Me.F_ESF.Controls.Add(Me.t_mom_6)
        Me.F_ESF.Controls.Add(Me.t_axil_6)
        Me.F_ESF.Controls.Add(Me.t_mom_5)
        Me.F_ESF.Controls.Add(Me.t_axil_5)
        Me.F_ESF.Controls.Add(Me.t_mom_4)
        Me.F_ESF.Controls.Add(Me.t_axil_4)
        Me.F_ESF.Controls.Add(Me.t_mom_3)
        Me.F_ESF.Controls.Add(Me.t_axil_3)
        Me.F_ESF.Controls.Add(Me.t_mom_2)
        Me.F_ESF.Controls.Add(Me.t_axil_2)
        Me.F_ESF.Controls.Add(Me.t_mom_1)
        Me.F_ESF.Controls.Add(Me.t_axil_1)
        Me.F_ESF.Controls.Add(Me.t_mom_0)
        Me.F_ESF.Controls.Add(Me.t_axil_0)
        Me.F_ESF.Controls.Add(Me.l_md_8)
        Me.F_ESF.Controls.Add(Me.l_md_7)
        Me.F_ESF.Controls.Add(Me.l_md_6)
        Me.F_ESF.Controls.Add(Me.l_md_5)
        Me.F_ESF.Controls.Add(Me.l_md_4)
        Me.F_ESF.Controls.Add(Me.l_md_3)
        Me.F_ESF.Controls.Add(Me.l_md_2)
        Me.F_ESF.Controls.Add(Me.l_md_1)
        Me.F_ESF.Controls.Add(Me.l_md_0)
        Me.F_ESF.Controls.Add(Me.Label15)
        Me.F_ESF.Controls.Add(Me.l_ok_8)
        Me.F_ESF.Controls.Add(Me.l_ll_8)
        Me.F_ESF.Controls.Add(Me.l_ok_7)
        Me.F_ESF.Controls.Add(Me.l_ll_7)
        Me.F_ESF.Controls.Add(Me.l_ok_6)
        Me.F_ESF.Controls.Add(Me.l_ll_6)
        Me.F_ESF.Controls.Add(Me.l_ok_5)
        Me.F_ESF.Controls.Add(Me.l_ll_5)
        Me.F_ESF.Controls.Add(Me.l_ok_4)
        Me.F_ESF.Controls.Add(Me.l_ll_4)
        Me.F_ESF.Controls.Add(Me.l_ok_3)
        Me.F_ESF.Controls.Add(Me.l_ll_3)
        Me.F_ESF.Controls.Add(Me.l_ok_2)
        Me.F_ESF.Controls.Add(Me.l_ll_2)
        Me.F_ESF.Controls.Add(Me.l_ok_1)
        Me.F_ESF.Controls.Add(Me.l_ll_1)
        Me.F_ESF.Controls.Add(Me.l_ok_0)
        Me.F_ESF.Controls.Add(Me.LU_1)
        Me.F_ESF.Controls.Add(Me.LU_0)
        Me.F_ESF.Controls.Add(Me.l_ll_0)
        Me.F_ESF.ForeColor = System.Drawing.SystemColors.Highlight
        Me.F_ESF.Location = New System.Drawing.Point(148, 146)
        Me.F_ESF.Name = "F_ESF"
        Me.F_ESF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.F_ESF.Size = New System.Drawing.Size(351, 244)
        Me.F_ESF.TabIndex = 132
        Me.F_ESF.TabStop = False
        Me.F_ESF.Text = "Esfuerzos"
        '
        't_mom_8
        '
        Me.t_mom_8.AcceptsReturn = True
        Me.t_mom_8.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_8.Location = New System.Drawing.Point(128, 200)
        Me.t_mom_8.MaxLength = 0
        Me.t_mom_8.Name = "t_mom_8"
        Me.t_mom_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_8.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_8.TabIndex = 39
        '
        't_axil_8
        '
        Me.t_axil_8.AcceptsReturn = True
        Me.t_axil_8.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_8.Location = New System.Drawing.Point(70, 200)
        Me.t_axil_8.MaxLength = 0
        Me.t_axil_8.Name = "t_axil_8"
        Me.t_axil_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_8.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_8.TabIndex = 37
        '
        't_mom_7
        '
        Me.t_mom_7.AcceptsReturn = True
        Me.t_mom_7.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_7.Location = New System.Drawing.Point(128, 179)
        Me.t_mom_7.MaxLength = 0
        Me.t_mom_7.Name = "t_mom_7"
        Me.t_mom_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_7.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_7.TabIndex = 36
        '
        't_axil_7
        '
        Me.t_axil_7.AcceptsReturn = True
        Me.t_axil_7.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_7.Location = New System.Drawing.Point(70, 179)
        Me.t_axil_7.MaxLength = 0
        Me.t_axil_7.Name = "t_axil_7"
        Me.t_axil_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_7.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_7.TabIndex = 35
        '
        't_mom_6
        '
        Me.t_mom_6.AcceptsReturn = True
        Me.t_mom_6.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_6.Location = New System.Drawing.Point(128, 158)
        Me.t_mom_6.MaxLength = 0
        Me.t_mom_6.Name = "t_mom_6"
        Me.t_mom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_6.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_6.TabIndex = 34
        '
        't_axil_6
        '
        Me.t_axil_6.AcceptsReturn = True
        Me.t_axil_6.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_6.Location = New System.Drawing.Point(70, 158)
        Me.t_axil_6.MaxLength = 0
        Me.t_axil_6.Name = "t_axil_6"
        Me.t_axil_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_6.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_6.TabIndex = 33
        '
        't_mom_5
        '
        Me.t_mom_5.AcceptsReturn = True
        Me.t_mom_5.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_5.Location = New System.Drawing.Point(128, 137)
        Me.t_mom_5.MaxLength = 0
        Me.t_mom_5.Name = "t_mom_5"
        Me.t_mom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_5.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_5.TabIndex = 32
        '
        't_axil_5
        '
        Me.t_axil_5.AcceptsReturn = True
        Me.t_axil_5.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_5.Location = New System.Drawing.Point(70, 137)
        Me.t_axil_5.MaxLength = 0
        Me.t_axil_5.Name = "t_axil_5"
        Me.t_axil_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_5.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_5.TabIndex = 31
        '
        't_mom_4
        '
        Me.t_mom_4.AcceptsReturn = True
        Me.t_mom_4.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_4.Location = New System.Drawing.Point(128, 116)
        Me.t_mom_4.MaxLength = 0
        Me.t_mom_4.Name = "t_mom_4"
        Me.t_mom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_4.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_4.TabIndex = 30
        '
        't_axil_4
        '
        Me.t_axil_4.AcceptsReturn = True
        Me.t_axil_4.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_4.Location = New System.Drawing.Point(70, 116)
        Me.t_axil_4.MaxLength = 0
        Me.t_axil_4.Name = "t_axil_4"
        Me.t_axil_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_4.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_4.TabIndex = 29
        '
        't_mom_3
        '
        Me.t_mom_3.AcceptsReturn = True
        Me.t_mom_3.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_3.Location = New System.Drawing.Point(128, 95)
        Me.t_mom_3.MaxLength = 0
        Me.t_mom_3.Name = "t_mom_3"
        Me.t_mom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_3.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_3.TabIndex = 28
        '
        't_axil_3
        '
        Me.t_axil_3.AcceptsReturn = True
        Me.t_axil_3.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_3.Location = New System.Drawing.Point(70, 95)
        Me.t_axil_3.MaxLength = 0
        Me.t_axil_3.Name = "t_axil_3"
        Me.t_axil_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_3.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_3.TabIndex = 27
        '
        't_mom_2
        '
        Me.t_mom_2.AcceptsReturn = True
        Me.t_mom_2.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_2.Location = New System.Drawing.Point(128, 74)
        Me.t_mom_2.MaxLength = 0
        Me.t_mom_2.Name = "t_mom_2"
        Me.t_mom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_2.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_2.TabIndex = 26
        '
        't_axil_2
        '
        Me.t_axil_2.AcceptsReturn = True
        Me.t_axil_2.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_2.Location = New System.Drawing.Point(70, 74)
        Me.t_axil_2.MaxLength = 0
        Me.t_axil_2.Name = "t_axil_2"
        Me.t_axil_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_2.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_2.TabIndex = 25
        '
        't_mom_1
        '
        Me.t_mom_1.AcceptsReturn = True
        Me.t_mom_1.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_1.Location = New System.Drawing.Point(128, 53)
        Me.t_mom_1.MaxLength = 0
        Me.t_mom_1.Name = "t_mom_1"
        Me.t_mom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_1.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_1.TabIndex = 24
        '
        't_axil_1
        '
        Me.t_axil_1.AcceptsReturn = True
        Me.t_axil_1.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_1.Location = New System.Drawing.Point(70, 53)
        Me.t_axil_1.MaxLength = 0
        Me.t_axil_1.Name = "t_axil_1"
        Me.t_axil_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_1.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_1.TabIndex = 23
        '
        't_mom_0
        '
        Me.t_mom_0.AcceptsReturn = True
        Me.t_mom_0.BackColor = System.Drawing.SystemColors.Window
        Me.t_mom_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_mom_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_mom_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_mom_0.Location = New System.Drawing.Point(128, 32)
        Me.t_mom_0.MaxLength = 0
        Me.t_mom_0.Name = "t_mom_0"
        Me.t_mom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_mom_0.Size = New System.Drawing.Size(57, 20)
        Me.t_mom_0.TabIndex = 22
        '
        't_axil_0
        '
        Me.t_axil_0.AcceptsReturn = True
        Me.t_axil_0.BackColor = System.Drawing.SystemColors.Window
        Me.t_axil_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_axil_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_axil_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_axil_0.Location = New System.Drawing.Point(70, 32)
        Me.t_axil_0.MaxLength = 0
        Me.t_axil_0.Name = "t_axil_0"
        Me.t_axil_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_axil_0.Size = New System.Drawing.Size(57, 20)
        Me.t_axil_0.TabIndex = 21
        '
        'l_md_8
        '
        Me.l_md_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_8.Location = New System.Drawing.Point(188, 204)
        Me.l_md_8.Name = "l_md_8"
        Me.l_md_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_8.Size = New System.Drawing.Size(61, 17)
        Me.l_md_8.TabIndex = 93
        Me.l_md_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_7
        '
        Me.l_md_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_7.Location = New System.Drawing.Point(188, 183)
        Me.l_md_7.Name = "l_md_7"
        Me.l_md_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_7.Size = New System.Drawing.Size(61, 17)
        Me.l_md_7.TabIndex = 92
        Me.l_md_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_6
        '
        Me.l_md_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_6.Location = New System.Drawing.Point(188, 162)
        Me.l_md_6.Name = "l_md_6"
        Me.l_md_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_6.Size = New System.Drawing.Size(61, 17)
        Me.l_md_6.TabIndex = 91
        Me.l_md_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_5
        '
        Me.l_md_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_5.Location = New System.Drawing.Point(188, 141)
        Me.l_md_5.Name = "l_md_5"
        Me.l_md_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_5.Size = New System.Drawing.Size(61, 17)
        Me.l_md_5.TabIndex = 90
        Me.l_md_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_4
        '
        Me.l_md_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_4.Location = New System.Drawing.Point(188, 120)
        Me.l_md_4.Name = "l_md_4"
        Me.l_md_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_4.Size = New System.Drawing.Size(61, 17)
        Me.l_md_4.TabIndex = 89
        Me.l_md_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_3
        '
        Me.l_md_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_3.Location = New System.Drawing.Point(188, 99)
        Me.l_md_3.Name = "l_md_3"
        Me.l_md_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_3.Size = New System.Drawing.Size(61, 17)
        Me.l_md_3.TabIndex = 88
        Me.l_md_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_2
        '
        Me.l_md_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_2.Location = New System.Drawing.Point(188, 78)
        Me.l_md_2.Name = "l_md_2"
        Me.l_md_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_2.Size = New System.Drawing.Size(61, 17)
        Me.l_md_2.TabIndex = 87
        Me.l_md_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_1
        '
        Me.l_md_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_1.Location = New System.Drawing.Point(188, 57)
        Me.l_md_1.Name = "l_md_1"
        Me.l_md_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_1.Size = New System.Drawing.Size(61, 17)
        Me.l_md_1.TabIndex = 86
        Me.l_md_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_md_0
        '
        Me.l_md_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_md_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_md_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_md_0.Location = New System.Drawing.Point(188, 36)
        Me.l_md_0.Name = "l_md_0"
        Me.l_md_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_md_0.Size = New System.Drawing.Size(61, 17)
        Me.l_md_0.TabIndex = 85
        Me.l_md_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(188, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 82
        Me.Label15.Text = "Md (pandeo)"
        '
        'l_ok_8
        '
        Me.l_ok_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_8.Location = New System.Drawing.Point(260, 204)
        Me.l_ok_8.Name = "l_ok_8"
        Me.l_ok_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_8.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_8.TabIndex = 42
        Me.l_ok_8.Text = "--"
        '
        'l_ll_8
        '
        Me.l_ll_8.AutoSize = True
        Me.l_ll_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_8.Location = New System.Drawing.Point(4, 204)
        Me.l_ll_8.Name = "l_ll_8"
        Me.l_ll_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_8.Size = New System.Drawing.Size(63, 13)
        Me.l_ll_8.TabIndex = 57
        Me.l_ll_8.Text = "Hipótesis IX"
        '
        'l_ok_7
        '
        Me.l_ok_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_7.Location = New System.Drawing.Point(260, 183)
        Me.l_ok_7.Name = "l_ok_7"
        Me.l_ok_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_7.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_7.TabIndex = 56
        Me.l_ok_7.Text = "--"
        '
        'l_ll_7
        '
        Me.l_ll_7.AutoSize = True
        Me.l_ll_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_7.Location = New System.Drawing.Point(4, 183)
        Me.l_ll_7.Name = "l_ll_7"
        Me.l_ll_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_7.Size = New System.Drawing.Size(69, 13)
        Me.l_ll_7.TabIndex = 55
        Me.l_ll_7.Text = "Hipótesis VIII"
        '
        'l_ok_6
        '
        Me.l_ok_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_6.Location = New System.Drawing.Point(260, 162)
        Me.l_ok_6.Name = "l_ok_6"
        Me.l_ok_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_6.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_6.TabIndex = 54
        Me.l_ok_6.Text = "--"
        '
        'l_ll_6
        '
        Me.l_ll_6.AutoSize = True
        Me.l_ll_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_6.Location = New System.Drawing.Point(4, 162)
        Me.l_ll_6.Name = "l_ll_6"
        Me.l_ll_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_6.Size = New System.Drawing.Size(66, 13)
        Me.l_ll_6.TabIndex = 53
        Me.l_ll_6.Text = "Hipótesis VII"
        '
        'l_ok_5
        '
        Me.l_ok_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_5.Location = New System.Drawing.Point(260, 141)
        Me.l_ok_5.Name = "l_ok_5"
        Me.l_ok_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_5.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_5.TabIndex = 52
        Me.l_ok_5.Text = "--"
        '
        'l_ll_5
        '
        Me.l_ll_5.AutoSize = True
        Me.l_ll_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_5.Location = New System.Drawing.Point(4, 141)
        Me.l_ll_5.Name = "l_ll_5"
        Me.l_ll_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_5.Size = New System.Drawing.Size(63, 13)
        Me.l_ll_5.TabIndex = 51
        Me.l_ll_5.Text = "Hipótesis VI"
        '
        'l_ok_4
        '
        Me.l_ok_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_4.Location = New System.Drawing.Point(260, 120)
        Me.l_ok_4.Name = "l_ok_4"
        Me.l_ok_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_4.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_4.TabIndex = 50
        Me.l_ok_4.Text = "--"
        '
        'l_ll_4
        '
        Me.l_ll_4.AutoSize = True
        Me.l_ll_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_4.Location = New System.Drawing.Point(4, 120)
        Me.l_ll_4.Name = "l_ll_4"
        Me.l_ll_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_4.Size = New System.Drawing.Size(60, 13)
        Me.l_ll_4.TabIndex = 49
        Me.l_ll_4.Text = "Hipótesis V"
        '
        'l_ok_3
        '
        Me.l_ok_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_3.Location = New System.Drawing.Point(260, 99)
        Me.l_ok_3.Name = "l_ok_3"
        Me.l_ok_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_3.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_3.TabIndex = 48
        Me.l_ok_3.Text = "--"
        '
        'l_ll_3
        '
        Me.l_ll_3.AutoSize = True
        Me.l_ll_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_3.Location = New System.Drawing.Point(4, 99)
        Me.l_ll_3.Name = "l_ll_3"
        Me.l_ll_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_3.Size = New System.Drawing.Size(63, 13)
        Me.l_ll_3.TabIndex = 47
        Me.l_ll_3.Text = "Hipótesis IV"
        '
        'l_ok_2
        '
        Me.l_ok_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_2.Location = New System.Drawing.Point(260, 78)
        Me.l_ok_2.Name = "l_ok_2"
        Me.l_ok_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_2.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_2.TabIndex = 46
        Me.l_ok_2.Text = "--"
        '
        'l_ll_2
        '
        Me.l_ll_2.AutoSize = True
        Me.l_ll_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_2.Location = New System.Drawing.Point(4, 78)
        Me.l_ll_2.Name = "l_ll_2"
        Me.l_ll_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_2.Size = New System.Drawing.Size(62, 13)
        Me.l_ll_2.TabIndex = 45
        Me.l_ll_2.Text = "Hipótesis III"
        '
        'l_ok_1
        '
        Me.l_ok_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_1.Location = New System.Drawing.Point(260, 57)
        Me.l_ok_1.Name = "l_ok_1"
        Me.l_ok_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_1.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_1.TabIndex = 44
        Me.l_ok_1.Text = "--"
        '
        'l_ll_1
        '
        Me.l_ll_1.AutoSize = True
        Me.l_ll_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_1.Location = New System.Drawing.Point(4, 57)
        Me.l_ll_1.Name = "l_ll_1"
        Me.l_ll_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_1.Size = New System.Drawing.Size(59, 13)
        Me.l_ll_1.TabIndex = 43
        Me.l_ll_1.Text = "Hipótesis II"
        '
        'l_ok_0
        '
        Me.l_ok_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_ok_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ok_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ok_0.Location = New System.Drawing.Point(260, 36)
        Me.l_ok_0.Name = "l_ok_0"
        Me.l_ok_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ok_0.Size = New System.Drawing.Size(41, 17)
        Me.l_ok_0.TabIndex = 41
        Me.l_ok_0.Text = "--"
        '
        'LU_1
        '
        Me.LU_1.AutoSize = True
        Me.LU_1.BackColor = System.Drawing.SystemColors.Control
        Me.LU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LU_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LU_1.Location = New System.Drawing.Point(132, 16)
        Me.LU_1.Name = "LU_1"
        Me.LU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LU_1.Size = New System.Drawing.Size(56, 13)
        Me.LU_1.TabIndex = 40
        Me.LU_1.Text = "Md (m·kN)"
        '
        'LU_0
        '
        Me.LU_0.AutoSize = True
        Me.LU_0.BackColor = System.Drawing.SystemColors.Control
        Me.LU_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LU_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LU_0.Location = New System.Drawing.Point(60, 16)
        Me.LU_0.Name = "LU_0"
        Me.LU_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LU_0.Size = New System.Drawing.Size(73, 13)
        Me.LU_0.TabIndex = 38
        Me.LU_0.Text = "Nd compr(kN)"
        '
        'l_ll_0
        '
        Me.l_ll_0.AutoSize = True
        Me.l_ll_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_ll_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ll_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ll_0.Location = New System.Drawing.Point(4, 36)
        Me.l_ll_0.Name = "l_ll_0"
        Me.l_ll_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ll_0.Size = New System.Drawing.Size(56, 13)
        Me.l_ll_0.TabIndex = 20
        Me.l_ll_0.Text = "Hipótesis I"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.t_alfa)
        Me.Frame4.Controls.Add(Me.t_l)
        Me.Frame4.Controls.Add(Me.Label18)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame4.Location = New System.Drawing.Point(148, 397)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(351, 40)
        Me.Frame4.TabIndex = 133
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Pandeo de SOPORTE AISLADO  (Mét. aproximado EHE)"
        '
        't_alfa
        '
        Me.t_alfa.AcceptsReturn = True
        Me.t_alfa.BackColor = System.Drawing.Color.White
        Me.t_alfa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_alfa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_alfa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_alfa.Location = New System.Drawing.Point(214, 16)
        Me.t_alfa.MaxLength = 0
        Me.t_alfa.Name = "t_alfa"
        Me.t_alfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_alfa.Size = New System.Drawing.Size(41, 20)
        Me.t_alfa.TabIndex = 96
        Me.t_alfa.Text = "1"
        '
        't_l
        '
        Me.t_l.AcceptsReturn = True
        Me.t_l.BackColor = System.Drawing.Color.White
        Me.t_l.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_l.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_l.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_l.Location = New System.Drawing.Point(86, 16)
        Me.t_l.MaxLength = 0
        Me.t_l.Name = "t_l"
        Me.t_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_l.Size = New System.Drawing.Size(41, 20)
        Me.t_l.TabIndex = 94
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(195, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(16, 16)
        Me.Label18.TabIndex = 83
        Me.Label18.Text = "a"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(161, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 84
        Me.Label17.Text = "Factor"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(12, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "Long.pila (m)"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.LInfo)
        Me.Frame3.Controls.Add(Me.t_diam_2)
        Me.Frame3.Controls.Add(Me.t_diam_1)
        Me.Frame3.Controls.Add(Me.t_diam_0)
        Me.Frame3.Controls.Add(Me.t_relac)
        Me.Frame3.Controls.Add(Me.t_incr)
        Me.Frame3.Controls.Add(Me.t_canto_ini)
        Me.Frame3.Controls.Add(Me.t_ancho_ini)
        Me.Frame3.Controls.Add(Me.Label26)
        Me.Frame3.Controls.Add(Me.Label20)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.l_m_12)
        Me.Frame3.Controls.Add(Me.l_m_11)
        Me.Frame3.Controls.Add(Me.l_m_10)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame3.Location = New System.Drawing.Point(505, 146)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(180, 291)
        Me.Frame3.TabIndex = 134
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opciones dimensionamiento"
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.Color.Maroon
        Me.LInfo.Location = New System.Drawing.Point(8, 227)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(164, 17)
        Me.LInfo.TabIndex = 116
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        't_diam_2
        '
        Me.t_diam_2.AcceptsReturn = True
        Me.t_diam_2.BackColor = System.Drawing.Color.White
        Me.t_diam_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_diam_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_diam_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_diam_2.Location = New System.Drawing.Point(120, 142)
        Me.t_diam_2.MaxLength = 0
        Me.t_diam_2.Name = "t_diam_2"
        Me.t_diam_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_diam_2.Size = New System.Drawing.Size(40, 20)
        Me.t_diam_2.TabIndex = 115
        Me.t_diam_2.Text = "6"
        Me.t_diam_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_diam_1
        '
        Me.t_diam_1.AcceptsReturn = True
        Me.t_diam_1.BackColor = System.Drawing.Color.White
        Me.t_diam_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_diam_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_diam_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_diam_1.Location = New System.Drawing.Point(120, 121)
        Me.t_diam_1.MaxLength = 0
        Me.t_diam_1.Name = "t_diam_1"
        Me.t_diam_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_diam_1.Size = New System.Drawing.Size(40, 20)
        Me.t_diam_1.TabIndex = 79
        Me.t_diam_1.Text = "25"
        Me.t_diam_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_diam_0
        '
        Me.t_diam_0.AcceptsReturn = True
        Me.t_diam_0.BackColor = System.Drawing.Color.White
        Me.t_diam_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_diam_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_diam_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_diam_0.Location = New System.Drawing.Point(120, 100)
        Me.t_diam_0.MaxLength = 0
        Me.t_diam_0.Name = "t_diam_0"
        Me.t_diam_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_diam_0.Size = New System.Drawing.Size(40, 20)
        Me.t_diam_0.TabIndex = 77
        Me.t_diam_0.Text = "12"
        Me.t_diam_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_relac
        '
        Me.t_relac.AcceptsReturn = True
        Me.t_relac.BackColor = System.Drawing.Color.White
        Me.t_relac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_relac.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_relac.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_relac.Location = New System.Drawing.Point(120, 79)
        Me.t_relac.MaxLength = 0
        Me.t_relac.Name = "t_relac"
        Me.t_relac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_relac.Size = New System.Drawing.Size(40, 20)
        Me.t_relac.TabIndex = 75
        Me.t_relac.Text = "2"
        Me.t_relac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        't_incr
        '
        Me.t_incr.AcceptsReturn = True
        Me.t_incr.BackColor = System.Drawing.Color.White
        Me.t_incr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_incr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_incr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_incr.Location = New System.Drawing.Point(120, 58)
        Me.t_incr.MaxLength = 0
        Me.t_incr.Name = "t_incr"
        Me.t_incr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_incr.Size = New System.Drawing.Size(40, 20)
        Me.t_incr.TabIndex = 71
        '
        't_canto_ini
        '
        Me.t_canto_ini.AcceptsReturn = True
        Me.t_canto_ini.BackColor = System.Drawing.Color.White
        Me.t_canto_ini.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_canto_ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_canto_ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_canto_ini.Location = New System.Drawing.Point(120, 37)
        Me.t_canto_ini.MaxLength = 0
        Me.t_canto_ini.Name = "t_canto_ini"
        Me.t_canto_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_canto_ini.Size = New System.Drawing.Size(40, 20)
        Me.t_canto_ini.TabIndex = 66
        '
        't_ancho_ini
        '
        Me.t_ancho_ini.AcceptsReturn = True
        Me.t_ancho_ini.BackColor = System.Drawing.Color.White
        Me.t_ancho_ini.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_ancho_ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ancho_ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ancho_ini.Location = New System.Drawing.Point(120, 16)
        Me.t_ancho_ini.MaxLength = 0
        Me.t_ancho_ini.Name = "t_ancho_ini"
        Me.t_ancho_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ancho_ini.Size = New System.Drawing.Size(40, 20)
        Me.t_ancho_ini.TabIndex = 65
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(8, 144)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 97
        Me.Label26.Text = "Ø mínimo estribos"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(7, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(168, 57)
        Me.Label20.TabIndex = 101
        Me.Label20.Text = "¡ Al 'Calcular' quedarán modificados los valores de la sección y armadura actuale" &
    "s !"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(8, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 80
        Me.Label14.Text = "Ø máximo longitudinal"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(8, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(108, 13)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "Ø mínimo longitudinal"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(8, 81)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(113, 13)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "Máximo Canto/Ancho "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(8, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "Incremento"
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(160, 60)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(15, 13)
        Me.l_m_12.TabIndex = 72
        Me.l_m_12.Text = "m"
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(160, 39)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(15, 13)
        Me.l_m_11.TabIndex = 70
        Me.l_m_11.Text = "m"
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(160, 18)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(15, 13)
        Me.l_m_10.TabIndex = 69
        Me.l_m_10.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(8, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Canto inicial"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(8, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Ancho inicial"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator1, Me.DiagramaNMMenuItem, Me.ToolStripSeparator6, Me.OpcionesMenuItem, Me.ToolStripSeparator5, Me.TSB_Seccion, Me.TSB_Armado, Me.TSB_Material, Me.ToolStripSeparator3, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(692, 25)
        Me.ToolStrip1.TabIndex = 135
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DiagramaNMMenuItem
        '
        Me.DiagramaNMMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DiagramaNMMenuItem.Image = CType(resources.GetObject("DiagramaNMMenuItem.Image"), System.Drawing.Image)
        Me.DiagramaNMMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DiagramaNMMenuItem.Name = "DiagramaNMMenuItem"
        Me.DiagramaNMMenuItem.Size = New System.Drawing.Size(78, 22)
        Me.DiagramaNMMenuItem.Text = "Diagrama N-M"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'OpcionesMenuItem
        '
        Me.OpcionesMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpcionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprobarArmaduraActualMenuItem, Me.ToolStripSeparator4, Me.PermitirModificarMenuItem, Me.ToolStripSeparator7, Me.ParametrosPandeoMenuItem})
        Me.OpcionesMenuItem.Image = CType(resources.GetObject("OpcionesMenuItem.Image"), System.Drawing.Image)
        Me.OpcionesMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpcionesMenuItem.Name = "OpcionesMenuItem"
        Me.OpcionesMenuItem.Size = New System.Drawing.Size(67, 22)
        Me.OpcionesMenuItem.Text = "Opciones"
        '
        'ComprobarArmaduraActualMenuItem
        '
        Me.ComprobarArmaduraActualMenuItem.Name = "ComprobarArmaduraActualMenuItem"
        Me.ComprobarArmaduraActualMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ComprobarArmaduraActualMenuItem.Text = "Comprobar armadura actual"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(216, 6)
        '
        'PermitirModificarMenuItem
        '
        Me.PermitirModificarMenuItem.CheckOnClick = True
        Me.PermitirModificarMenuItem.Name = "PermitirModificarMenuItem"
        Me.PermitirModificarMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.PermitirModificarMenuItem.Text = "Permitir modificar sección"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(216, 6)
        '
        'ParametrosPandeoMenuItem
        '
        Me.ParametrosPandeoMenuItem.Name = "ParametrosPandeoMenuItem"
        Me.ParametrosPandeoMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ParametrosPandeoMenuItem.Text = "Parámetros de pandeo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Seccion
        '
        Me.TSB_Seccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Seccion.Image = My.Resources.Resources.Seccion_16
        Me.TSB_Seccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seccion.Name = "TSB_Seccion"
        Me.TSB_Seccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Seccion.Text = "Modificar sección"
        Me.TSB_Seccion.Visible = False
        '
        'TSB_Armado
        '
        Me.TSB_Armado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Armado.Image = My.Resources.Resources.Armadura
        Me.TSB_Armado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Armado.Name = "TSB_Armado"
        Me.TSB_Armado.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Armado.Text = "Armado"
        Me.TSB_Armado.Visible = False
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(65, 22)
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInformacion})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 444)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(692, 22)
        Me.StatusStrip1.TabIndex = 136
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInformacion
        '
        Me.LInformacion.Name = "LInformacion"
        Me.LInformacion.Size = New System.Drawing.Size(15, 17)
        Me.LInformacion.Text = ".."
        '
        'FPilares
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(692, 466)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.F_ESF)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrUds)
        Me.Controls.Add(Me.FrMaterial)
        Me.Controls.Add(Me.GrSeccion)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FPilares"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dimensionamiento de pilares de sección rectangular"
        Me.GrSeccion.ResumeLayout(False)
        Me.GrSeccion.PerformLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.FrUds.ResumeLayout(False)
        Me.FrUds.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.F_ESF.ResumeLayout(False)
        Me.F_ESF.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
