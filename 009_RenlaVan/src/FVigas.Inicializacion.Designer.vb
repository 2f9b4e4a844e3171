Partial Class FVigas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FVigas))
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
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
        Me.LInfo = New System.Windows.Forms.Label()
        Me.L_IB = New System.Windows.Forms.Label()
        Me.GrEstructura = New System.Windows.Forms.GroupBox()
        Me.LNumBarra = New System.Windows.Forms.Label()
        Me.o_t_sel_1 = New System.Windows.Forms.RadioButton()
        Me.LNBarras = New System.Windows.Forms.Label()
        Me.TBarra = New System.Windows.Forms.TextBox()
        Me.o_t_sel_0 = New System.Windows.Forms.RadioButton()
        Me.LNGrupos = New System.Windows.Forms.Label()
        Me.l_t_sel = New System.Windows.Forms.Label()
        Me.LNudoFin = New System.Windows.Forms.Label()
        Me.LNudoIni = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.l_m_25 = New System.Windows.Forms.Label()
        Me.P_L = New System.Windows.Forms.Label()
        Me.l_m_44 = New System.Windows.Forms.Label()
        Me.l_m_33 = New System.Windows.Forms.Label()
        Me.l_nudos = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.LeerArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarDxfMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripSplitButton()
        Me.TipoDeElementoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeSeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecciónActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarDXFItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabDibujo = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Mano = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Centrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.T_X_B = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.P_ESF_0 = New System.Windows.Forms.ToolStripButton()
        Me.LU_0 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.P_ESF_1 = New System.Windows.Forms.ToolStripButton()
        Me.LU_1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.P_ESF_2 = New System.Windows.Forms.ToolStripButton()
        Me.LU_2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.P_ESF_3 = New System.Windows.Forms.ToolStripButton()
        Me.LU_3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabOpcionesDibujo = New System.Windows.Forms.TabPage()
        Me.f_ff_2 = New System.Windows.Forms.GroupBox()
        Me.c_nb_2 = New System.Windows.Forms.CheckBox()
        Me.c_nb_1 = New System.Windows.Forms.CheckBox()
        Me.c_nb_0 = New System.Windows.Forms.CheckBox()
        Me.ChNombrePilares = New System.Windows.Forms.CheckBox()
        Me.t_d_n = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.F_SECCION = New System.Windows.Forms.GroupBox()
        Me.o_secc_0 = New System.Windows.Forms.RadioButton()
        Me.o_secc_1 = New System.Windows.Forms.RadioButton()
        Me.t_d_s = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.f_despi = New System.Windows.Forms.GroupBox()
        Me.t_sep_0 = New System.Windows.Forms.TextBox()
        Me.c_inter = New System.Windows.Forms.CheckBox()
        Me.CAgrupar = New System.Windows.Forms.CheckBox()
        Me.C_L = New System.Windows.Forms.CheckBox()
        Me.t_sep_1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChDibujarSeccion = New System.Windows.Forms.CheckBox()
        Me.ChDibujarDespiece = New System.Windows.Forms.CheckBox()
        Me.f_ff_0 = New System.Windows.Forms.GroupBox()
        Me.C_Val = New System.Windows.Forms.CheckBox()
        Me.t_inc = New System.Windows.Forms.TextBox()
        Me.f_ff_3 = New System.Windows.Forms.GroupBox()
        Me.TEscalaLey = New System.Windows.Forms.TextBox()
        Me.LColorCortantes = New System.Windows.Forms.Label()
        Me.LColorMomentos = New System.Windows.Forms.Label()
        Me.LEscalaLey = New System.Windows.Forms.Label()
        Me.ChMomentos = New System.Windows.Forms.CheckBox()
        Me.ChCortantes = New System.Windows.Forms.CheckBox()
        Me.f_ff_1 = New System.Windows.Forms.GroupBox()
        Me.c_n_red = New System.Windows.Forms.CheckBox()
        Me.ChDiagramaArmado = New System.Windows.Forms.CheckBox()
        Me.TEscalaLeyArmado = New System.Windows.Forms.TextBox()
        Me.LColorLeyArmado = New System.Windows.Forms.Label()
        Me.LEscalaLeyArmado = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrEscala = New System.Windows.Forms.GroupBox()
        Me.TEscalaZ = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TXO = New System.Windows.Forms.TextBox()
        Me.TZO = New System.Windows.Forms.TextBox()
        Me.TEscalaX = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabOpcionesArmado = New System.Windows.Forms.TabPage()
        Me.GrExtremo_1 = New System.Windows.Forms.GroupBox()
        Me.o_acab_7 = New System.Windows.Forms.RadioButton()
        Me.o_acab_6 = New System.Windows.Forms.RadioButton()
        Me.o_acab_5 = New System.Windows.Forms.RadioButton()
        Me.o_acab_4 = New System.Windows.Forms.RadioButton()
        Me.GrExtremo_0 = New System.Windows.Forms.GroupBox()
        Me.o_acab_3 = New System.Windows.Forms.RadioButton()
        Me.o_acab_2 = New System.Windows.Forms.RadioButton()
        Me.o_acab_1 = New System.Windows.Forms.RadioButton()
        Me.o_acab_0 = New System.Windows.Forms.RadioButton()
        Me.GrSolapes = New System.Windows.Forms.GroupBox()
        Me.GrAdherencia = New System.Windows.Forms.GroupBox()
        Me.o_adh_1 = New System.Windows.Forms.RadioButton()
        Me.o_adh_0 = New System.Windows.Forms.RadioButton()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.l_m_21 = New System.Windows.Forms.Label()
        Me.p_anc_3 = New System.Windows.Forms.Label()
        Me.p_anc_2 = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.l_m_17 = New System.Windows.Forms.Label()
        Me.p_sola_1 = New System.Windows.Forms.Label()
        Me.p_sola_0 = New System.Windows.Forms.Label()
        Me.p_anc_1 = New System.Windows.Forms.Label()
        Me.p_anc_0 = New System.Windows.Forms.Label()
        Me.p_red_1 = New System.Windows.Forms.Label()
        Me.p_red_0 = New System.Windows.Forms.Label()
        Me.l_m_18 = New System.Windows.Forms.Label()
        Me.l_m_19 = New System.Windows.Forms.Label()
        Me.l_m_29 = New System.Windows.Forms.Label()
        Me.l_m_40 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.o_adh_2 = New System.Windows.Forms.RadioButton()
        Me.o_adh_3 = New System.Windows.Forms.RadioButton()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.l_m_15 = New System.Windows.Forms.Label()
        Me.l_d_1 = New System.Windows.Forms.Label()
        Me.l_d_0 = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.l_m_41 = New System.Windows.Forms.Label()
        Me.l_m_42 = New System.Windows.Forms.Label()
        Me.GrDMinimos = New System.Windows.Forms.GroupBox()
        Me.CDAuto = New System.Windows.Forms.CheckBox()
        Me.TCambDiam = New System.Windows.Forms.TextBox()
        Me.t_d_5 = New System.Windows.Forms.ComboBox()
        Me.CoDInferiorMin = New System.Windows.Forms.ComboBox()
        Me.CoDSuperiorMin = New System.Windows.Forms.ComboBox()
        Me.LCambDiam = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.l_m_23 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.FrSeccion = New System.Windows.Forms.GroupBox()
        Me.CoMontaje = New System.Windows.Forms.ComboBox()
        Me.ChMontaje = New System.Windows.Forms.CheckBox()
        Me.LMontaje = New System.Windows.Forms.Label()
        Me.CoDCercos = New System.Windows.Forms.ComboBox()
        Me.t_d_1 = New System.Windows.Forms.ComboBox()
        Me.CoDSuperior = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GrCorteBarras = New System.Windows.Forms.GroupBox()
        Me.OCorte_2 = New System.Windows.Forms.RadioButton()
        Me.OCorte_1 = New System.Windows.Forms.RadioButton()
        Me.OCorte_0 = New System.Windows.Forms.RadioButton()
        Me.GrArmadoMinimo = New System.Windows.Forms.GroupBox()
        Me.LNRamas = New System.Windows.Forms.Label()
        Me.TNRedMinInf = New System.Windows.Forms.TextBox()
        Me.CoNCercos = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TNRedMinSup = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t_sep_max = New System.Windows.Forms.TextBox()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.c_sep_max = New System.Windows.Forms.CheckBox()
        Me.C_Min_C = New System.Windows.Forms.CheckBox()
        Me.C_Mecanic = New System.Windows.Forms.CheckBox()
        Me.C_Geom = New System.Windows.Forms.CheckBox()
        Me.TabMedicion = New System.Windows.Forms.TabPage()
        Me.FrMedic = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.p_peso_4 = New System.Windows.Forms.Label()
        Me.p_peso_1 = New System.Windows.Forms.Label()
        Me.p_peso_0 = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.p_peso_5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.l_m_47 = New System.Windows.Forms.Label()
        Me.l_m_46 = New System.Windows.Forms.Label()
        Me.l_m_45 = New System.Windows.Forms.Label()
        Me.l_m_35 = New System.Windows.Forms.Label()
        Me.l_m_28 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.l_m_26 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.p_peso_2 = New System.Windows.Forms.Label()
        Me.p_peso_3 = New System.Windows.Forms.Label()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.FrMaterial.SuspendLayout
        Me.FrUds.SuspendLayout
        Me.GrEstructura.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        CType(Me.P1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabC.SuspendLayout
        Me.TabDibujo.SuspendLayout
        Me.ToolStrip2.SuspendLayout
        Me.TabOpcionesDibujo.SuspendLayout
        Me.f_ff_2.SuspendLayout
        Me.F_SECCION.SuspendLayout
        Me.f_despi.SuspendLayout
        Me.f_ff_0.SuspendLayout
        Me.f_ff_3.SuspendLayout
        Me.f_ff_1.SuspendLayout
        Me.GrEscala.SuspendLayout
        Me.TabOpcionesArmado.SuspendLayout
        Me.GrExtremo_1.SuspendLayout
        Me.GrExtremo_0.SuspendLayout
        Me.GrSolapes.SuspendLayout
        Me.GrAdherencia.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GrDMinimos.SuspendLayout
        Me.FrSeccion.SuspendLayout
        Me.GrCorteBarras.SuspendLayout
        Me.GrArmadoMinimo.SuspendLayout
        Me.TabMedicion.SuspendLayout
        Me.FrMedic.SuspendLayout
        Me.SuspendLayout
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(434, 33)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(296, 81)
        Me.FrMaterial.TabIndex = 56
        Me.FrMaterial.TabStop = false
        Me.FrMaterial.Text = "&Materiales"
        '
        'BHormigon
        '
        Me.BHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.BHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHormigon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BHormigon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHormigon.Location = New System.Drawing.Point(6, 23)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHormigon.Size = New System.Drawing.Size(156, 23)
        Me.BHormigon.TabIndex = 55
        Me.BHormigon.UseVisualStyleBackColor = false
        '
        'BAcero
        '
        Me.BAcero.BackColor = System.Drawing.SystemColors.Control
        Me.BAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAcero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BAcero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAcero.Location = New System.Drawing.Point(6, 51)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAcero.Size = New System.Drawing.Size(156, 23)
        Me.BAcero.TabIndex = 54
        Me.BAcero.UseVisualStyleBackColor = false
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = true
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(248, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 61
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = true
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(248, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 60
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = true
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(164, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 59
        Me.l_m_8.Text = "fyd"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = true
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(164, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 58
        Me.l_m_9.Text = "fcd"
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(188, 28)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(57, 21)
        Me.LFcd.TabIndex = 57
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(188, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(57, 21)
        Me.LFyd.TabIndex = 56
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrUds
        '
        Me.FrUds.BackColor = System.Drawing.SystemColors.Control
        Me.FrUds.Controls.Add(Me.OUds_0)
        Me.FrUds.Controls.Add(Me.OUds_1)
        Me.FrUds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrUds.Location = New System.Drawing.Point(736, 33)
        Me.FrUds.Name = "FrUds"
        Me.FrUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUds.Size = New System.Drawing.Size(44, 81)
        Me.FrUds.TabIndex = 71
        Me.FrUds.TabStop = false
        Me.FrUds.Text = "Uds"
        '
        'OUds_0
        '
        Me.OUds_0.AutoSize = true
        Me.OUds_0.BackColor = System.Drawing.SystemColors.Control
        Me.OUds_0.Checked = true
        Me.OUds_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUds_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUds_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUds_0.Location = New System.Drawing.Point(4, 22)
        Me.OUds_0.Name = "OUds_0"
        Me.OUds_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUds_0.Size = New System.Drawing.Size(38, 17)
        Me.OUds_0.TabIndex = 64
        Me.OUds_0.TabStop = true
        Me.OUds_0.Text = "kN"
        Me.OUds_0.UseVisualStyleBackColor = false
        '
        'OUds_1
        '
        Me.OUds_1.AutoSize = true
        Me.OUds_1.BackColor = System.Drawing.SystemColors.Control
        Me.OUds_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUds_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUds_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUds_1.Location = New System.Drawing.Point(4, 42)
        Me.OUds_1.Name = "OUds_1"
        Me.OUds_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUds_1.Size = New System.Drawing.Size(31, 17)
        Me.OUds_1.TabIndex = 63
        Me.OUds_1.Text = "T"
        Me.OUds_1.UseVisualStyleBackColor = false
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(23, 54)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(61, 17)
        Me.LInfo.TabIndex = 72
        '
        'L_IB
        '
        Me.L_IB.BackColor = System.Drawing.Color.Yellow
        Me.L_IB.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_IB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L_IB.Location = New System.Drawing.Point(370, 11)
        Me.L_IB.Name = "L_IB"
        Me.L_IB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_IB.Size = New System.Drawing.Size(44, 17)
        Me.L_IB.TabIndex = 74
        Me.L_IB.Visible = false
        '
        'GrEstructura
        '
        Me.GrEstructura.Controls.Add(Me.CoSituacion)
        Me.GrEstructura.Controls.Add(Me.Label29)
        Me.GrEstructura.Controls.Add(Me.LNumBarra)
        Me.GrEstructura.Controls.Add(Me.o_t_sel_1)
        Me.GrEstructura.Controls.Add(Me.LNBarras)
        Me.GrEstructura.Controls.Add(Me.TBarra)
        Me.GrEstructura.Controls.Add(Me.LInfo)
        Me.GrEstructura.Controls.Add(Me.L_IB)
        Me.GrEstructura.Controls.Add(Me.o_t_sel_0)
        Me.GrEstructura.Controls.Add(Me.LNGrupos)
        Me.GrEstructura.Controls.Add(Me.l_t_sel)
        Me.GrEstructura.Controls.Add(Me.LNudoFin)
        Me.GrEstructura.Controls.Add(Me.LNudoIni)
        Me.GrEstructura.Controls.Add(Me.Label6)
        Me.GrEstructura.Controls.Add(Me.l_m_25)
        Me.GrEstructura.Controls.Add(Me.P_L)
        Me.GrEstructura.Controls.Add(Me.l_m_44)
        Me.GrEstructura.Controls.Add(Me.l_m_33)
        Me.GrEstructura.Controls.Add(Me.l_nudos)
        Me.GrEstructura.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEstructura.Location = New System.Drawing.Point(8, 36)
        Me.GrEstructura.Name = "GrEstructura"
        Me.GrEstructura.Size = New System.Drawing.Size(420, 78)
        Me.GrEstructura.TabIndex = 76
        Me.GrEstructura.TabStop = false
        Me.GrEstructura.Text = "Estructura"
        '
        'LNumBarra
        '
        Me.LNumBarra.BackColor = System.Drawing.SystemColors.Control
        Me.LNumBarra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumBarra.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNumBarra.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNumBarra.Location = New System.Drawing.Point(186, 32)
        Me.LNumBarra.Name = "LNumBarra"
        Me.LNumBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNumBarra.Size = New System.Drawing.Size(75, 20)
        Me.LNumBarra.TabIndex = 70
        Me.LNumBarra.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'o_t_sel_1
        '
        Me.o_t_sel_1.AutoSize = true
        Me.o_t_sel_1.Checked = true
        Me.o_t_sel_1.Location = New System.Drawing.Point(70, 35)
        Me.o_t_sel_1.Name = "o_t_sel_1"
        Me.o_t_sel_1.Size = New System.Drawing.Size(14, 13)
        Me.o_t_sel_1.TabIndex = 69
        Me.o_t_sel_1.TabStop = true
        '
        'LNBarras
        '
        Me.LNBarras.BackColor = System.Drawing.SystemColors.Control
        Me.LNBarras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNBarras.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNBarras.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNBarras.Location = New System.Drawing.Point(90, 32)
        Me.LNBarras.Name = "LNBarras"
        Me.LNBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNBarras.Size = New System.Drawing.Size(40, 20)
        Me.LNBarras.TabIndex = 68
        Me.LNBarras.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TBarra
        '
        Me.TBarra.AcceptsReturn = true
        Me.TBarra.BackColor = System.Drawing.Color.White
        Me.TBarra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBarra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBarra.Location = New System.Drawing.Point(136, 32)
        Me.TBarra.MaxLength = 0
        Me.TBarra.Name = "TBarra"
        Me.TBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBarra.Size = New System.Drawing.Size(44, 20)
        Me.TBarra.TabIndex = 67
        '
        'o_t_sel_0
        '
        Me.o_t_sel_0.AutoSize = true
        Me.o_t_sel_0.Location = New System.Drawing.Point(8, 35)
        Me.o_t_sel_0.Name = "o_t_sel_0"
        Me.o_t_sel_0.Size = New System.Drawing.Size(14, 13)
        Me.o_t_sel_0.TabIndex = 66
        '
        'LNGrupos
        '
        Me.LNGrupos.BackColor = System.Drawing.SystemColors.Control
        Me.LNGrupos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNGrupos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNGrupos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNGrupos.Location = New System.Drawing.Point(24, 32)
        Me.LNGrupos.Name = "LNGrupos"
        Me.LNGrupos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNGrupos.Size = New System.Drawing.Size(40, 20)
        Me.LNGrupos.TabIndex = 58
        Me.LNGrupos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_t_sel
        '
        Me.l_t_sel.AutoSize = true
        Me.l_t_sel.BackColor = System.Drawing.SystemColors.Control
        Me.l_t_sel.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_t_sel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_t_sel.Location = New System.Drawing.Point(183, 16)
        Me.l_t_sel.Name = "l_t_sel"
        Me.l_t_sel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_t_sel.Size = New System.Drawing.Size(32, 13)
        Me.l_t_sel.TabIndex = 65
        Me.l_t_sel.Text = "Barra"
        '
        'LNudoFin
        '
        Me.LNudoFin.BackColor = System.Drawing.SystemColors.Control
        Me.LNudoFin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNudoFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNudoFin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNudoFin.Location = New System.Drawing.Point(370, 32)
        Me.LNudoFin.Name = "LNudoFin"
        Me.LNudoFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNudoFin.Size = New System.Drawing.Size(44, 20)
        Me.LNudoFin.TabIndex = 63
        Me.LNudoFin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LNudoIni
        '
        Me.LNudoIni.BackColor = System.Drawing.SystemColors.Control
        Me.LNudoIni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNudoIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNudoIni.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNudoIni.Location = New System.Drawing.Point(320, 32)
        Me.LNudoIni.Name = "LNudoIni"
        Me.LNudoIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNudoIni.Size = New System.Drawing.Size(44, 20)
        Me.LNudoIni.TabIndex = 62
        Me.LNudoIni.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(133, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Elemento"
        '
        'l_m_25
        '
        Me.l_m_25.AutoSize = true
        Me.l_m_25.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_25.Location = New System.Drawing.Point(266, 15)
        Me.l_m_25.Name = "l_m_25"
        Me.l_m_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_25.Size = New System.Drawing.Size(48, 13)
        Me.l_m_25.TabIndex = 60
        Me.l_m_25.Text = "Longitud"
        '
        'P_L
        '
        Me.P_L.BackColor = System.Drawing.SystemColors.Control
        Me.P_L.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_L.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_L.Location = New System.Drawing.Point(267, 32)
        Me.P_L.Name = "P_L"
        Me.P_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_L.Size = New System.Drawing.Size(47, 20)
        Me.P_L.TabIndex = 59
        Me.P_L.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_44
        '
        Me.l_m_44.AutoSize = true
        Me.l_m_44.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_44.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_44.Location = New System.Drawing.Point(16, 16)
        Me.l_m_44.Name = "l_m_44"
        Me.l_m_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_44.Size = New System.Drawing.Size(54, 13)
        Me.l_m_44.TabIndex = 32
        Me.l_m_44.Text = "Nº grupos"
        '
        'l_m_33
        '
        Me.l_m_33.AutoSize = true
        Me.l_m_33.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_33.Location = New System.Drawing.Point(83, 16)
        Me.l_m_33.Name = "l_m_33"
        Me.l_m_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_33.Size = New System.Drawing.Size(51, 13)
        Me.l_m_33.TabIndex = 31
        Me.l_m_33.Text = "Nº barras"
        '
        'l_nudos
        '
        Me.l_nudos.AutoSize = true
        Me.l_nudos.BackColor = System.Drawing.SystemColors.Control
        Me.l_nudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_nudos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_nudos.Location = New System.Drawing.Point(317, 16)
        Me.l_nudos.Name = "l_nudos"
        Me.l_nudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_nudos.Size = New System.Drawing.Size(38, 13)
        Me.l_nudos.TabIndex = 64
        Me.l_nudos.Text = "Nudos"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Opciones, Me.ToolStripSeparator9, Me.TSB_Calcular, Me.ToolStripSeparator4, Me.TSB_Material, Me.TSB_Seccion, Me.ToolStripSeparator7, Me.TSB_Imprimir, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 77
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeerArchivoToolStripMenuItem, Me.ToolStripSeparator2, Me.ExportarDxfMenuItem})
        Me.TSB_Opciones.Image = CType(resources.GetObject("TSB_Opciones.Image"),System.Drawing.Image)
        Me.TSB_Opciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Opciones.Name = "TSB_Opciones"
        Me.TSB_Opciones.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Opciones.Text = "Archivo"
        '
        'LeerArchivoToolStripMenuItem
        '
        Me.LeerArchivoToolStripMenuItem.Name = "LeerArchivoToolStripMenuItem"
        Me.LeerArchivoToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.LeerArchivoToolStripMenuItem.Text = "Leer archivo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(155, 6)
        '
        'ExportarDxfMenuItem
        '
        Me.ExportarDxfMenuItem.Name = "ExportarDxfMenuItem"
        Me.ExportarDxfMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExportarDxfMenuItem.Text = "Exportar a DXF"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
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
        'TSB_Material
        '
        Me.TSB_Material.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Material.Image = My.Resources.Resources.Material
        Me.TSB_Material.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Material.Name = "TSB_Material"
        Me.TSB_Material.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Material.Text = "Modificar materiales"
        '
        'TSB_Seccion
        '
        Me.TSB_Seccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Seccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TipoDeElementoMenuItem, Me.ToolStripSeparator8, Me.ListaDeSeccionesToolStripMenuItem, Me.SecciónActualToolStripMenuItem})
        Me.TSB_Seccion.Image = My.Resources.Resources.SECCION
        Me.TSB_Seccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seccion.Name = "TSB_Seccion"
        Me.TSB_Seccion.Size = New System.Drawing.Size(32, 22)
        Me.TSB_Seccion.Text = "Propiedades de secciones"
        '
        'TipoDeElementoMenuItem
        '
        Me.TipoDeElementoMenuItem.Name = "TipoDeElementoMenuItem"
        Me.TipoDeElementoMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.TipoDeElementoMenuItem.Text = "Tipo de elemento:"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(168, 6)
        '
        'ListaDeSeccionesToolStripMenuItem
        '
        Me.ListaDeSeccionesToolStripMenuItem.Name = "ListaDeSeccionesToolStripMenuItem"
        Me.ListaDeSeccionesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ListaDeSeccionesToolStripMenuItem.Text = "Lista de secciones"
        '
        'SecciónActualToolStripMenuItem
        '
        Me.SecciónActualToolStripMenuItem.Name = "SecciónActualToolStripMenuItem"
        Me.SecciónActualToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SecciónActualToolStripMenuItem.Text = "Sección actual"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirMenuItem, Me.VistaPreviaMenuItem, Me.ToolStripSeparator11, Me.ImpresoraToolStripMenuItem, Me.ToolStripSeparator6, Me.ExportarDXFItem})
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_Imprimir.Text = "&Imprimir"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Resources.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'VistaPreviaMenuItem
        '
        Me.VistaPreviaMenuItem.Image = My.Resources.Resources.PrintPreviewHS
        Me.VistaPreviaMenuItem.Name = "VistaPreviaMenuItem"
        Me.VistaPreviaMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.VistaPreviaMenuItem.Text = "Vista previa"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(155, 6)
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(155, 6)
        '
        'ExportarDXFItem
        '
        Me.ExportarDXFItem.Name = "ExportarDXFItem"
        Me.ExportarDXFItem.Size = New System.Drawing.Size(158, 22)
        Me.ExportarDXFItem.Text = "Exportar a DXF"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P1.Location = New System.Drawing.Point(3, 28)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(762, 383)
        Me.P1.TabIndex = 73
        Me.P1.TabStop = false
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabDibujo)
        Me.TabC.Controls.Add(Me.TabOpcionesDibujo)
        Me.TabC.Controls.Add(Me.TabOpcionesArmado)
        Me.TabC.Controls.Add(Me.TabMedicion)
        Me.TabC.Location = New System.Drawing.Point(8, 120)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(776, 440)
        Me.TabC.TabIndex = 78
        '
        'TabDibujo
        '
        Me.TabDibujo.Controls.Add(Me.P1)
        Me.TabDibujo.Controls.Add(Me.ToolStrip2)
        Me.TabDibujo.Location = New System.Drawing.Point(4, 22)
        Me.TabDibujo.Name = "TabDibujo"
        Me.TabDibujo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDibujo.Size = New System.Drawing.Size(768, 414)
        Me.TabDibujo.TabIndex = 0
        Me.TabDibujo.Text = "Dibujo"
        Me.TabDibujo.UseVisualStyleBackColor = true
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Mano, Me.TSB_Centrar, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.T_X_B, Me.ToolStripSeparator5, Me.ToolStripLabel2, Me.P_ESF_0, Me.LU_0, Me.ToolStripSeparator10, Me.ToolStripLabel3, Me.P_ESF_1, Me.LU_1, Me.ToolStripSeparator12, Me.ToolStripLabel4, Me.P_ESF_2, Me.LU_2, Me.ToolStripSeparator13, Me.ToolStripLabel5, Me.P_ESF_3, Me.LU_3, Me.ToolStripSeparator14})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(762, 25)
        Me.ToolStrip2.TabIndex = 74
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_Mano
        '
        Me.TSB_Mano.CheckOnClick = true
        Me.TSB_Mano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Mano.Image = My.Resources.Resources.Desplazar
        Me.TSB_Mano.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Mano.Name = "TSB_Mano"
        Me.TSB_Mano.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Mano.Text = "Desplazar"
        '
        'TSB_Centrar
        '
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
        Me.TSB_ZoomMas.Image = My.Resources.Resources.ZoomMas
        Me.TSB_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        Me.TSB_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMas.Text = "Ampliar diagrama"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        Me.TSB_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        Me.TSB_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMenos.Text = "Reducir diagrama"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(24, 22)
        Me.ToolStripLabel1.Text = "x ="
        '
        'T_X_B
        '
        Me.T_X_B.Name = "T_X_B"
        Me.T_X_B.Size = New System.Drawing.Size(50, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripLabel2.Text = "M+"
        '
        'P_ESF_0
        '
        Me.P_ESF_0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.P_ESF_0.Image = CType(resources.GetObject("P_ESF_0.Image"),System.Drawing.Image)
        Me.P_ESF_0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.P_ESF_0.Name = "P_ESF_0"
        Me.P_ESF_0.Size = New System.Drawing.Size(33, 22)
        Me.P_ESF_0.Text = "0.00"
        '
        'LU_0
        '
        Me.LU_0.Name = "LU_0"
        Me.LU_0.Size = New System.Drawing.Size(31, 22)
        Me.LU_0.Text = "m·kN"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel3.Text = "M-"
        '
        'P_ESF_1
        '
        Me.P_ESF_1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.P_ESF_1.Image = CType(resources.GetObject("P_ESF_1.Image"),System.Drawing.Image)
        Me.P_ESF_1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.P_ESF_1.Name = "P_ESF_1"
        Me.P_ESF_1.Size = New System.Drawing.Size(33, 22)
        Me.P_ESF_1.Text = "0.00"
        '
        'LU_1
        '
        Me.LU_1.Name = "LU_1"
        Me.LU_1.Size = New System.Drawing.Size(31, 22)
        Me.LU_1.Text = "m·kN"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripLabel4.Text = "Q+"
        '
        'P_ESF_2
        '
        Me.P_ESF_2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.P_ESF_2.Image = CType(resources.GetObject("P_ESF_2.Image"),System.Drawing.Image)
        Me.P_ESF_2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.P_ESF_2.Name = "P_ESF_2"
        Me.P_ESF_2.Size = New System.Drawing.Size(33, 22)
        Me.P_ESF_2.Text = "0.00"
        '
        'LU_2
        '
        Me.LU_2.Name = "LU_2"
        Me.LU_2.Size = New System.Drawing.Size(19, 22)
        Me.LU_2.Text = "kN"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel5.Text = "Q-"
        '
        'P_ESF_3
        '
        Me.P_ESF_3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.P_ESF_3.Image = CType(resources.GetObject("P_ESF_3.Image"),System.Drawing.Image)
        Me.P_ESF_3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.P_ESF_3.Name = "P_ESF_3"
        Me.P_ESF_3.Size = New System.Drawing.Size(33, 22)
        Me.P_ESF_3.Text = "0.00"
        '
        'LU_3
        '
        Me.LU_3.Name = "LU_3"
        Me.LU_3.Size = New System.Drawing.Size(19, 22)
        Me.LU_3.Text = "kN"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'TabOpcionesDibujo
        '
        Me.TabOpcionesDibujo.Controls.Add(Me.f_ff_2)
        Me.TabOpcionesDibujo.Controls.Add(Me.F_SECCION)
        Me.TabOpcionesDibujo.Controls.Add(Me.f_despi)
        Me.TabOpcionesDibujo.Controls.Add(Me.ChDibujarSeccion)
        Me.TabOpcionesDibujo.Controls.Add(Me.ChDibujarDespiece)
        Me.TabOpcionesDibujo.Controls.Add(Me.f_ff_0)
        Me.TabOpcionesDibujo.Controls.Add(Me.GrEscala)
        Me.TabOpcionesDibujo.Location = New System.Drawing.Point(4, 22)
        Me.TabOpcionesDibujo.Name = "TabOpcionesDibujo"
        Me.TabOpcionesDibujo.Size = New System.Drawing.Size(768, 414)
        Me.TabOpcionesDibujo.TabIndex = 2
        Me.TabOpcionesDibujo.Text = "Opciones de dibujo"
        Me.TabOpcionesDibujo.UseVisualStyleBackColor = true
        '
        'f_ff_2
        '
        Me.f_ff_2.BackColor = System.Drawing.Color.Transparent
        Me.f_ff_2.Controls.Add(Me.c_nb_2)
        Me.f_ff_2.Controls.Add(Me.c_nb_1)
        Me.f_ff_2.Controls.Add(Me.c_nb_0)
        Me.f_ff_2.Controls.Add(Me.ChNombrePilares)
        Me.f_ff_2.Controls.Add(Me.t_d_n)
        Me.f_ff_2.Controls.Add(Me.Label13)
        Me.f_ff_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_ff_2.Location = New System.Drawing.Point(4, 217)
        Me.f_ff_2.Name = "f_ff_2"
        Me.f_ff_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_ff_2.Size = New System.Drawing.Size(370, 111)
        Me.f_ff_2.TabIndex = 55
        Me.f_ff_2.TabStop = false
        Me.f_ff_2.Text = " Numeración de nudos y barras"
        '
        'c_nb_2
        '
        Me.c_nb_2.AutoSize = true
        Me.c_nb_2.Checked = true
        Me.c_nb_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_nb_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_nb_2.Location = New System.Drawing.Point(12, 84)
        Me.c_nb_2.Name = "c_nb_2"
        Me.c_nb_2.Size = New System.Drawing.Size(126, 17)
        Me.c_nb_2.TabIndex = 55
        Me.c_nb_2.Text = "Nombre de las barras"
        '
        'c_nb_1
        '
        Me.c_nb_1.AutoSize = true
        Me.c_nb_1.Checked = true
        Me.c_nb_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_nb_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_nb_1.Location = New System.Drawing.Point(12, 44)
        Me.c_nb_1.Name = "c_nb_1"
        Me.c_nb_1.Size = New System.Drawing.Size(167, 17)
        Me.c_nb_1.TabIndex = 54
        Me.c_nb_1.Text = "Nº de Barra junto a la sección"
        '
        'c_nb_0
        '
        Me.c_nb_0.AutoSize = true
        Me.c_nb_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_nb_0.Location = New System.Drawing.Point(12, 24)
        Me.c_nb_0.Name = "c_nb_0"
        Me.c_nb_0.Size = New System.Drawing.Size(87, 17)
        Me.c_nb_0.TabIndex = 53
        Me.c_nb_0.Text = "Nº de Nudos"
        '
        'ChNombrePilares
        '
        Me.ChNombrePilares.AutoSize = true
        Me.ChNombrePilares.BackColor = System.Drawing.Color.Transparent
        Me.ChNombrePilares.Checked = true
        Me.ChNombrePilares.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChNombrePilares.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChNombrePilares.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChNombrePilares.Location = New System.Drawing.Point(12, 64)
        Me.ChNombrePilares.Name = "ChNombrePilares"
        Me.ChNombrePilares.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChNombrePilares.Size = New System.Drawing.Size(153, 17)
        Me.ChNombrePilares.TabIndex = 52
        Me.ChNombrePilares.Text = "Poner NOMBRE de Pilares"
        Me.ChNombrePilares.UseVisualStyleBackColor = false
        '
        't_d_n
        '
        Me.t_d_n.AcceptsReturn = true
        Me.t_d_n.BackColor = System.Drawing.Color.White
        Me.t_d_n.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_d_n.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_d_n.Location = New System.Drawing.Point(319, 22)
        Me.t_d_n.MaxLength = 0
        Me.t_d_n.Name = "t_d_n"
        Me.t_d_n.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_d_n.Size = New System.Drawing.Size(33, 20)
        Me.t_d_n.TabIndex = 24
        Me.t_d_n.Text = "1"
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(262, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Distancia"
        '
        'F_SECCION
        '
        Me.F_SECCION.BackColor = System.Drawing.Color.Transparent
        Me.F_SECCION.Controls.Add(Me.o_secc_0)
        Me.F_SECCION.Controls.Add(Me.o_secc_1)
        Me.F_SECCION.Controls.Add(Me.t_d_s)
        Me.F_SECCION.Controls.Add(Me.Label12)
        Me.F_SECCION.ForeColor = System.Drawing.SystemColors.Highlight
        Me.F_SECCION.Location = New System.Drawing.Point(383, 244)
        Me.F_SECCION.Name = "F_SECCION"
        Me.F_SECCION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.F_SECCION.Size = New System.Drawing.Size(356, 57)
        Me.F_SECCION.TabIndex = 54
        Me.F_SECCION.TabStop = false
        Me.F_SECCION.Text = "Sección"
        '
        'o_secc_0
        '
        Me.o_secc_0.AutoSize = true
        Me.o_secc_0.BackColor = System.Drawing.Color.Transparent
        Me.o_secc_0.Checked = true
        Me.o_secc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_secc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_secc_0.Location = New System.Drawing.Point(8, 16)
        Me.o_secc_0.Name = "o_secc_0"
        Me.o_secc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_secc_0.Size = New System.Drawing.Size(122, 17)
        Me.o_secc_0.TabIndex = 19
        Me.o_secc_0.TabStop = true
        Me.o_secc_0.Text = "Todos los elementos"
        Me.o_secc_0.UseVisualStyleBackColor = false
        '
        'o_secc_1
        '
        Me.o_secc_1.AutoSize = true
        Me.o_secc_1.BackColor = System.Drawing.Color.Transparent
        Me.o_secc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_secc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_secc_1.Location = New System.Drawing.Point(8, 36)
        Me.o_secc_1.Name = "o_secc_1"
        Me.o_secc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_secc_1.Size = New System.Drawing.Size(104, 17)
        Me.o_secc_1.TabIndex = 18
        Me.o_secc_1.TabStop = true
        Me.o_secc_1.Text = "Elemento central"
        Me.o_secc_1.UseVisualStyleBackColor = false
        '
        't_d_s
        '
        Me.t_d_s.AcceptsReturn = true
        Me.t_d_s.BackColor = System.Drawing.Color.White
        Me.t_d_s.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_d_s.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_d_s.Location = New System.Drawing.Point(304, 14)
        Me.t_d_s.MaxLength = 0
        Me.t_d_s.Name = "t_d_s"
        Me.t_d_s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_d_s.Size = New System.Drawing.Size(33, 20)
        Me.t_d_s.TabIndex = 17
        Me.t_d_s.Text = "2"
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(247, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Distancia"
        '
        'f_despi
        '
        Me.f_despi.BackColor = System.Drawing.Color.Transparent
        Me.f_despi.Controls.Add(Me.t_sep_0)
        Me.f_despi.Controls.Add(Me.c_inter)
        Me.f_despi.Controls.Add(Me.CAgrupar)
        Me.f_despi.Controls.Add(Me.C_L)
        Me.f_despi.Controls.Add(Me.t_sep_1)
        Me.f_despi.Controls.Add(Me.Label11)
        Me.f_despi.Controls.Add(Me.Label7)
        Me.f_despi.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_despi.Location = New System.Drawing.Point(383, 75)
        Me.f_despi.Name = "f_despi"
        Me.f_despi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_despi.Size = New System.Drawing.Size(356, 105)
        Me.f_despi.TabIndex = 53
        Me.f_despi.TabStop = false
        Me.f_despi.Text = "Despiece"
        '
        't_sep_0
        '
        Me.t_sep_0.AcceptsReturn = true
        Me.t_sep_0.BackColor = System.Drawing.Color.White
        Me.t_sep_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_sep_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_sep_0.Location = New System.Drawing.Point(212, 36)
        Me.t_sep_0.MaxLength = 0
        Me.t_sep_0.Name = "t_sep_0"
        Me.t_sep_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_sep_0.Size = New System.Drawing.Size(33, 20)
        Me.t_sep_0.TabIndex = 13
        Me.t_sep_0.Text = "50"
        '
        'c_inter
        '
        Me.c_inter.AutoSize = true
        Me.c_inter.BackColor = System.Drawing.Color.Transparent
        Me.c_inter.Checked = true
        Me.c_inter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_inter.Cursor = System.Windows.Forms.Cursors.Default
        Me.c_inter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_inter.Location = New System.Drawing.Point(175, 16)
        Me.c_inter.Name = "c_inter"
        Me.c_inter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.c_inter.Size = New System.Drawing.Size(130, 17)
        Me.c_inter.TabIndex = 52
        Me.c_inter.Text = "Dibujar armado dentro"
        Me.c_inter.UseVisualStyleBackColor = false
        '
        'CAgrupar
        '
        Me.CAgrupar.AutoSize = true
        Me.CAgrupar.BackColor = System.Drawing.Color.Transparent
        Me.CAgrupar.Checked = true
        Me.CAgrupar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CAgrupar.Cursor = System.Windows.Forms.Cursors.Default
        Me.CAgrupar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CAgrupar.Location = New System.Drawing.Point(14, 80)
        Me.CAgrupar.Name = "CAgrupar"
        Me.CAgrupar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CAgrupar.Size = New System.Drawing.Size(323, 17)
        Me.CAgrupar.TabIndex = 50
        Me.CAgrupar.Text = "Agrupar literatura de redondos para que no sea: 2+1+1+1+1....."
        Me.CAgrupar.UseVisualStyleBackColor = false
        '
        'C_L
        '
        Me.C_L.AutoSize = true
        Me.C_L.BackColor = System.Drawing.Color.Transparent
        Me.C_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_L.Location = New System.Drawing.Point(16, 16)
        Me.C_L.Name = "C_L"
        Me.C_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_L.Size = New System.Drawing.Size(125, 17)
        Me.C_L.TabIndex = 51
        Me.C_L.Text = "Longitudes redondos"
        Me.C_L.UseVisualStyleBackColor = false
        '
        't_sep_1
        '
        Me.t_sep_1.AcceptsReturn = true
        Me.t_sep_1.BackColor = System.Drawing.Color.White
        Me.t_sep_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_sep_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_sep_1.Location = New System.Drawing.Point(212, 57)
        Me.t_sep_1.MaxLength = 0
        Me.t_sep_1.Name = "t_sep_1"
        Me.t_sep_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_sep_1.Size = New System.Drawing.Size(33, 20)
        Me.t_sep_1.TabIndex = 39
        Me.t_sep_1.Text = "20"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(12, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(169, 13)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Separación de literatura de cercos"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(12, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(183, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Separación entre barras del despiece"
        '
        'ChDibujarSeccion
        '
        Me.ChDibujarSeccion.AutoSize = true
        Me.ChDibujarSeccion.Checked = true
        Me.ChDibujarSeccion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDibujarSeccion.Location = New System.Drawing.Point(383, 221)
        Me.ChDibujarSeccion.Name = "ChDibujarSeccion"
        Me.ChDibujarSeccion.Size = New System.Drawing.Size(101, 17)
        Me.ChDibujarSeccion.TabIndex = 52
        Me.ChDibujarSeccion.Text = "Dibujar Sección"
        '
        'ChDibujarDespiece
        '
        Me.ChDibujarDespiece.AutoSize = true
        Me.ChDibujarDespiece.Checked = true
        Me.ChDibujarDespiece.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDibujarDespiece.Location = New System.Drawing.Point(383, 55)
        Me.ChDibujarDespiece.Name = "ChDibujarDespiece"
        Me.ChDibujarDespiece.Size = New System.Drawing.Size(109, 17)
        Me.ChDibujarDespiece.TabIndex = 51
        Me.ChDibujarDespiece.Text = "Despiece armado"
        '
        'f_ff_0
        '
        Me.f_ff_0.BackColor = System.Drawing.Color.Transparent
        Me.f_ff_0.Controls.Add(Me.C_Val)
        Me.f_ff_0.Controls.Add(Me.t_inc)
        Me.f_ff_0.Controls.Add(Me.f_ff_3)
        Me.f_ff_0.Controls.Add(Me.f_ff_1)
        Me.f_ff_0.Controls.Add(Me.Label10)
        Me.f_ff_0.Controls.Add(Me.Label9)
        Me.f_ff_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_ff_0.Location = New System.Drawing.Point(4, 55)
        Me.f_ff_0.Name = "f_ff_0"
        Me.f_ff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_ff_0.Size = New System.Drawing.Size(370, 153)
        Me.f_ff_0.TabIndex = 9
        Me.f_ff_0.TabStop = false
        Me.f_ff_0.Text = "Diagramas"
        '
        'C_Val
        '
        Me.C_Val.AutoSize = true
        Me.C_Val.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Val.Location = New System.Drawing.Point(32, 130)
        Me.C_Val.Name = "C_Val"
        Me.C_Val.Size = New System.Drawing.Size(124, 17)
        Me.C_Val.TabIndex = 48
        Me.C_Val.Text = "Valores del diagrama"
        '
        't_inc
        '
        Me.t_inc.AcceptsReturn = true
        Me.t_inc.BackColor = System.Drawing.Color.White
        Me.t_inc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_inc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_inc.Location = New System.Drawing.Point(265, 128)
        Me.t_inc.MaxLength = 0
        Me.t_inc.Name = "t_inc"
        Me.t_inc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_inc.Size = New System.Drawing.Size(41, 20)
        Me.t_inc.TabIndex = 36
        Me.t_inc.Text = "1"
        '
        'f_ff_3
        '
        Me.f_ff_3.BackColor = System.Drawing.Color.Transparent
        Me.f_ff_3.Controls.Add(Me.TEscalaLey)
        Me.f_ff_3.Controls.Add(Me.LColorCortantes)
        Me.f_ff_3.Controls.Add(Me.LColorMomentos)
        Me.f_ff_3.Controls.Add(Me.LEscalaLey)
        Me.f_ff_3.Controls.Add(Me.ChMomentos)
        Me.f_ff_3.Controls.Add(Me.ChCortantes)
        Me.f_ff_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.f_ff_3.Location = New System.Drawing.Point(20, 16)
        Me.f_ff_3.Name = "f_ff_3"
        Me.f_ff_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_ff_3.Size = New System.Drawing.Size(340, 45)
        Me.f_ff_3.TabIndex = 32
        Me.f_ff_3.TabStop = false
        Me.f_ff_3.Text = "Esfuerzos"
        '
        'TEscalaLey
        '
        Me.TEscalaLey.AcceptsReturn = true
        Me.TEscalaLey.BackColor = System.Drawing.Color.White
        Me.TEscalaLey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaLey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaLey.Location = New System.Drawing.Point(299, 17)
        Me.TEscalaLey.MaxLength = 0
        Me.TEscalaLey.Name = "TEscalaLey"
        Me.TEscalaLey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaLey.Size = New System.Drawing.Size(33, 20)
        Me.TEscalaLey.TabIndex = 33
        Me.TEscalaLey.Text = "10"
        Me.TEscalaLey.Visible = false
        '
        'LColorCortantes
        '
        Me.LColorCortantes.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LColorCortantes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LColorCortantes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorCortantes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LColorCortantes.Location = New System.Drawing.Point(215, 20)
        Me.LColorCortantes.Name = "LColorCortantes"
        Me.LColorCortantes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorCortantes.Size = New System.Drawing.Size(37, 17)
        Me.LColorCortantes.TabIndex = 44
        Me.LColorCortantes.Visible = false
        '
        'LColorMomentos
        '
        Me.LColorMomentos.BackColor = System.Drawing.Color.Red
        Me.LColorMomentos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LColorMomentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorMomentos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LColorMomentos.Location = New System.Drawing.Point(89, 20)
        Me.LColorMomentos.Name = "LColorMomentos"
        Me.LColorMomentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorMomentos.Size = New System.Drawing.Size(37, 17)
        Me.LColorMomentos.TabIndex = 43
        Me.LColorMomentos.Visible = false
        '
        'LEscalaLey
        '
        Me.LEscalaLey.AutoSize = true
        Me.LEscalaLey.BackColor = System.Drawing.Color.Transparent
        Me.LEscalaLey.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEscalaLey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LEscalaLey.Location = New System.Drawing.Point(261, 21)
        Me.LEscalaLey.Name = "LEscalaLey"
        Me.LEscalaLey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEscalaLey.Size = New System.Drawing.Size(34, 13)
        Me.LEscalaLey.TabIndex = 21
        Me.LEscalaLey.Text = "E= 1/"
        Me.LEscalaLey.Visible = false
        '
        'ChMomentos
        '
        Me.ChMomentos.AutoSize = true
        Me.ChMomentos.Location = New System.Drawing.Point(12, 20)
        Me.ChMomentos.Name = "ChMomentos"
        Me.ChMomentos.Size = New System.Drawing.Size(75, 17)
        Me.ChMomentos.TabIndex = 45
        Me.ChMomentos.Text = "Momentos"
        '
        'ChCortantes
        '
        Me.ChCortantes.AutoSize = true
        Me.ChCortantes.Location = New System.Drawing.Point(143, 20)
        Me.ChCortantes.Name = "ChCortantes"
        Me.ChCortantes.Size = New System.Drawing.Size(71, 17)
        Me.ChCortantes.TabIndex = 46
        Me.ChCortantes.Text = "Cortantes"
        '
        'f_ff_1
        '
        Me.f_ff_1.BackColor = System.Drawing.Color.Transparent
        Me.f_ff_1.Controls.Add(Me.c_n_red)
        Me.f_ff_1.Controls.Add(Me.ChDiagramaArmado)
        Me.f_ff_1.Controls.Add(Me.TEscalaLeyArmado)
        Me.f_ff_1.Controls.Add(Me.LColorLeyArmado)
        Me.f_ff_1.Controls.Add(Me.LEscalaLeyArmado)
        Me.f_ff_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.f_ff_1.Location = New System.Drawing.Point(20, 64)
        Me.f_ff_1.Name = "f_ff_1"
        Me.f_ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_ff_1.Size = New System.Drawing.Size(340, 61)
        Me.f_ff_1.TabIndex = 27
        Me.f_ff_1.TabStop = false
        Me.f_ff_1.Text = "Armado necesario"
        '
        'c_n_red
        '
        Me.c_n_red.AutoSize = true
        Me.c_n_red.Location = New System.Drawing.Point(12, 40)
        Me.c_n_red.Name = "c_n_red"
        Me.c_n_red.Size = New System.Drawing.Size(178, 17)
        Me.c_n_red.TabIndex = 47
        Me.c_n_red.Text = "nº redondos cálculo por sección"
        '
        'ChDiagramaArmado
        '
        Me.ChDiagramaArmado.AutoSize = true
        Me.ChDiagramaArmado.Location = New System.Drawing.Point(12, 20)
        Me.ChDiagramaArmado.Name = "ChDiagramaArmado"
        Me.ChDiagramaArmado.Size = New System.Drawing.Size(124, 17)
        Me.ChDiagramaArmado.TabIndex = 46
        Me.ChDiagramaArmado.Text = "Diagrama de As(cm²)"
        '
        'TEscalaLeyArmado
        '
        Me.TEscalaLeyArmado.AcceptsReturn = true
        Me.TEscalaLeyArmado.BackColor = System.Drawing.Color.White
        Me.TEscalaLeyArmado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaLeyArmado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaLeyArmado.Location = New System.Drawing.Point(299, 18)
        Me.TEscalaLeyArmado.MaxLength = 0
        Me.TEscalaLeyArmado.Name = "TEscalaLeyArmado"
        Me.TEscalaLeyArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaLeyArmado.Size = New System.Drawing.Size(33, 20)
        Me.TEscalaLeyArmado.TabIndex = 29
        Me.TEscalaLeyArmado.Text = "10"
        Me.TEscalaLeyArmado.Visible = false
        '
        'LColorLeyArmado
        '
        Me.LColorLeyArmado.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.LColorLeyArmado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LColorLeyArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColorLeyArmado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LColorLeyArmado.Location = New System.Drawing.Point(152, 20)
        Me.LColorLeyArmado.Name = "LColorLeyArmado"
        Me.LColorLeyArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColorLeyArmado.Size = New System.Drawing.Size(37, 17)
        Me.LColorLeyArmado.TabIndex = 42
        Me.LColorLeyArmado.Visible = false
        '
        'LEscalaLeyArmado
        '
        Me.LEscalaLeyArmado.AutoSize = true
        Me.LEscalaLeyArmado.BackColor = System.Drawing.Color.Transparent
        Me.LEscalaLeyArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEscalaLeyArmado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LEscalaLeyArmado.Location = New System.Drawing.Point(261, 21)
        Me.LEscalaLeyArmado.Name = "LEscalaLeyArmado"
        Me.LEscalaLeyArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEscalaLeyArmado.Size = New System.Drawing.Size(34, 13)
        Me.LEscalaLeyArmado.TabIndex = 31
        Me.LEscalaLeyArmado.Text = "E= 1/"
        Me.LEscalaLeyArmado.Visible = false
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(307, 131)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "puntos"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(192, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Valores cada"
        '
        'GrEscala
        '
        Me.GrEscala.Controls.Add(Me.TEscalaZ)
        Me.GrEscala.Controls.Add(Me.Label28)
        Me.GrEscala.Controls.Add(Me.TXO)
        Me.GrEscala.Controls.Add(Me.TZO)
        Me.GrEscala.Controls.Add(Me.TEscalaX)
        Me.GrEscala.Controls.Add(Me.Label2)
        Me.GrEscala.Controls.Add(Me.Label3)
        Me.GrEscala.Controls.Add(Me.Label4)
        Me.GrEscala.Location = New System.Drawing.Point(4, 3)
        Me.GrEscala.Name = "GrEscala"
        Me.GrEscala.Size = New System.Drawing.Size(458, 46)
        Me.GrEscala.TabIndex = 0
        Me.GrEscala.TabStop = false
        Me.GrEscala.Text = "Posición y escala"
        '
        'TEscalaZ
        '
        Me.TEscalaZ.AcceptsReturn = true
        Me.TEscalaZ.BackColor = System.Drawing.Color.White
        Me.TEscalaZ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaZ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaZ.Location = New System.Drawing.Point(361, 19)
        Me.TEscalaZ.MaxLength = 0
        Me.TEscalaZ.Name = "TEscalaZ"
        Me.TEscalaZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaZ.Size = New System.Drawing.Size(45, 20)
        Me.TEscalaZ.TabIndex = 14
        Me.TEscalaZ.Text = "100"
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(297, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(63, 13)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "Escala Z 1/"
        '
        'TXO
        '
        Me.TXO.AcceptsReturn = true
        Me.TXO.BackColor = System.Drawing.Color.White
        Me.TXO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXO.Location = New System.Drawing.Point(31, 19)
        Me.TXO.MaxLength = 0
        Me.TXO.Name = "TXO"
        Me.TXO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXO.Size = New System.Drawing.Size(41, 20)
        Me.TXO.TabIndex = 10
        Me.TXO.Text = "1"
        '
        'TZO
        '
        Me.TZO.AcceptsReturn = true
        Me.TZO.BackColor = System.Drawing.Color.White
        Me.TZO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TZO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TZO.Location = New System.Drawing.Point(104, 19)
        Me.TZO.MaxLength = 0
        Me.TZO.Name = "TZO"
        Me.TZO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TZO.Size = New System.Drawing.Size(45, 20)
        Me.TZO.TabIndex = 9
        Me.TZO.Text = "3"
        '
        'TEscalaX
        '
        Me.TEscalaX.AcceptsReturn = true
        Me.TEscalaX.BackColor = System.Drawing.Color.White
        Me.TEscalaX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEscalaX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEscalaX.Location = New System.Drawing.Point(219, 20)
        Me.TEscalaX.MaxLength = 0
        Me.TEscalaX.Name = "TEscalaX"
        Me.TEscalaX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEscalaX.Size = New System.Drawing.Size(45, 20)
        Me.TEscalaX.TabIndex = 8
        Me.TEscalaX.Text = "100"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(11, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "X"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(84, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Z"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(155, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Escala X 1/"
        '
        'TabOpcionesArmado
        '
        Me.TabOpcionesArmado.Controls.Add(Me.GrExtremo_1)
        Me.TabOpcionesArmado.Controls.Add(Me.GrExtremo_0)
        Me.TabOpcionesArmado.Controls.Add(Me.GrSolapes)
        Me.TabOpcionesArmado.Controls.Add(Me.GrDMinimos)
        Me.TabOpcionesArmado.Controls.Add(Me.FrSeccion)
        Me.TabOpcionesArmado.Controls.Add(Me.GrCorteBarras)
        Me.TabOpcionesArmado.Controls.Add(Me.GrArmadoMinimo)
        Me.TabOpcionesArmado.Location = New System.Drawing.Point(4, 22)
        Me.TabOpcionesArmado.Name = "TabOpcionesArmado"
        Me.TabOpcionesArmado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOpcionesArmado.Size = New System.Drawing.Size(768, 414)
        Me.TabOpcionesArmado.TabIndex = 1
        Me.TabOpcionesArmado.Text = "Opciones de armado"
        Me.TabOpcionesArmado.UseVisualStyleBackColor = true
        '
        'GrExtremo_1
        '
        Me.GrExtremo_1.BackColor = System.Drawing.Color.Transparent
        Me.GrExtremo_1.Controls.Add(Me.o_acab_7)
        Me.GrExtremo_1.Controls.Add(Me.o_acab_6)
        Me.GrExtremo_1.Controls.Add(Me.o_acab_5)
        Me.GrExtremo_1.Controls.Add(Me.o_acab_4)
        Me.GrExtremo_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrExtremo_1.Location = New System.Drawing.Point(394, 289)
        Me.GrExtremo_1.Name = "GrExtremo_1"
        Me.GrExtremo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrExtremo_1.Size = New System.Drawing.Size(308, 44)
        Me.GrExtremo_1.TabIndex = 90
        Me.GrExtremo_1.TabStop = false
        Me.GrExtremo_1.Text = "Extremo derecho"
        '
        'o_acab_7
        '
        Me.o_acab_7.AutoSize = true
        Me.o_acab_7.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_7.Checked = true
        Me.o_acab_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_7.Location = New System.Drawing.Point(236, 20)
        Me.o_acab_7.Name = "o_acab_7"
        Me.o_acab_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_7.Size = New System.Drawing.Size(51, 17)
        Me.o_acab_7.TabIndex = 69
        Me.o_acab_7.TabStop = true
        Me.o_acab_7.Text = "Nada"
        Me.o_acab_7.UseVisualStyleBackColor = false
        '
        'o_acab_6
        '
        Me.o_acab_6.AutoSize = true
        Me.o_acab_6.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_6.Location = New System.Drawing.Point(160, 20)
        Me.o_acab_6.Name = "o_acab_6"
        Me.o_acab_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_6.Size = New System.Drawing.Size(58, 17)
        Me.o_acab_6.TabIndex = 68
        Me.o_acab_6.Text = "Solape"
        Me.o_acab_6.UseVisualStyleBackColor = false
        '
        'o_acab_5
        '
        Me.o_acab_5.AutoSize = true
        Me.o_acab_5.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_5.Location = New System.Drawing.Point(84, 20)
        Me.o_acab_5.Name = "o_acab_5"
        Me.o_acab_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_5.Size = New System.Drawing.Size(53, 17)
        Me.o_acab_5.TabIndex = 67
        Me.o_acab_5.Text = "Patilla"
        Me.o_acab_5.UseVisualStyleBackColor = false
        '
        'o_acab_4
        '
        Me.o_acab_4.AutoSize = true
        Me.o_acab_4.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_4.Location = New System.Drawing.Point(8, 20)
        Me.o_acab_4.Name = "o_acab_4"
        Me.o_acab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_4.Size = New System.Drawing.Size(62, 17)
        Me.o_acab_4.TabIndex = 66
        Me.o_acab_4.Text = "A. recto"
        Me.o_acab_4.UseVisualStyleBackColor = false
        '
        'GrExtremo_0
        '
        Me.GrExtremo_0.BackColor = System.Drawing.Color.Transparent
        Me.GrExtremo_0.Controls.Add(Me.o_acab_3)
        Me.GrExtremo_0.Controls.Add(Me.o_acab_2)
        Me.GrExtremo_0.Controls.Add(Me.o_acab_1)
        Me.GrExtremo_0.Controls.Add(Me.o_acab_0)
        Me.GrExtremo_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrExtremo_0.Location = New System.Drawing.Point(6, 289)
        Me.GrExtremo_0.Name = "GrExtremo_0"
        Me.GrExtremo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrExtremo_0.Size = New System.Drawing.Size(320, 44)
        Me.GrExtremo_0.TabIndex = 89
        Me.GrExtremo_0.TabStop = false
        Me.GrExtremo_0.Text = "Extremo izquierdo"
        '
        'o_acab_3
        '
        Me.o_acab_3.AutoSize = true
        Me.o_acab_3.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_3.Checked = true
        Me.o_acab_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_3.Location = New System.Drawing.Point(236, 20)
        Me.o_acab_3.Name = "o_acab_3"
        Me.o_acab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_3.Size = New System.Drawing.Size(51, 17)
        Me.o_acab_3.TabIndex = 65
        Me.o_acab_3.TabStop = true
        Me.o_acab_3.Text = "Nada"
        Me.o_acab_3.UseVisualStyleBackColor = false
        '
        'o_acab_2
        '
        Me.o_acab_2.AutoSize = true
        Me.o_acab_2.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_2.Location = New System.Drawing.Point(160, 20)
        Me.o_acab_2.Name = "o_acab_2"
        Me.o_acab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_2.Size = New System.Drawing.Size(58, 17)
        Me.o_acab_2.TabIndex = 64
        Me.o_acab_2.Text = "Solape"
        Me.o_acab_2.UseVisualStyleBackColor = false
        '
        'o_acab_1
        '
        Me.o_acab_1.AutoSize = true
        Me.o_acab_1.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_1.Location = New System.Drawing.Point(84, 20)
        Me.o_acab_1.Name = "o_acab_1"
        Me.o_acab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_1.Size = New System.Drawing.Size(53, 17)
        Me.o_acab_1.TabIndex = 63
        Me.o_acab_1.Text = "Patilla"
        Me.o_acab_1.UseVisualStyleBackColor = false
        '
        'o_acab_0
        '
        Me.o_acab_0.AutoSize = true
        Me.o_acab_0.BackColor = System.Drawing.Color.Transparent
        Me.o_acab_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_acab_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_acab_0.Location = New System.Drawing.Point(8, 20)
        Me.o_acab_0.Name = "o_acab_0"
        Me.o_acab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_acab_0.Size = New System.Drawing.Size(62, 17)
        Me.o_acab_0.TabIndex = 62
        Me.o_acab_0.Text = "A. recto"
        Me.o_acab_0.UseVisualStyleBackColor = false
        '
        'GrSolapes
        '
        Me.GrSolapes.Controls.Add(Me.GrAdherencia)
        Me.GrSolapes.Controls.Add(Me.l_m_20)
        Me.GrSolapes.Controls.Add(Me.l_m_21)
        Me.GrSolapes.Controls.Add(Me.p_anc_3)
        Me.GrSolapes.Controls.Add(Me.p_anc_2)
        Me.GrSolapes.Controls.Add(Me.l_m_16)
        Me.GrSolapes.Controls.Add(Me.l_m_17)
        Me.GrSolapes.Controls.Add(Me.p_sola_1)
        Me.GrSolapes.Controls.Add(Me.p_sola_0)
        Me.GrSolapes.Controls.Add(Me.p_anc_1)
        Me.GrSolapes.Controls.Add(Me.p_anc_0)
        Me.GrSolapes.Controls.Add(Me.p_red_1)
        Me.GrSolapes.Controls.Add(Me.p_red_0)
        Me.GrSolapes.Controls.Add(Me.l_m_18)
        Me.GrSolapes.Controls.Add(Me.l_m_19)
        Me.GrSolapes.Controls.Add(Me.l_m_29)
        Me.GrSolapes.Controls.Add(Me.l_m_40)
        Me.GrSolapes.Controls.Add(Me.GroupBox1)
        Me.GrSolapes.Controls.Add(Me.l_m_14)
        Me.GrSolapes.Controls.Add(Me.l_m_15)
        Me.GrSolapes.Controls.Add(Me.l_d_1)
        Me.GrSolapes.Controls.Add(Me.l_d_0)
        Me.GrSolapes.Controls.Add(Me.l_m_12)
        Me.GrSolapes.Controls.Add(Me.l_m_13)
        Me.GrSolapes.Controls.Add(Me.l_m_41)
        Me.GrSolapes.Controls.Add(Me.l_m_42)
        Me.GrSolapes.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSolapes.Location = New System.Drawing.Point(6, 185)
        Me.GrSolapes.Name = "GrSolapes"
        Me.GrSolapes.Size = New System.Drawing.Size(632, 88)
        Me.GrSolapes.TabIndex = 88
        Me.GrSolapes.TabStop = false
        Me.GrSolapes.Text = "Longitudes de anclajes y solapes"
        '
        'GrAdherencia
        '
        Me.GrAdherencia.Controls.Add(Me.o_adh_1)
        Me.GrAdherencia.Controls.Add(Me.o_adh_0)
        Me.GrAdherencia.Location = New System.Drawing.Point(160, 12)
        Me.GrAdherencia.Name = "GrAdherencia"
        Me.GrAdherencia.Size = New System.Drawing.Size(160, 36)
        Me.GrAdherencia.TabIndex = 81
        Me.GrAdherencia.TabStop = false
        Me.GrAdherencia.Text = "Adherencia arm. superior"
        '
        'o_adh_1
        '
        Me.o_adh_1.AutoSize = true
        Me.o_adh_1.BackColor = System.Drawing.Color.Transparent
        Me.o_adh_1.Checked = true
        Me.o_adh_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_adh_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_adh_1.Location = New System.Drawing.Point(72, 16)
        Me.o_adh_1.Name = "o_adh_1"
        Me.o_adh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_adh_1.Size = New System.Drawing.Size(73, 17)
        Me.o_adh_1.TabIndex = 57
        Me.o_adh_1.TabStop = true
        Me.o_adh_1.Text = "Deficiente"
        Me.o_adh_1.UseVisualStyleBackColor = false
        '
        'o_adh_0
        '
        Me.o_adh_0.AutoSize = true
        Me.o_adh_0.BackColor = System.Drawing.Color.Transparent
        Me.o_adh_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_adh_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_adh_0.Location = New System.Drawing.Point(8, 16)
        Me.o_adh_0.Name = "o_adh_0"
        Me.o_adh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_adh_0.Size = New System.Drawing.Size(56, 17)
        Me.o_adh_0.TabIndex = 56
        Me.o_adh_0.Text = "Buena"
        Me.o_adh_0.UseVisualStyleBackColor = false
        '
        'l_m_20
        '
        Me.l_m_20.AutoSize = true
        Me.l_m_20.BackColor = System.Drawing.Color.Transparent
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Location = New System.Drawing.Point(586, 28)
        Me.l_m_20.Name = "l_m_20"
        Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_20.Size = New System.Drawing.Size(21, 13)
        Me.l_m_20.TabIndex = 80
        Me.l_m_20.Text = "cm"
        '
        'l_m_21
        '
        Me.l_m_21.AutoSize = true
        Me.l_m_21.BackColor = System.Drawing.Color.Transparent
        Me.l_m_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_21.Location = New System.Drawing.Point(586, 56)
        Me.l_m_21.Name = "l_m_21"
        Me.l_m_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_21.Size = New System.Drawing.Size(21, 13)
        Me.l_m_21.TabIndex = 79
        Me.l_m_21.Text = "cm"
        '
        'p_anc_3
        '
        Me.p_anc_3.BackColor = System.Drawing.SystemColors.Control
        Me.p_anc_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_anc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_anc_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_anc_3.Location = New System.Drawing.Point(466, 56)
        Me.p_anc_3.Name = "p_anc_3"
        Me.p_anc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_anc_3.Size = New System.Drawing.Size(48, 17)
        Me.p_anc_3.TabIndex = 72
        Me.p_anc_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_anc_2
        '
        Me.p_anc_2.BackColor = System.Drawing.SystemColors.Control
        Me.p_anc_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_anc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_anc_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_anc_2.Location = New System.Drawing.Point(466, 28)
        Me.p_anc_2.Name = "p_anc_2"
        Me.p_anc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_anc_2.Size = New System.Drawing.Size(48, 17)
        Me.p_anc_2.TabIndex = 71
        Me.p_anc_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = true
        Me.l_m_16.BackColor = System.Drawing.Color.Transparent
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(424, 28)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(36, 13)
        Me.l_m_16.TabIndex = 76
        Me.l_m_16.Text = "+d cm"
        '
        'l_m_17
        '
        Me.l_m_17.AutoSize = true
        Me.l_m_17.BackColor = System.Drawing.Color.Transparent
        Me.l_m_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_17.Location = New System.Drawing.Point(424, 56)
        Me.l_m_17.Name = "l_m_17"
        Me.l_m_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_17.Size = New System.Drawing.Size(36, 13)
        Me.l_m_17.TabIndex = 75
        Me.l_m_17.Text = "+d cm"
        '
        'p_sola_1
        '
        Me.p_sola_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_sola_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_sola_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_sola_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_sola_1.Location = New System.Drawing.Point(538, 56)
        Me.p_sola_1.Name = "p_sola_1"
        Me.p_sola_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_sola_1.Size = New System.Drawing.Size(44, 17)
        Me.p_sola_1.TabIndex = 74
        Me.p_sola_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_sola_0
        '
        Me.p_sola_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_sola_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_sola_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_sola_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_sola_0.Location = New System.Drawing.Point(538, 28)
        Me.p_sola_0.Name = "p_sola_0"
        Me.p_sola_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_sola_0.Size = New System.Drawing.Size(44, 17)
        Me.p_sola_0.TabIndex = 73
        Me.p_sola_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_anc_1
        '
        Me.p_anc_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_anc_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_anc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_anc_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_anc_1.Location = New System.Drawing.Point(384, 56)
        Me.p_anc_1.Name = "p_anc_1"
        Me.p_anc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_anc_1.Size = New System.Drawing.Size(40, 17)
        Me.p_anc_1.TabIndex = 70
        Me.p_anc_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_anc_0
        '
        Me.p_anc_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_anc_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_anc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_anc_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_anc_0.Location = New System.Drawing.Point(384, 28)
        Me.p_anc_0.Name = "p_anc_0"
        Me.p_anc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_anc_0.Size = New System.Drawing.Size(40, 17)
        Me.p_anc_0.TabIndex = 69
        Me.p_anc_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_red_1
        '
        Me.p_red_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_red_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_red_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_red_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_red_1.Location = New System.Drawing.Point(336, 56)
        Me.p_red_1.Name = "p_red_1"
        Me.p_red_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_red_1.Size = New System.Drawing.Size(40, 17)
        Me.p_red_1.TabIndex = 68
        Me.p_red_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_red_0
        '
        Me.p_red_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_red_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_red_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_red_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.p_red_0.Location = New System.Drawing.Point(336, 28)
        Me.p_red_0.Name = "p_red_0"
        Me.p_red_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_red_0.Size = New System.Drawing.Size(40, 17)
        Me.p_red_0.TabIndex = 67
        Me.p_red_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_18
        '
        Me.l_m_18.AutoSize = true
        Me.l_m_18.BackColor = System.Drawing.Color.Transparent
        Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_18.Location = New System.Drawing.Point(380, 8)
        Me.l_m_18.Name = "l_m_18"
        Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_18.Size = New System.Drawing.Size(55, 13)
        Me.l_m_18.TabIndex = 66
        Me.l_m_18.Text = "Ancl.recto"
        '
        'l_m_19
        '
        Me.l_m_19.AutoSize = true
        Me.l_m_19.BackColor = System.Drawing.Color.Transparent
        Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_19.Location = New System.Drawing.Point(530, 8)
        Me.l_m_19.Name = "l_m_19"
        Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_19.Size = New System.Drawing.Size(40, 13)
        Me.l_m_19.TabIndex = 65
        Me.l_m_19.Text = "Solape"
        '
        'l_m_29
        '
        Me.l_m_29.AutoSize = true
        Me.l_m_29.BackColor = System.Drawing.Color.Transparent
        Me.l_m_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_29.Location = New System.Drawing.Point(336, 8)
        Me.l_m_29.Name = "l_m_29"
        Me.l_m_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_29.Size = New System.Drawing.Size(39, 13)
        Me.l_m_29.TabIndex = 64
        Me.l_m_29.Text = "Ø / fila"
        '
        'l_m_40
        '
        Me.l_m_40.AutoSize = true
        Me.l_m_40.BackColor = System.Drawing.Color.Transparent
        Me.l_m_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_40.Location = New System.Drawing.Point(458, 8)
        Me.l_m_40.Name = "l_m_40"
        Me.l_m_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_40.Size = New System.Drawing.Size(58, 13)
        Me.l_m_40.TabIndex = 63
        Me.l_m_40.Text = "Ancl.patilla"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.o_adh_2)
        Me.GroupBox1.Controls.Add(Me.o_adh_3)
        Me.GroupBox1.Location = New System.Drawing.Point(160, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 36)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Adherencia arm. inferior"
        '
        'o_adh_2
        '
        Me.o_adh_2.AutoSize = true
        Me.o_adh_2.BackColor = System.Drawing.Color.Transparent
        Me.o_adh_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_adh_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_adh_2.Location = New System.Drawing.Point(72, 16)
        Me.o_adh_2.Name = "o_adh_2"
        Me.o_adh_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_adh_2.Size = New System.Drawing.Size(73, 17)
        Me.o_adh_2.TabIndex = 57
        Me.o_adh_2.Text = "Deficiente"
        Me.o_adh_2.UseVisualStyleBackColor = false
        '
        'o_adh_3
        '
        Me.o_adh_3.AutoSize = true
        Me.o_adh_3.BackColor = System.Drawing.Color.Transparent
        Me.o_adh_3.Checked = true
        Me.o_adh_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_adh_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_adh_3.Location = New System.Drawing.Point(8, 16)
        Me.o_adh_3.Name = "o_adh_3"
        Me.o_adh_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_adh_3.Size = New System.Drawing.Size(56, 17)
        Me.o_adh_3.TabIndex = 56
        Me.o_adh_3.TabStop = true
        Me.o_adh_3.Text = "Buena"
        Me.o_adh_3.UseVisualStyleBackColor = false
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = true
        Me.l_m_14.BackColor = System.Drawing.Color.Transparent
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(120, 24)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(23, 13)
        Me.l_m_14.TabIndex = 29
        Me.l_m_14.Text = "mm"
        '
        'l_m_15
        '
        Me.l_m_15.AutoSize = true
        Me.l_m_15.BackColor = System.Drawing.Color.Transparent
        Me.l_m_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_15.Location = New System.Drawing.Point(120, 60)
        Me.l_m_15.Name = "l_m_15"
        Me.l_m_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_15.Size = New System.Drawing.Size(23, 13)
        Me.l_m_15.TabIndex = 28
        Me.l_m_15.Text = "mm"
        '
        'l_d_1
        '
        Me.l_d_1.BackColor = System.Drawing.Color.Transparent
        Me.l_d_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_d_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_d_1.Location = New System.Drawing.Point(84, 60)
        Me.l_d_1.Name = "l_d_1"
        Me.l_d_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_d_1.Size = New System.Drawing.Size(29, 17)
        Me.l_d_1.TabIndex = 27
        Me.l_d_1.Text = "--"
        Me.l_d_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_d_0
        '
        Me.l_d_0.BackColor = System.Drawing.Color.Transparent
        Me.l_d_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_d_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_d_0.Location = New System.Drawing.Point(84, 24)
        Me.l_d_0.Name = "l_d_0"
        Me.l_d_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_d_0.Size = New System.Drawing.Size(29, 17)
        Me.l_d_0.TabIndex = 26
        Me.l_d_0.Text = "--"
        Me.l_d_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = true
        Me.l_m_12.BackColor = System.Drawing.Color.Transparent
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(12, 60)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(49, 13)
        Me.l_m_12.TabIndex = 25
        Me.l_m_12.Text = "Ø inferior"
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = true
        Me.l_m_13.BackColor = System.Drawing.Color.Transparent
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(12, 24)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(55, 13)
        Me.l_m_13.TabIndex = 24
        Me.l_m_13.Text = "Ø superior"
        '
        'l_m_41
        '
        Me.l_m_41.AutoSize = true
        Me.l_m_41.BackColor = System.Drawing.Color.Transparent
        Me.l_m_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_41.Location = New System.Drawing.Point(514, 56)
        Me.l_m_41.Name = "l_m_41"
        Me.l_m_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_41.Size = New System.Drawing.Size(21, 13)
        Me.l_m_41.TabIndex = 78
        Me.l_m_41.Text = "cm"
        '
        'l_m_42
        '
        Me.l_m_42.AutoSize = true
        Me.l_m_42.BackColor = System.Drawing.Color.Transparent
        Me.l_m_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_42.Location = New System.Drawing.Point(514, 28)
        Me.l_m_42.Name = "l_m_42"
        Me.l_m_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_42.Size = New System.Drawing.Size(21, 13)
        Me.l_m_42.TabIndex = 77
        Me.l_m_42.Text = "cm"
        '
        'GrDMinimos
        '
        Me.GrDMinimos.BackColor = System.Drawing.Color.Transparent
        Me.GrDMinimos.Controls.Add(Me.CDAuto)
        Me.GrDMinimos.Controls.Add(Me.TCambDiam)
        Me.GrDMinimos.Controls.Add(Me.t_d_5)
        Me.GrDMinimos.Controls.Add(Me.CoDInferiorMin)
        Me.GrDMinimos.Controls.Add(Me.CoDSuperiorMin)
        Me.GrDMinimos.Controls.Add(Me.LCambDiam)
        Me.GrDMinimos.Controls.Add(Me.Label16)
        Me.GrDMinimos.Controls.Add(Me.l_m_23)
        Me.GrDMinimos.Controls.Add(Me.Label23)
        Me.GrDMinimos.Controls.Add(Me.Label24)
        Me.GrDMinimos.Controls.Add(Me.l_m_7)
        Me.GrDMinimos.Controls.Add(Me.l_m_6)
        Me.GrDMinimos.Controls.Add(Me.l_m_5)
        Me.GrDMinimos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrDMinimos.Location = New System.Drawing.Point(394, 6)
        Me.GrDMinimos.Name = "GrDMinimos"
        Me.GrDMinimos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrDMinimos.Size = New System.Drawing.Size(368, 92)
        Me.GrDMinimos.TabIndex = 87
        Me.GrDMinimos.TabStop = false
        Me.GrDMinimos.Text = "Diámetros mínimos"
        '
        'CDAuto
        '
        Me.CDAuto.AutoSize = true
        Me.CDAuto.Checked = true
        Me.CDAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CDAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CDAuto.Location = New System.Drawing.Point(164, 65)
        Me.CDAuto.Name = "CDAuto"
        Me.CDAuto.Size = New System.Drawing.Size(159, 17)
        Me.CDAuto.TabIndex = 80
        Me.CDAuto.Text = "Cambiar Ø automáticamente"
        '
        'TCambDiam
        '
        Me.TCambDiam.AcceptsReturn = true
        Me.TCambDiam.BackColor = System.Drawing.SystemColors.Window
        Me.TCambDiam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCambDiam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCambDiam.Location = New System.Drawing.Point(304, 36)
        Me.TCambDiam.MaxLength = 0
        Me.TCambDiam.Name = "TCambDiam"
        Me.TCambDiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCambDiam.Size = New System.Drawing.Size(49, 20)
        Me.TCambDiam.TabIndex = 77
        Me.TCambDiam.Text = "1"
        '
        't_d_5
        '
        Me.t_d_5.BackColor = System.Drawing.Color.White
        Me.t_d_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_d_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.t_d_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_d_5.Location = New System.Drawing.Point(64, 64)
        Me.t_d_5.Name = "t_d_5"
        Me.t_d_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_d_5.Size = New System.Drawing.Size(57, 21)
        Me.t_d_5.TabIndex = 70
        '
        'CoDInferiorMin
        '
        Me.CoDInferiorMin.BackColor = System.Drawing.Color.White
        Me.CoDInferiorMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDInferiorMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDInferiorMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDInferiorMin.Location = New System.Drawing.Point(64, 40)
        Me.CoDInferiorMin.Name = "CoDInferiorMin"
        Me.CoDInferiorMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDInferiorMin.Size = New System.Drawing.Size(57, 21)
        Me.CoDInferiorMin.TabIndex = 69
        '
        'CoDSuperiorMin
        '
        Me.CoDSuperiorMin.BackColor = System.Drawing.Color.White
        Me.CoDSuperiorMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDSuperiorMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDSuperiorMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDSuperiorMin.Location = New System.Drawing.Point(64, 16)
        Me.CoDSuperiorMin.Name = "CoDSuperiorMin"
        Me.CoDSuperiorMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDSuperiorMin.Size = New System.Drawing.Size(57, 21)
        Me.CoDSuperiorMin.TabIndex = 68
        '
        'LCambDiam
        '
        Me.LCambDiam.AutoSize = true
        Me.LCambDiam.BackColor = System.Drawing.Color.Transparent
        Me.LCambDiam.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCambDiam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LCambDiam.Location = New System.Drawing.Point(160, 40)
        Me.LCambDiam.Name = "LCambDiam"
        Me.LCambDiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCambDiam.Size = New System.Drawing.Size(143, 13)
        Me.LCambDiam.TabIndex = 79
        Me.LCambDiam.Text = "Nº máximo de filas de barras:"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.Label16.Location = New System.Drawing.Point(160, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(157, 13)
        Me.Label16.TabIndex = 78
        Me.Label16.Text = "Criterios de cambio de diámetro:"
        '
        'l_m_23
        '
        Me.l_m_23.AutoSize = true
        Me.l_m_23.BackColor = System.Drawing.Color.Transparent
        Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_23.Location = New System.Drawing.Point(124, 44)
        Me.l_m_23.Name = "l_m_23"
        Me.l_m_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_23.Size = New System.Drawing.Size(23, 13)
        Me.l_m_23.TabIndex = 76
        Me.l_m_23.Text = "mm"
        '
        'Label23
        '
        Me.Label23.AutoSize = true
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(124, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(23, 13)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "mm"
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(8, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Ø superior"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = true
        Me.l_m_7.BackColor = System.Drawing.Color.Transparent
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(8, 44)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(49, 13)
        Me.l_m_7.TabIndex = 73
        Me.l_m_7.Text = "Ø inferior"
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = true
        Me.l_m_6.BackColor = System.Drawing.Color.Transparent
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(124, 68)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(23, 13)
        Me.l_m_6.TabIndex = 72
        Me.l_m_6.Text = "mm"
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = true
        Me.l_m_5.BackColor = System.Drawing.Color.Transparent
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(8, 68)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(50, 13)
        Me.l_m_5.TabIndex = 71
        Me.l_m_5.Text = "Ø cercos"
        '
        'FrSeccion
        '
        Me.FrSeccion.BackColor = System.Drawing.Color.Transparent
        Me.FrSeccion.Controls.Add(Me.CoMontaje)
        Me.FrSeccion.Controls.Add(Me.ChMontaje)
        Me.FrSeccion.Controls.Add(Me.LMontaje)
        Me.FrSeccion.Controls.Add(Me.CoDCercos)
        Me.FrSeccion.Controls.Add(Me.t_d_1)
        Me.FrSeccion.Controls.Add(Me.CoDSuperior)
        Me.FrSeccion.Controls.Add(Me.Label17)
        Me.FrSeccion.Controls.Add(Me.Label18)
        Me.FrSeccion.Controls.Add(Me.Label19)
        Me.FrSeccion.Controls.Add(Me.Label20)
        Me.FrSeccion.Controls.Add(Me.Label21)
        Me.FrSeccion.Controls.Add(Me.Label22)
        Me.FrSeccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrSeccion.Location = New System.Drawing.Point(394, 105)
        Me.FrSeccion.Name = "FrSeccion"
        Me.FrSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSeccion.Size = New System.Drawing.Size(368, 74)
        Me.FrSeccion.TabIndex = 86
        Me.FrSeccion.TabStop = false
        Me.FrSeccion.Text = "&Diámetros"
        '
        'CoMontaje
        '
        Me.CoMontaje.BackColor = System.Drawing.Color.White
        Me.CoMontaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoMontaje.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMontaje.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoMontaje.Location = New System.Drawing.Point(293, 45)
        Me.CoMontaje.Name = "CoMontaje"
        Me.CoMontaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoMontaje.Size = New System.Drawing.Size(44, 21)
        Me.CoMontaje.TabIndex = 82
        Me.CoMontaje.Visible = false
        '
        'ChMontaje
        '
        Me.ChMontaje.AutoSize = true
        Me.ChMontaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMontaje.Location = New System.Drawing.Point(221, 47)
        Me.ChMontaje.Name = "ChMontaje"
        Me.ChMontaje.Size = New System.Drawing.Size(74, 17)
        Me.ChMontaje.TabIndex = 84
        Me.ChMontaje.Text = "Ø montaje"
        '
        'LMontaje
        '
        Me.LMontaje.AutoSize = true
        Me.LMontaje.BackColor = System.Drawing.Color.Transparent
        Me.LMontaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMontaje.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LMontaje.Location = New System.Drawing.Point(343, 48)
        Me.LMontaje.Name = "LMontaje"
        Me.LMontaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMontaje.Size = New System.Drawing.Size(23, 13)
        Me.LMontaje.TabIndex = 83
        Me.LMontaje.Text = "mm"
        Me.LMontaje.Visible = false
        '
        'CoDCercos
        '
        Me.CoDCercos.BackColor = System.Drawing.Color.White
        Me.CoDCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDCercos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDCercos.Location = New System.Drawing.Point(293, 21)
        Me.CoDCercos.Name = "CoDCercos"
        Me.CoDCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDCercos.Size = New System.Drawing.Size(44, 21)
        Me.CoDCercos.TabIndex = 8
        '
        't_d_1
        '
        Me.t_d_1.BackColor = System.Drawing.Color.White
        Me.t_d_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_d_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_d_1.Location = New System.Drawing.Point(101, 45)
        Me.t_d_1.Name = "t_d_1"
        Me.t_d_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_d_1.Size = New System.Drawing.Size(61, 21)
        Me.t_d_1.TabIndex = 5
        '
        'CoDSuperior
        '
        Me.CoDSuperior.BackColor = System.Drawing.Color.White
        Me.CoDSuperior.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDSuperior.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDSuperior.Location = New System.Drawing.Point(101, 21)
        Me.CoDSuperior.Name = "CoDSuperior"
        Me.CoDSuperior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDSuperior.Size = New System.Drawing.Size(61, 21)
        Me.CoDSuperior.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = true
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(237, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(50, 13)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Ø cercos"
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(343, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(23, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "mm"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(49, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Ø inferior"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(8, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Ø superior"
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(168, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(23, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "mm"
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(168, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "mm"
        '
        'GrCorteBarras
        '
        Me.GrCorteBarras.BackColor = System.Drawing.Color.Transparent
        Me.GrCorteBarras.Controls.Add(Me.OCorte_2)
        Me.GrCorteBarras.Controls.Add(Me.OCorte_1)
        Me.GrCorteBarras.Controls.Add(Me.OCorte_0)
        Me.GrCorteBarras.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCorteBarras.Location = New System.Drawing.Point(232, 6)
        Me.GrCorteBarras.Name = "GrCorteBarras"
        Me.GrCorteBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrCorteBarras.Size = New System.Drawing.Size(156, 92)
        Me.GrCorteBarras.TabIndex = 61
        Me.GrCorteBarras.TabStop = false
        Me.GrCorteBarras.Text = "Corte de barras"
        '
        'OCorte_2
        '
        Me.OCorte_2.AutoSize = true
        Me.OCorte_2.BackColor = System.Drawing.Color.Transparent
        Me.OCorte_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCorte_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCorte_2.Location = New System.Drawing.Point(8, 64)
        Me.OCorte_2.Name = "OCorte_2"
        Me.OCorte_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCorte_2.Size = New System.Drawing.Size(69, 17)
        Me.OCorte_2.TabIndex = 55
        Me.OCorte_2.TabStop = true
        Me.OCorte_2.Text = "No cortar"
        Me.OCorte_2.UseVisualStyleBackColor = false
        '
        'OCorte_1
        '
        Me.OCorte_1.AutoSize = true
        Me.OCorte_1.BackColor = System.Drawing.Color.Transparent
        Me.OCorte_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCorte_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCorte_1.Location = New System.Drawing.Point(8, 44)
        Me.OCorte_1.Name = "OCorte_1"
        Me.OCorte_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCorte_1.Size = New System.Drawing.Size(118, 17)
        Me.OCorte_1.TabIndex = 54
        Me.OCorte_1.TabStop = true
        Me.OCorte_1.Text = "Cortar en cada viga"
        Me.OCorte_1.UseVisualStyleBackColor = false
        '
        'OCorte_0
        '
        Me.OCorte_0.AutoSize = true
        Me.OCorte_0.BackColor = System.Drawing.Color.Transparent
        Me.OCorte_0.Checked = true
        Me.OCorte_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OCorte_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OCorte_0.Location = New System.Drawing.Point(8, 24)
        Me.OCorte_0.Name = "OCorte_0"
        Me.OCorte_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OCorte_0.Size = New System.Drawing.Size(103, 17)
        Me.OCorte_0.TabIndex = 53
        Me.OCorte_0.TabStop = true
        Me.OCorte_0.Text = "Corte cada 12 m"
        Me.OCorte_0.UseVisualStyleBackColor = false
        '
        'GrArmadoMinimo
        '
        Me.GrArmadoMinimo.Controls.Add(Me.LNRamas)
        Me.GrArmadoMinimo.Controls.Add(Me.TNRedMinInf)
        Me.GrArmadoMinimo.Controls.Add(Me.CoNCercos)
        Me.GrArmadoMinimo.Controls.Add(Me.Label25)
        Me.GrArmadoMinimo.Controls.Add(Me.Label14)
        Me.GrArmadoMinimo.Controls.Add(Me.TNRedMinSup)
        Me.GrArmadoMinimo.Controls.Add(Me.Label15)
        Me.GrArmadoMinimo.Controls.Add(Me.t_sep_max)
        Me.GrArmadoMinimo.Controls.Add(Me.l_m_0)
        Me.GrArmadoMinimo.Controls.Add(Me.c_sep_max)
        Me.GrArmadoMinimo.Controls.Add(Me.C_Min_C)
        Me.GrArmadoMinimo.Controls.Add(Me.C_Mecanic)
        Me.GrArmadoMinimo.Controls.Add(Me.C_Geom)
        Me.GrArmadoMinimo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrArmadoMinimo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrArmadoMinimo.Location = New System.Drawing.Point(6, 6)
        Me.GrArmadoMinimo.Name = "GrArmadoMinimo"
        Me.GrArmadoMinimo.Size = New System.Drawing.Size(220, 173)
        Me.GrArmadoMinimo.TabIndex = 60
        Me.GrArmadoMinimo.TabStop = false
        Me.GrArmadoMinimo.Text = "Armado mínimo"
        '
        'LNRamas
        '
        Me.LNRamas.AutoSize = true
        Me.LNRamas.BackColor = System.Drawing.Color.Transparent
        Me.LNRamas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNRamas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LNRamas.Location = New System.Drawing.Point(133, 147)
        Me.LNRamas.Name = "LNRamas"
        Me.LNRamas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNRamas.Size = New System.Drawing.Size(44, 13)
        Me.LNRamas.TabIndex = 87
        Me.LNRamas.Text = "...ramas"
        '
        'TNRedMinInf
        '
        Me.TNRedMinInf.AcceptsReturn = true
        Me.TNRedMinInf.BackColor = System.Drawing.Color.White
        Me.TNRedMinInf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRedMinInf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRedMinInf.Location = New System.Drawing.Point(152, 120)
        Me.TNRedMinInf.MaxLength = 0
        Me.TNRedMinInf.Name = "TNRedMinInf"
        Me.TNRedMinInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRedMinInf.Size = New System.Drawing.Size(44, 20)
        Me.TNRedMinInf.TabIndex = 93
        '
        'CoNCercos
        '
        Me.CoNCercos.BackColor = System.Drawing.Color.White
        Me.CoNCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoNCercos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoNCercos.Location = New System.Drawing.Point(65, 144)
        Me.CoNCercos.Name = "CoNCercos"
        Me.CoNCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoNCercos.Size = New System.Drawing.Size(58, 21)
        Me.CoNCercos.TabIndex = 85
        '
        'Label25
        '
        Me.Label25.AutoSize = true
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(5, 147)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(54, 13)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Nº cercos"
        '
        'Label14
        '
        Me.Label14.AutoSize = true
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(134, 13)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Nº min de redondos inferior"
        '
        'TNRedMinSup
        '
        Me.TNRedMinSup.AcceptsReturn = true
        Me.TNRedMinSup.BackColor = System.Drawing.Color.White
        Me.TNRedMinSup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRedMinSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRedMinSup.Location = New System.Drawing.Point(152, 99)
        Me.TNRedMinSup.MaxLength = 0
        Me.TNRedMinSup.Name = "TNRedMinSup"
        Me.TNRedMinSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRedMinSup.Size = New System.Drawing.Size(44, 20)
        Me.TNRedMinSup.TabIndex = 91
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(5, 102)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(140, 13)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Nº min de redondos superior"
        '
        't_sep_max
        '
        Me.t_sep_max.AcceptsReturn = true
        Me.t_sep_max.BackColor = System.Drawing.Color.White
        Me.t_sep_max.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_sep_max.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_sep_max.Location = New System.Drawing.Point(132, 72)
        Me.t_sep_max.MaxLength = 0
        Me.t_sep_max.Name = "t_sep_max"
        Me.t_sep_max.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_sep_max.Size = New System.Drawing.Size(40, 20)
        Me.t_sep_max.TabIndex = 40
        Me.t_sep_max.Text = "30"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = true
        Me.l_m_0.BackColor = System.Drawing.Color.Transparent
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(175, 73)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(21, 13)
        Me.l_m_0.TabIndex = 41
        Me.l_m_0.Text = "cm"
        '
        'c_sep_max
        '
        Me.c_sep_max.AutoSize = true
        Me.c_sep_max.Checked = true
        Me.c_sep_max.CheckState = System.Windows.Forms.CheckState.Checked
        Me.c_sep_max.ForeColor = System.Drawing.SystemColors.ControlText
        Me.c_sep_max.Location = New System.Drawing.Point(8, 72)
        Me.c_sep_max.Name = "c_sep_max"
        Me.c_sep_max.Size = New System.Drawing.Size(118, 17)
        Me.c_sep_max.TabIndex = 3
        Me.c_sep_max.Text = "Separación máxima"
        '
        'C_Min_C
        '
        Me.C_Min_C.AutoSize = true
        Me.C_Min_C.Checked = true
        Me.C_Min_C.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C_Min_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Min_C.Location = New System.Drawing.Point(8, 56)
        Me.C_Min_C.Name = "C_Min_C"
        Me.C_Min_C.Size = New System.Drawing.Size(189, 17)
        Me.C_Min_C.TabIndex = 2
        Me.C_Min_C.Text = "As compresión >= 30% As tracción"
        '
        'C_Mecanic
        '
        Me.C_Mecanic.AutoSize = true
        Me.C_Mecanic.Checked = true
        Me.C_Mecanic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C_Mecanic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Mecanic.Location = New System.Drawing.Point(8, 40)
        Me.C_Mecanic.Name = "C_Mecanic"
        Me.C_Mecanic.Size = New System.Drawing.Size(120, 17)
        Me.C_Mecanic.TabIndex = 1
        Me.C_Mecanic.Text = "Mínimos mecanicos"
        '
        'C_Geom
        '
        Me.C_Geom.AutoSize = true
        Me.C_Geom.Checked = true
        Me.C_Geom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C_Geom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Geom.Location = New System.Drawing.Point(8, 24)
        Me.C_Geom.Name = "C_Geom"
        Me.C_Geom.Size = New System.Drawing.Size(126, 17)
        Me.C_Geom.TabIndex = 0
        Me.C_Geom.Text = "Mínimos geométricos"
        '
        'TabMedicion
        '
        Me.TabMedicion.Controls.Add(Me.FrMedic)
        Me.TabMedicion.Location = New System.Drawing.Point(4, 22)
        Me.TabMedicion.Name = "TabMedicion"
        Me.TabMedicion.Size = New System.Drawing.Size(768, 414)
        Me.TabMedicion.TabIndex = 3
        Me.TabMedicion.Text = "Medición"
        Me.TabMedicion.UseVisualStyleBackColor = true
        '
        'FrMedic
        '
        Me.FrMedic.BackColor = System.Drawing.Color.Transparent
        Me.FrMedic.Controls.Add(Me.Label27)
        Me.FrMedic.Controls.Add(Me.p_peso_4)
        Me.FrMedic.Controls.Add(Me.p_peso_1)
        Me.FrMedic.Controls.Add(Me.p_peso_0)
        Me.FrMedic.Controls.Add(Me.l_m_1)
        Me.FrMedic.Controls.Add(Me.p_peso_5)
        Me.FrMedic.Controls.Add(Me.Label1)
        Me.FrMedic.Controls.Add(Me.Label5)
        Me.FrMedic.Controls.Add(Me.l_m_47)
        Me.FrMedic.Controls.Add(Me.l_m_46)
        Me.FrMedic.Controls.Add(Me.l_m_45)
        Me.FrMedic.Controls.Add(Me.l_m_35)
        Me.FrMedic.Controls.Add(Me.l_m_28)
        Me.FrMedic.Controls.Add(Me.l_m_27)
        Me.FrMedic.Controls.Add(Me.l_m_26)
        Me.FrMedic.Controls.Add(Me.Label8)
        Me.FrMedic.Controls.Add(Me.Label26)
        Me.FrMedic.Controls.Add(Me.l_m_10)
        Me.FrMedic.Controls.Add(Me.p_peso_2)
        Me.FrMedic.Controls.Add(Me.p_peso_3)
        Me.FrMedic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrMedic.Location = New System.Drawing.Point(4, 3)
        Me.FrMedic.Name = "FrMedic"
        Me.FrMedic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMedic.Size = New System.Drawing.Size(391, 141)
        Me.FrMedic.TabIndex = 4
        Me.FrMedic.TabStop = false
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label27.Location = New System.Drawing.Point(297, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "Hormigón"
        '
        'p_peso_4
        '
        Me.p_peso_4.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_4.Location = New System.Drawing.Point(64, 76)
        Me.p_peso_4.Name = "p_peso_4"
        Me.p_peso_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_4.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_4.TabIndex = 2
        Me.p_peso_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_peso_1
        '
        Me.p_peso_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_1.Location = New System.Drawing.Point(64, 56)
        Me.p_peso_1.Name = "p_peso_1"
        Me.p_peso_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_1.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_1.TabIndex = 5
        Me.p_peso_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_peso_0
        '
        Me.p_peso_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_0.Location = New System.Drawing.Point(64, 36)
        Me.p_peso_0.Name = "p_peso_0"
        Me.p_peso_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_0.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_0.TabIndex = 6
        Me.p_peso_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = true
        Me.l_m_1.BackColor = System.Drawing.Color.Transparent
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(124, 112)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(35, 13)
        Me.l_m_1.TabIndex = 20
        Me.l_m_1.Text = "kg/m³"
        '
        'p_peso_5
        '
        Me.p_peso_5.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_5.Location = New System.Drawing.Point(64, 112)
        Me.p_peso_5.Name = "p_peso_5"
        Me.p_peso_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_5.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_5.TabIndex = 19
        Me.p_peso_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(4, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Cuantía"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(124, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "kg"
        '
        'l_m_47
        '
        Me.l_m_47.AutoSize = true
        Me.l_m_47.BackColor = System.Drawing.Color.Transparent
        Me.l_m_47.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_47.Location = New System.Drawing.Point(356, 55)
        Me.l_m_47.Name = "l_m_47"
        Me.l_m_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_47.Size = New System.Drawing.Size(18, 13)
        Me.l_m_47.TabIndex = 16
        Me.l_m_47.Text = "m³"
        '
        'l_m_46
        '
        Me.l_m_46.AutoSize = true
        Me.l_m_46.BackColor = System.Drawing.Color.Transparent
        Me.l_m_46.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_46.Location = New System.Drawing.Point(240, 55)
        Me.l_m_46.Name = "l_m_46"
        Me.l_m_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_46.Size = New System.Drawing.Size(48, 13)
        Me.l_m_46.TabIndex = 15
        Me.l_m_46.Text = "Volumen"
        '
        'l_m_45
        '
        Me.l_m_45.AutoSize = true
        Me.l_m_45.BackColor = System.Drawing.Color.Transparent
        Me.l_m_45.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_45.Location = New System.Drawing.Point(356, 35)
        Me.l_m_45.Name = "l_m_45"
        Me.l_m_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_45.Size = New System.Drawing.Size(18, 13)
        Me.l_m_45.TabIndex = 14
        Me.l_m_45.Text = "m²"
        '
        'l_m_35
        '
        Me.l_m_35.AutoSize = true
        Me.l_m_35.BackColor = System.Drawing.Color.Transparent
        Me.l_m_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_35.Location = New System.Drawing.Point(240, 35)
        Me.l_m_35.Name = "l_m_35"
        Me.l_m_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_35.Size = New System.Drawing.Size(56, 13)
        Me.l_m_35.TabIndex = 13
        Me.l_m_35.Text = "Encofrado"
        '
        'l_m_28
        '
        Me.l_m_28.AutoSize = true
        Me.l_m_28.BackColor = System.Drawing.Color.Transparent
        Me.l_m_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_m_28.Location = New System.Drawing.Point(61, 16)
        Me.l_m_28.Name = "l_m_28"
        Me.l_m_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_28.Size = New System.Drawing.Size(52, 13)
        Me.l_m_28.TabIndex = 12
        Me.l_m_28.Text = "Armadura"
        '
        'l_m_27
        '
        Me.l_m_27.AutoSize = true
        Me.l_m_27.BackColor = System.Drawing.Color.Transparent
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Location = New System.Drawing.Point(124, 36)
        Me.l_m_27.Name = "l_m_27"
        Me.l_m_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_27.Size = New System.Drawing.Size(19, 13)
        Me.l_m_27.TabIndex = 11
        Me.l_m_27.Text = "kg"
        '
        'l_m_26
        '
        Me.l_m_26.AutoSize = true
        Me.l_m_26.BackColor = System.Drawing.Color.Transparent
        Me.l_m_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_26.Location = New System.Drawing.Point(124, 56)
        Me.l_m_26.Name = "l_m_26"
        Me.l_m_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_26.Size = New System.Drawing.Size(19, 13)
        Me.l_m_26.TabIndex = 10
        Me.l_m_26.Text = "kg"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(4, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Ø superior"
        '
        'Label26
        '
        Me.Label26.AutoSize = true
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(4, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(49, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "Ø inferior"
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = true
        Me.l_m_10.BackColor = System.Drawing.Color.Transparent
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(4, 76)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(50, 13)
        Me.l_m_10.TabIndex = 7
        Me.l_m_10.Text = "Ø cercos"
        '
        'p_peso_2
        '
        Me.p_peso_2.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_2.Location = New System.Drawing.Point(300, 35)
        Me.p_peso_2.Name = "p_peso_2"
        Me.p_peso_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_2.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_2.TabIndex = 4
        Me.p_peso_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_peso_3
        '
        Me.p_peso_3.BackColor = System.Drawing.SystemColors.Control
        Me.p_peso_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_peso_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_peso_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_peso_3.Location = New System.Drawing.Point(300, 55)
        Me.p_peso_3.Name = "p_peso_3"
        Me.p_peso_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_peso_3.Size = New System.Drawing.Size(56, 17)
        Me.p_peso_3.TabIndex = 3
        Me.p_peso_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = true
        Me.CoSituacion.Location = New System.Drawing.Point(294, 55)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(120, 21)
        Me.CoSituacion.TabIndex = 140
        Me.CoSituacion.TabStop = false
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(198, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 139
        Me.Label29.Text = "Situación proyecto"
        '
        'FVigas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrEstructura)
        Me.Controls.Add(Me.FrUds)
        Me.Controls.Add(Me.FrMaterial)
        Me.KeyPreview = true
        Me.Name = "FVigas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elementos a  flexión simple"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FrMaterial.ResumeLayout(false)
        Me.FrMaterial.PerformLayout
        Me.FrUds.ResumeLayout(false)
        Me.FrUds.PerformLayout
        Me.GrEstructura.ResumeLayout(false)
        Me.GrEstructura.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        CType(Me.P1,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabC.ResumeLayout(false)
        Me.TabDibujo.ResumeLayout(false)
        Me.TabDibujo.PerformLayout
        Me.ToolStrip2.ResumeLayout(false)
        Me.ToolStrip2.PerformLayout
        Me.TabOpcionesDibujo.ResumeLayout(false)
        Me.TabOpcionesDibujo.PerformLayout
        Me.f_ff_2.ResumeLayout(false)
        Me.f_ff_2.PerformLayout
        Me.F_SECCION.ResumeLayout(false)
        Me.F_SECCION.PerformLayout
        Me.f_despi.ResumeLayout(false)
        Me.f_despi.PerformLayout
        Me.f_ff_0.ResumeLayout(false)
        Me.f_ff_0.PerformLayout
        Me.f_ff_3.ResumeLayout(false)
        Me.f_ff_3.PerformLayout
        Me.f_ff_1.ResumeLayout(false)
        Me.f_ff_1.PerformLayout
        Me.GrEscala.ResumeLayout(false)
        Me.GrEscala.PerformLayout
        Me.TabOpcionesArmado.ResumeLayout(false)
        Me.GrExtremo_1.ResumeLayout(false)
        Me.GrExtremo_1.PerformLayout
        Me.GrExtremo_0.ResumeLayout(false)
        Me.GrExtremo_0.PerformLayout
        Me.GrSolapes.ResumeLayout(false)
        Me.GrSolapes.PerformLayout
        Me.GrAdherencia.ResumeLayout(false)
        Me.GrAdherencia.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GrDMinimos.ResumeLayout(false)
        Me.GrDMinimos.PerformLayout
        Me.FrSeccion.ResumeLayout(false)
        Me.FrSeccion.PerformLayout
        Me.GrCorteBarras.ResumeLayout(false)
        Me.GrCorteBarras.PerformLayout
        Me.GrArmadoMinimo.ResumeLayout(false)
        Me.GrArmadoMinimo.PerformLayout
        Me.TabMedicion.ResumeLayout(false)
        Me.FrMedic.ResumeLayout(false)
        Me.FrMedic.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
