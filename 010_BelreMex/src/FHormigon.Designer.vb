Partial Class FHormigon
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FHormigon))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabMaterial = New System.Windows.Forms.TabPage()
        Me.GrAceroPasivo = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.T_GsAccidental = New System.Windows.Forms.TextBox()
        Me.l_fydAccidental = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.T_Gs = New System.Windows.Forms.TextBox()
        Me.LAcero = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CoFyk = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.l_fyd = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LClaseGeneral = New System.Windows.Forms.Label()
        Me.GrMaterial = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.T_GcAccidental = New System.Windows.Forms.TextBox()
        Me.L_fcdAccidental = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LL_fck = New System.Windows.Forms.Label()
        Me.t_Gc = New System.Windows.Forms.TextBox()
        Me.ChHormigonadoVertical = New System.Windows.Forms.CheckBox()
        Me.LHormigon = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.t_fck = New System.Windows.Forms.ComboBox()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.l_fcd = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_fck = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CoConsistencia = New System.Windows.Forms.ComboBox()
        Me.FrAmbiente = New System.Windows.Forms.GroupBox()
        Me.CoAmbEspe = New System.Windows.Forms.ComboBox()
        Me.CoAmbiente = New System.Windows.Forms.ComboBox()
        Me.l_m_35 = New System.Windows.Forms.Label()
        Me.l_m_34 = New System.Windows.Forms.Label()
        Me.FrArido = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TArido = New System.Windows.Forms.TextBox()
        Me.l_m_33 = New System.Windows.Forms.Label()
        Me.FrTipoHon = New System.Windows.Forms.GroupBox()
        Me.CoIndicativo = New System.Windows.Forms.ComboBox()
        Me.TabControl = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.LIntenso = New System.Windows.Forms.Label()
        Me.OControlEjecucionIntenso = New System.Windows.Forms.RadioButton()
        Me.OControlEjecucionNormal = New System.Windows.Forms.RadioButton()
        Me.TabRecubrimientos = New System.Windows.Forms.TabPage()
        Me.GrVidaUtil = New System.Windows.Forms.GroupBox()
        Me.TVidaUtil = New System.Windows.Forms.TextBox()
        Me.LVidaUtil = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CoVidaUtil = New System.Windows.Forms.ComboBox()
        Me.GrValores = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LSV = New System.Windows.Forms.Label()
        Me.LSH = New System.Windows.Forms.Label()
        Me.LRL = New System.Windows.Forms.Label()
        Me.LRI = New System.Windows.Forms.Label()
        Me.TSV = New System.Windows.Forms.TextBox()
        Me.TSH = New System.Windows.Forms.TextBox()
        Me.TRL = New System.Windows.Forms.TextBox()
        Me.TRI = New System.Windows.Forms.TextBox()
        Me.ChSV = New System.Windows.Forms.CheckBox()
        Me.ChSH = New System.Windows.Forms.CheckBox()
        Me.ChRL = New System.Windows.Forms.CheckBox()
        Me.ChRI = New System.Windows.Forms.CheckBox()
        Me.FrRecub = New System.Windows.Forms.GroupBox()
        Me.TRec_1 = New System.Windows.Forms.TextBox()
        Me.OTipoRecPref = New System.Windows.Forms.RadioButton()
        Me.OTipoRecGeneral = New System.Windows.Forms.RadioButton()
        Me.ChFijarRecubrimientoManualmente = New System.Windows.Forms.CheckBox()
        Me.TRec_0 = New System.Windows.Forms.TextBox()
        Me.LRecNominal = New System.Windows.Forms.Label()
        Me.l_m_43 = New System.Windows.Forms.Label()
        Me.l_m_42 = New System.Windows.Forms.Label()
        Me.l_m_41 = New System.Windows.Forms.Label()
        Me.l_m_40 = New System.Windows.Forms.Label()
        Me.LMensa = New System.Windows.Forms.Label()
        Me.l_m_39 = New System.Windows.Forms.Label()
        Me.l_m_38 = New System.Windows.Forms.Label()
        Me.TabHormigon = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LFctdAccidental = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TDensidad = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TAlfacc = New System.Windows.Forms.TextBox()
        Me.TAlfact = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LLambda = New System.Windows.Forms.Label()
        Me.LMu = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LEpsilonco = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LEpsiloncu = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LEcTon = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LEc = New System.Windows.Forms.Label()
        Me.LEcKN = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LEcmton = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LEcm = New System.Windows.Forms.Label()
        Me.LEcmKN = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LFcm = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LFctd = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LFctm = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.l_m_36 = New System.Windows.Forms.Label()
        Me.LFctk = New System.Windows.Forms.Label()
        Me.l_m_37 = New System.Windows.Forms.Label()
        Me.TabDiagrama = New System.Windows.Forms.TabPage()
        Me.GrDiagramaAcero = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Temax = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.RaDiagramaAceroRigidoPlastico = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaAceroElastoplastico = New System.Windows.Forms.RadioButton()
        Me.t_Es_Nmm2 = New System.Windows.Forms.TextBox()
        Me.l_m_25 = New System.Windows.Forms.Label()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.l_eyAccidental = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.l_ey = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.GrDiagrama = New System.Windows.Forms.GroupBox()
        Me.RaDiagramaEHE98Parabola = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaEHE98Rectangular = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaEHE08Parabola = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaEHE08Rectangular = New System.Windows.Forms.RadioButton()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.OpcionesPermitirModificarCoeficientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.l_e = New System.Windows.Forms.Label()
        Me.l_mu = New System.Windows.Forms.Label()
        Me.l_ro = New System.Windows.Forms.Label()
        Me.L_G = New System.Windows.Forms.Label()
        Me.l_alfa = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.LColor = New System.Windows.Forms.Label()
        Me.GrPropiedadesMecanicas = New System.Windows.Forms.GroupBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TG_Nmm2 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TJ2 = New System.Windows.Forms.TextBox()
        Me.TJ1 = New System.Windows.Forms.TextBox()
        Me.TRo_kgm3 = New System.Windows.Forms.TextBox()
        Me.LRoKgm3 = New System.Windows.Forms.Label()
        Me.TE_Nmm2 = New System.Windows.Forms.TextBox()
        Me.BNombre = New System.Windows.Forms.Button()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ChGNulo = New System.Windows.Forms.CheckBox()
        Me.TG = New System.Windows.Forms.TextBox()
        Me.TE = New System.Windows.Forms.TextBox()
        Me.TRo = New System.Windows.Forms.TextBox()
        Me.TMu = New System.Windows.Forms.TextBox()
        Me.TTerm = New System.Windows.Forms.TextBox()
        Me.LEUds = New System.Windows.Forms.Label()
        Me.LRoUds = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LGUds = New System.Windows.Forms.Label()
        Me.ll_e = New System.Windows.Forms.Label()
        Me.TabC.SuspendLayout()
        Me.TabMaterial.SuspendLayout()
        Me.GrAceroPasivo.SuspendLayout()
        Me.GrMaterial.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrAmbiente.SuspendLayout()
        Me.FrArido.SuspendLayout()
        Me.FrTipoHon.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabRecubrimientos.SuspendLayout()
        Me.GrVidaUtil.SuspendLayout()
        Me.GrValores.SuspendLayout()
        Me.FrRecub.SuspendLayout()
        Me.TabHormigon.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabDiagrama.SuspendLayout()
        Me.GrDiagramaAcero.SuspendLayout()
        Me.GrDiagrama.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GrPropiedadesMecanicas.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabMaterial)
        Me.TabC.Controls.Add(Me.TabControl)
        Me.TabC.Controls.Add(Me.TabRecubrimientos)
        Me.TabC.Controls.Add(Me.TabHormigon)
        Me.TabC.Controls.Add(Me.TabDiagrama)
        Me.TabC.Location = New System.Drawing.Point(193, 32)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(627, 396)
        Me.TabC.TabIndex = 0
        '
        'TabMaterial
        '
        Me.TabMaterial.BackColor = System.Drawing.Color.Transparent
        Me.TabMaterial.Controls.Add(Me.GrAceroPasivo)
        Me.TabMaterial.Controls.Add(Me.LClaseGeneral)
        Me.TabMaterial.Controls.Add(Me.GrMaterial)
        Me.TabMaterial.Controls.Add(Me.GroupBox1)
        Me.TabMaterial.Controls.Add(Me.FrAmbiente)
        Me.TabMaterial.Controls.Add(Me.FrArido)
        Me.TabMaterial.Controls.Add(Me.FrTipoHon)
        Me.TabMaterial.Location = New System.Drawing.Point(4, 22)
        Me.TabMaterial.Name = "TabMaterial"
        Me.TabMaterial.Size = New System.Drawing.Size(619, 370)
        Me.TabMaterial.TabIndex = 0
        Me.TabMaterial.Text = "Materiales"
        Me.TabMaterial.UseVisualStyleBackColor = True
        '
        'GrAceroPasivo
        '
        Me.GrAceroPasivo.BackColor = System.Drawing.Color.Transparent
        Me.GrAceroPasivo.Controls.Add(Me.Label41)
        Me.GrAceroPasivo.Controls.Add(Me.Label42)
        Me.GrAceroPasivo.Controls.Add(Me.T_GsAccidental)
        Me.GrAceroPasivo.Controls.Add(Me.l_fydAccidental)
        Me.GrAceroPasivo.Controls.Add(Me.Label44)
        Me.GrAceroPasivo.Controls.Add(Me.Label45)
        Me.GrAceroPasivo.Controls.Add(Me.Label46)
        Me.GrAceroPasivo.Controls.Add(Me.T_Gs)
        Me.GrAceroPasivo.Controls.Add(Me.LAcero)
        Me.GrAceroPasivo.Controls.Add(Me.Label48)
        Me.GrAceroPasivo.Controls.Add(Me.Label49)
        Me.GrAceroPasivo.Controls.Add(Me.CoFyk)
        Me.GrAceroPasivo.Controls.Add(Me.Label50)
        Me.GrAceroPasivo.Controls.Add(Me.l_fyd)
        Me.GrAceroPasivo.Controls.Add(Me.Label52)
        Me.GrAceroPasivo.Controls.Add(Me.Label53)
        Me.GrAceroPasivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrAceroPasivo.Location = New System.Drawing.Point(6, 92)
        Me.GrAceroPasivo.Name = "GrAceroPasivo"
        Me.GrAceroPasivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrAceroPasivo.Size = New System.Drawing.Size(606, 70)
        Me.GrAceroPasivo.TabIndex = 131
        Me.GrAceroPasivo.TabStop = False
        Me.GrAceroPasivo.Text = "Datos del ACERO PASIVO"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Location = New System.Drawing.Point(389, 50)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(39, 13)
        Me.Label41.TabIndex = 43
        Me.Label41.Text = "N/mm²"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(162, 50)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(60, 13)
        Me.Label42.TabIndex = 42
        Me.Label42.Text = "·Accidental"
        '
        'T_GsAccidental
        '
        Me.T_GsAccidental.AcceptsReturn = True
        Me.T_GsAccidental.BackColor = System.Drawing.Color.White
        Me.T_GsAccidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_GsAccidental.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_GsAccidental.Enabled = False
        Me.T_GsAccidental.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GsAccidental.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_GsAccidental.Location = New System.Drawing.Point(262, 48)
        Me.T_GsAccidental.MaxLength = 0
        Me.T_GsAccidental.Name = "T_GsAccidental"
        Me.T_GsAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_GsAccidental.Size = New System.Drawing.Size(37, 20)
        Me.T_GsAccidental.TabIndex = 40
        '
        'l_fydAccidental
        '
        Me.l_fydAccidental.BackColor = System.Drawing.Color.Transparent
        Me.l_fydAccidental.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_fydAccidental.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_fydAccidental.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_fydAccidental.Location = New System.Drawing.Point(305, 50)
        Me.l_fydAccidental.Name = "l_fydAccidental"
        Me.l_fydAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_fydAccidental.Size = New System.Drawing.Size(78, 17)
        Me.l_fydAccidental.TabIndex = 41
        Me.l_fydAccidental.Text = "0"
        Me.l_fydAccidental.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(162, 29)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(98, 13)
        Me.Label44.TabIndex = 39
        Me.Label44.Text = "·Permanente/trans."
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label45.Location = New System.Drawing.Point(162, 11)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(75, 13)
        Me.Label45.TabIndex = 38
        Me.Label45.Text = "Situación ELU"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(8, 27)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(21, 13)
        Me.Label46.TabIndex = 28
        Me.Label46.Text = "fyk"
        '
        'T_Gs
        '
        Me.T_Gs.AcceptsReturn = True
        Me.T_Gs.BackColor = System.Drawing.Color.White
        Me.T_Gs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Gs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Gs.Enabled = False
        Me.T_Gs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Gs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Gs.Location = New System.Drawing.Point(262, 27)
        Me.T_Gs.MaxLength = 0
        Me.T_Gs.Name = "T_Gs"
        Me.T_Gs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Gs.Size = New System.Drawing.Size(37, 20)
        Me.T_Gs.TabIndex = 33
        '
        'LAcero
        '
        Me.LAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LAcero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAcero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LAcero.Location = New System.Drawing.Point(434, 27)
        Me.LAcero.Name = "LAcero"
        Me.LAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAcero.Size = New System.Drawing.Size(166, 21)
        Me.LAcero.TabIndex = 37
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(389, 29)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(39, 13)
        Me.Label48.TabIndex = 36
        Me.Label48.Text = "N/mm²"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label49.Location = New System.Drawing.Point(275, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(12, 13)
        Me.Label49.TabIndex = 32
        Me.Label49.Text = "s"
        '
        'CoFyk
        '
        Me.CoFyk.BackColor = System.Drawing.Color.White
        Me.CoFyk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFyk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFyk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFyk.Location = New System.Drawing.Point(36, 24)
        Me.CoFyk.Name = "CoFyk"
        Me.CoFyk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFyk.Size = New System.Drawing.Size(58, 21)
        Me.CoFyk.TabIndex = 29
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label50.Location = New System.Drawing.Point(342, 11)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(21, 13)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = "fyd"
        '
        'l_fyd
        '
        Me.l_fyd.BackColor = System.Drawing.Color.Transparent
        Me.l_fyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_fyd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_fyd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_fyd.Location = New System.Drawing.Point(305, 29)
        Me.l_fyd.Name = "l_fyd"
        Me.l_fyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_fyd.Size = New System.Drawing.Size(78, 17)
        Me.l_fyd.TabIndex = 35
        Me.l_fyd.Text = "0"
        Me.l_fyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label52.Location = New System.Drawing.Point(264, -1)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(18, 23)
        Me.Label52.TabIndex = 31
        Me.Label52.Text = "g"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label53.Location = New System.Drawing.Point(100, 27)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(39, 13)
        Me.Label53.TabIndex = 30
        Me.Label53.Text = "N/mm²"
        '
        'LClaseGeneral
        '
        Me.LClaseGeneral.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LClaseGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClaseGeneral.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LClaseGeneral.Location = New System.Drawing.Point(6, 267)
        Me.LClaseGeneral.Name = "LClaseGeneral"
        Me.LClaseGeneral.Size = New System.Drawing.Size(604, 100)
        Me.LClaseGeneral.TabIndex = 130
        '
        'GrMaterial
        '
        Me.GrMaterial.Controls.Add(Me.Label34)
        Me.GrMaterial.Controls.Add(Me.Label32)
        Me.GrMaterial.Controls.Add(Me.T_GcAccidental)
        Me.GrMaterial.Controls.Add(Me.L_fcdAccidental)
        Me.GrMaterial.Controls.Add(Me.Label31)
        Me.GrMaterial.Controls.Add(Me.Label2)
        Me.GrMaterial.Controls.Add(Me.LL_fck)
        Me.GrMaterial.Controls.Add(Me.t_Gc)
        Me.GrMaterial.Controls.Add(Me.ChHormigonadoVertical)
        Me.GrMaterial.Controls.Add(Me.LHormigon)
        Me.GrMaterial.Controls.Add(Me.l_m_3)
        Me.GrMaterial.Controls.Add(Me.l_m_7)
        Me.GrMaterial.Controls.Add(Me.t_fck)
        Me.GrMaterial.Controls.Add(Me.l_m_9)
        Me.GrMaterial.Controls.Add(Me.l_fcd)
        Me.GrMaterial.Controls.Add(Me.l_m_1)
        Me.GrMaterial.Controls.Add(Me.l_fck)
        Me.GrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMaterial.Location = New System.Drawing.Point(6, 6)
        Me.GrMaterial.Name = "GrMaterial"
        Me.GrMaterial.Size = New System.Drawing.Size(606, 83)
        Me.GrMaterial.TabIndex = 91
        Me.GrMaterial.TabStop = False
        Me.GrMaterial.Text = "Datos del HORMIGÓN (EHE08 CAP. IV, Art. 15 - Cap. VIII, Art.38-39)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(389, 58)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(39, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "N/mm²"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(162, 58)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(60, 13)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "·Accidental"
        '
        'T_GcAccidental
        '
        Me.T_GcAccidental.AcceptsReturn = True
        Me.T_GcAccidental.BackColor = System.Drawing.Color.White
        Me.T_GcAccidental.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_GcAccidental.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_GcAccidental.Enabled = False
        Me.T_GcAccidental.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GcAccidental.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_GcAccidental.Location = New System.Drawing.Point(262, 56)
        Me.T_GcAccidental.MaxLength = 0
        Me.T_GcAccidental.Name = "T_GcAccidental"
        Me.T_GcAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_GcAccidental.Size = New System.Drawing.Size(37, 20)
        Me.T_GcAccidental.TabIndex = 24
        '
        'L_fcdAccidental
        '
        Me.L_fcdAccidental.BackColor = System.Drawing.Color.Transparent
        Me.L_fcdAccidental.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_fcdAccidental.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_fcdAccidental.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.L_fcdAccidental.Location = New System.Drawing.Point(305, 58)
        Me.L_fcdAccidental.Name = "L_fcdAccidental"
        Me.L_fcdAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_fcdAccidental.Size = New System.Drawing.Size(78, 17)
        Me.L_fcdAccidental.TabIndex = 25
        Me.L_fcdAccidental.Text = "0"
        Me.L_fcdAccidental.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(162, 37)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(98, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "·Permanente/trans."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(162, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Situación ELU"
        '
        'LL_fck
        '
        Me.LL_fck.AutoSize = True
        Me.LL_fck.BackColor = System.Drawing.Color.Transparent
        Me.LL_fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.LL_fck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LL_fck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LL_fck.Location = New System.Drawing.Point(8, 35)
        Me.LL_fck.Name = "LL_fck"
        Me.LL_fck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LL_fck.Size = New System.Drawing.Size(22, 13)
        Me.LL_fck.TabIndex = 2
        Me.LL_fck.Text = "fck"
        '
        't_Gc
        '
        Me.t_Gc.AcceptsReturn = True
        Me.t_Gc.BackColor = System.Drawing.Color.White
        Me.t_Gc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Gc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_Gc.Enabled = False
        Me.t_Gc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Gc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_Gc.Location = New System.Drawing.Point(262, 35)
        Me.t_Gc.MaxLength = 0
        Me.t_Gc.Name = "t_Gc"
        Me.t_Gc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_Gc.Size = New System.Drawing.Size(37, 20)
        Me.t_Gc.TabIndex = 7
        '
        'ChHormigonadoVertical
        '
        Me.ChHormigonadoVertical.AutoSize = True
        Me.ChHormigonadoVertical.BackColor = System.Drawing.Color.Transparent
        Me.ChHormigonadoVertical.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChHormigonadoVertical.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChHormigonadoVertical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChHormigonadoVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChHormigonadoVertical.Location = New System.Drawing.Point(11, 56)
        Me.ChHormigonadoVertical.Name = "ChHormigonadoVertical"
        Me.ChHormigonadoVertical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChHormigonadoVertical.Size = New System.Drawing.Size(123, 17)
        Me.ChHormigonadoVertical.TabIndex = 20
        Me.ChHormigonadoVertical.Text = "Hormigonado vertical"
        Me.ChHormigonadoVertical.UseVisualStyleBackColor = False
        Me.ChHormigonadoVertical.Visible = False
        '
        'LHormigon
        '
        Me.LHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.LHormigon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHormigon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LHormigon.Location = New System.Drawing.Point(434, 35)
        Me.LHormigon.Name = "LHormigon"
        Me.LHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHormigon.Size = New System.Drawing.Size(166, 21)
        Me.LHormigon.TabIndex = 21
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.Color.Transparent
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(389, 37)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 10
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.Color.Transparent
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_m_7.Location = New System.Drawing.Point(275, 19)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(13, 13)
        Me.l_m_7.TabIndex = 6
        Me.l_m_7.Text = "c"
        '
        't_fck
        '
        Me.t_fck.BackColor = System.Drawing.Color.White
        Me.t_fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.t_fck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_fck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_fck.Location = New System.Drawing.Point(36, 32)
        Me.t_fck.Name = "t_fck"
        Me.t_fck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_fck.Size = New System.Drawing.Size(58, 21)
        Me.t_fck.TabIndex = 3
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.Color.Transparent
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_m_9.Location = New System.Drawing.Point(342, 19)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 8
        Me.l_m_9.Text = "fcd"
        '
        'l_fcd
        '
        Me.l_fcd.BackColor = System.Drawing.Color.Transparent
        Me.l_fcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_fcd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_fcd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_fcd.Location = New System.Drawing.Point(305, 37)
        Me.l_fcd.Name = "l_fcd"
        Me.l_fcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_fcd.Size = New System.Drawing.Size(78, 17)
        Me.l_fcd.TabIndex = 9
        Me.l_fcd.Text = "0"
        Me.l_fcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.Color.Transparent
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.Font = New System.Drawing.Font("Symbol", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_m_1.Location = New System.Drawing.Point(264, 7)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(18, 23)
        Me.l_m_1.TabIndex = 5
        Me.l_m_1.Text = "g"
        '
        'l_fck
        '
        Me.l_fck.AutoSize = True
        Me.l_fck.BackColor = System.Drawing.Color.Transparent
        Me.l_fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_fck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_fck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_fck.Location = New System.Drawing.Point(100, 35)
        Me.l_fck.Name = "l_fck"
        Me.l_fck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_fck.Size = New System.Drawing.Size(39, 13)
        Me.l_fck.TabIndex = 4
        Me.l_fck.Text = "N/mm²"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CoConsistencia)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(406, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(206, 40)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Docilidad. Consistencia. (Art. 31.5)"
        '
        'CoConsistencia
        '
        Me.CoConsistencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConsistencia.Location = New System.Drawing.Point(10, 14)
        Me.CoConsistencia.Name = "CoConsistencia"
        Me.CoConsistencia.Size = New System.Drawing.Size(187, 21)
        Me.CoConsistencia.TabIndex = 129
        '
        'FrAmbiente
        '
        Me.FrAmbiente.BackColor = System.Drawing.Color.Transparent
        Me.FrAmbiente.Controls.Add(Me.CoAmbEspe)
        Me.FrAmbiente.Controls.Add(Me.CoAmbiente)
        Me.FrAmbiente.Controls.Add(Me.l_m_35)
        Me.FrAmbiente.Controls.Add(Me.l_m_34)
        Me.FrAmbiente.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrAmbiente.Location = New System.Drawing.Point(6, 207)
        Me.FrAmbiente.Name = "FrAmbiente"
        Me.FrAmbiente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAmbiente.Size = New System.Drawing.Size(606, 57)
        Me.FrAmbiente.TabIndex = 88
        Me.FrAmbiente.TabStop = False
        Me.FrAmbiente.Text = "Ambiente  (EHE08 Art. 8.2  -  Art. 37)"
        '
        'CoAmbEspe
        '
        Me.CoAmbEspe.BackColor = System.Drawing.SystemColors.Window
        Me.CoAmbEspe.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAmbEspe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAmbEspe.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoAmbEspe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAmbEspe.Location = New System.Drawing.Point(297, 28)
        Me.CoAmbEspe.Name = "CoAmbEspe"
        Me.CoAmbEspe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAmbEspe.Size = New System.Drawing.Size(300, 22)
        Me.CoAmbEspe.TabIndex = 42
        '
        'CoAmbiente
        '
        Me.CoAmbiente.BackColor = System.Drawing.SystemColors.Window
        Me.CoAmbiente.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAmbiente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAmbiente.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoAmbiente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAmbiente.Location = New System.Drawing.Point(8, 28)
        Me.CoAmbiente.Name = "CoAmbiente"
        Me.CoAmbiente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAmbiente.Size = New System.Drawing.Size(283, 22)
        Me.CoAmbiente.TabIndex = 40
        '
        'l_m_35
        '
        Me.l_m_35.AutoSize = True
        Me.l_m_35.BackColor = System.Drawing.Color.Transparent
        Me.l_m_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_35.Location = New System.Drawing.Point(294, 12)
        Me.l_m_35.Name = "l_m_35"
        Me.l_m_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_35.Size = New System.Drawing.Size(154, 13)
        Me.l_m_35.TabIndex = 41
        Me.l_m_35.Text = "Clase específica de exposición"
        '
        'l_m_34
        '
        Me.l_m_34.AutoSize = True
        Me.l_m_34.BackColor = System.Drawing.Color.Transparent
        Me.l_m_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_34.Location = New System.Drawing.Point(8, 12)
        Me.l_m_34.Name = "l_m_34"
        Me.l_m_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_34.Size = New System.Drawing.Size(139, 13)
        Me.l_m_34.TabIndex = 39
        Me.l_m_34.Text = "Clase general de exposición"
        '
        'FrArido
        '
        Me.FrArido.BackColor = System.Drawing.Color.Transparent
        Me.FrArido.Controls.Add(Me.Label15)
        Me.FrArido.Controls.Add(Me.TArido)
        Me.FrArido.Controls.Add(Me.l_m_33)
        Me.FrArido.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrArido.Location = New System.Drawing.Point(208, 165)
        Me.FrArido.Name = "FrArido"
        Me.FrArido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrArido.Size = New System.Drawing.Size(192, 40)
        Me.FrArido.TabIndex = 87
        Me.FrArido.TabStop = False
        Me.FrArido.Text = "Árido (EHE08 Art. 28.3)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(2, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Tamaño máx. TM"
        '
        'TArido
        '
        Me.TArido.AcceptsReturn = True
        Me.TArido.BackColor = System.Drawing.SystemColors.Window
        Me.TArido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArido.Location = New System.Drawing.Point(98, 14)
        Me.TArido.MaxLength = 0
        Me.TArido.Name = "TArido"
        Me.TArido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArido.Size = New System.Drawing.Size(56, 20)
        Me.TArido.TabIndex = 37
        '
        'l_m_33
        '
        Me.l_m_33.AutoSize = True
        Me.l_m_33.BackColor = System.Drawing.Color.Transparent
        Me.l_m_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_33.Location = New System.Drawing.Point(158, 16)
        Me.l_m_33.Name = "l_m_33"
        Me.l_m_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_33.Size = New System.Drawing.Size(23, 13)
        Me.l_m_33.TabIndex = 66
        Me.l_m_33.Text = "mm"
        '
        'FrTipoHon
        '
        Me.FrTipoHon.BackColor = System.Drawing.Color.Transparent
        Me.FrTipoHon.Controls.Add(Me.CoIndicativo)
        Me.FrTipoHon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipoHon.Location = New System.Drawing.Point(6, 165)
        Me.FrTipoHon.Name = "FrTipoHon"
        Me.FrTipoHon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipoHon.Size = New System.Drawing.Size(196, 40)
        Me.FrTipoHon.TabIndex = 84
        Me.FrTipoHon.TabStop = False
        Me.FrTipoHon.Text = "Indicativo de Hormigón"
        '
        'CoIndicativo
        '
        Me.CoIndicativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIndicativo.Location = New System.Drawing.Point(8, 13)
        Me.CoIndicativo.Name = "CoIndicativo"
        Me.CoIndicativo.Size = New System.Drawing.Size(179, 21)
        Me.CoIndicativo.TabIndex = 129
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.Frame2)
        Me.TabControl.Location = New System.Drawing.Point(4, 22)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(619, 370)
        Me.TabControl.TabIndex = 2
        Me.TabControl.Text = "Nivel de control"
        Me.TabControl.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.LIntenso)
        Me.Frame2.Controls.Add(Me.OControlEjecucionIntenso)
        Me.Frame2.Controls.Add(Me.OControlEjecucionNormal)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(3, 3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(317, 126)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Control de &ejecución (EHE08 Art. 92)"
        '
        'LIntenso
        '
        Me.LIntenso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIntenso.Location = New System.Drawing.Point(12, 72)
        Me.LIntenso.Name = "LIntenso"
        Me.LIntenso.Size = New System.Drawing.Size(299, 45)
        Me.LIntenso.TabIndex = 7
        Me.LIntenso.Text = "Puede reducir los coeficientes de seguridad de los materiales si se cumplen los r" & _
            "equisitos de EHE08 Art. 15.3"
        Me.LIntenso.Visible = False
        '
        'OControlEjecucionIntenso
        '
        Me.OControlEjecucionIntenso.AutoSize = True
        Me.OControlEjecucionIntenso.BackColor = System.Drawing.Color.Transparent
        Me.OControlEjecucionIntenso.Cursor = System.Windows.Forms.Cursors.Default
        Me.OControlEjecucionIntenso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OControlEjecucionIntenso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OControlEjecucionIntenso.Location = New System.Drawing.Point(40, 52)
        Me.OControlEjecucionIntenso.Name = "OControlEjecucionIntenso"
        Me.OControlEjecucionIntenso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OControlEjecucionIntenso.Size = New System.Drawing.Size(85, 17)
        Me.OControlEjecucionIntenso.TabIndex = 6
        Me.OControlEjecucionIntenso.Text = "Nivel intenso"
        Me.OControlEjecucionIntenso.UseVisualStyleBackColor = False
        '
        'OControlEjecucionNormal
        '
        Me.OControlEjecucionNormal.AutoSize = True
        Me.OControlEjecucionNormal.BackColor = System.Drawing.Color.Transparent
        Me.OControlEjecucionNormal.Cursor = System.Windows.Forms.Cursors.Default
        Me.OControlEjecucionNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OControlEjecucionNormal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OControlEjecucionNormal.Location = New System.Drawing.Point(40, 29)
        Me.OControlEjecucionNormal.Name = "OControlEjecucionNormal"
        Me.OControlEjecucionNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OControlEjecucionNormal.Size = New System.Drawing.Size(82, 17)
        Me.OControlEjecucionNormal.TabIndex = 5
        Me.OControlEjecucionNormal.Text = "Nivel normal"
        Me.OControlEjecucionNormal.UseVisualStyleBackColor = False
        '
        'TabRecubrimientos
        '
        Me.TabRecubrimientos.Controls.Add(Me.GrVidaUtil)
        Me.TabRecubrimientos.Controls.Add(Me.GrValores)
        Me.TabRecubrimientos.Controls.Add(Me.FrRecub)
        Me.TabRecubrimientos.Location = New System.Drawing.Point(4, 22)
        Me.TabRecubrimientos.Name = "TabRecubrimientos"
        Me.TabRecubrimientos.Size = New System.Drawing.Size(619, 370)
        Me.TabRecubrimientos.TabIndex = 1
        Me.TabRecubrimientos.Text = "Recubrimientos"
        Me.TabRecubrimientos.UseVisualStyleBackColor = True
        '
        'GrVidaUtil
        '
        Me.GrVidaUtil.Controls.Add(Me.TVidaUtil)
        Me.GrVidaUtil.Controls.Add(Me.LVidaUtil)
        Me.GrVidaUtil.Controls.Add(Me.Label27)
        Me.GrVidaUtil.Controls.Add(Me.CoVidaUtil)
        Me.GrVidaUtil.Location = New System.Drawing.Point(10, 3)
        Me.GrVidaUtil.Name = "GrVidaUtil"
        Me.GrVidaUtil.Size = New System.Drawing.Size(602, 82)
        Me.GrVidaUtil.TabIndex = 75
        Me.GrVidaUtil.TabStop = False
        Me.GrVidaUtil.Text = "Vida útil nominal (periodo de servicio CTE) (EHE08-Art 5º)"
        '
        'TVidaUtil
        '
        Me.TVidaUtil.AcceptsReturn = True
        Me.TVidaUtil.BackColor = System.Drawing.SystemColors.Window
        Me.TVidaUtil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TVidaUtil.Enabled = False
        Me.TVidaUtil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TVidaUtil.Location = New System.Drawing.Point(118, 49)
        Me.TVidaUtil.MaxLength = 0
        Me.TVidaUtil.Name = "TVidaUtil"
        Me.TVidaUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TVidaUtil.Size = New System.Drawing.Size(49, 20)
        Me.TVidaUtil.TabIndex = 132
        '
        'LVidaUtil
        '
        Me.LVidaUtil.AutoSize = True
        Me.LVidaUtil.BackColor = System.Drawing.Color.Transparent
        Me.LVidaUtil.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVidaUtil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVidaUtil.Location = New System.Drawing.Point(10, 52)
        Me.LVidaUtil.Name = "LVidaUtil"
        Me.LVidaUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVidaUtil.Size = New System.Drawing.Size(98, 13)
        Me.LVidaUtil.TabIndex = 134
        Me.LVidaUtil.Text = "Vida útil nominal  tg"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(171, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 133
        Me.Label27.Text = "años"
        '
        'CoVidaUtil
        '
        Me.CoVidaUtil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoVidaUtil.FormattingEnabled = True
        Me.CoVidaUtil.Location = New System.Drawing.Point(11, 19)
        Me.CoVidaUtil.Name = "CoVidaUtil"
        Me.CoVidaUtil.Size = New System.Drawing.Size(570, 21)
        Me.CoVidaUtil.TabIndex = 131
        '
        'GrValores
        '
        Me.GrValores.Controls.Add(Me.Label6)
        Me.GrValores.Controls.Add(Me.LSV)
        Me.GrValores.Controls.Add(Me.LSH)
        Me.GrValores.Controls.Add(Me.LRL)
        Me.GrValores.Controls.Add(Me.LRI)
        Me.GrValores.Controls.Add(Me.TSV)
        Me.GrValores.Controls.Add(Me.TSH)
        Me.GrValores.Controls.Add(Me.TRL)
        Me.GrValores.Controls.Add(Me.TRI)
        Me.GrValores.Controls.Add(Me.ChSV)
        Me.GrValores.Controls.Add(Me.ChSH)
        Me.GrValores.Controls.Add(Me.ChRL)
        Me.GrValores.Controls.Add(Me.ChRI)
        Me.GrValores.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrValores.Location = New System.Drawing.Point(248, 88)
        Me.GrValores.Name = "GrValores"
        Me.GrValores.Size = New System.Drawing.Size(364, 204)
        Me.GrValores.TabIndex = 74
        Me.GrValores.TabStop = False
        Me.GrValores.Text = "Asignar manualmente recubrimientos y separación de armaduras"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(12, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(252, 13)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Se pueden definir operaciones. Ejemplo:  1.5*RN+D"
        '
        'LSV
        '
        Me.LSV.AutoSize = True
        Me.LSV.BackColor = System.Drawing.Color.Transparent
        Me.LSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LSV.Location = New System.Drawing.Point(320, 138)
        Me.LSV.Name = "LSV"
        Me.LSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSV.Size = New System.Drawing.Size(23, 13)
        Me.LSV.TabIndex = 88
        Me.LSV.Text = "mm"
        Me.LSV.Visible = False
        '
        'LSH
        '
        Me.LSH.AutoSize = True
        Me.LSH.BackColor = System.Drawing.Color.Transparent
        Me.LSH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LSH.Location = New System.Drawing.Point(320, 110)
        Me.LSH.Name = "LSH"
        Me.LSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSH.Size = New System.Drawing.Size(23, 13)
        Me.LSH.TabIndex = 87
        Me.LSH.Text = "mm"
        Me.LSH.Visible = False
        '
        'LRL
        '
        Me.LRL.AutoSize = True
        Me.LRL.BackColor = System.Drawing.Color.Transparent
        Me.LRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LRL.Location = New System.Drawing.Point(320, 58)
        Me.LRL.Name = "LRL"
        Me.LRL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRL.Size = New System.Drawing.Size(23, 13)
        Me.LRL.TabIndex = 86
        Me.LRL.Text = "mm"
        Me.LRL.Visible = False
        '
        'LRI
        '
        Me.LRI.AutoSize = True
        Me.LRI.BackColor = System.Drawing.Color.Transparent
        Me.LRI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LRI.Location = New System.Drawing.Point(320, 30)
        Me.LRI.Name = "LRI"
        Me.LRI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRI.Size = New System.Drawing.Size(23, 13)
        Me.LRI.TabIndex = 85
        Me.LRI.Text = "mm"
        Me.LRI.Visible = False
        '
        'TSV
        '
        Me.TSV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSV.Location = New System.Drawing.Point(256, 136)
        Me.TSV.Name = "TSV"
        Me.TSV.Size = New System.Drawing.Size(60, 20)
        Me.TSV.TabIndex = 82
        Me.TSV.Visible = False
        '
        'TSH
        '
        Me.TSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSH.Location = New System.Drawing.Point(256, 108)
        Me.TSH.Name = "TSH"
        Me.TSH.Size = New System.Drawing.Size(60, 20)
        Me.TSH.TabIndex = 81
        Me.TSH.Visible = False
        '
        'TRL
        '
        Me.TRL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRL.Location = New System.Drawing.Point(256, 56)
        Me.TRL.Name = "TRL"
        Me.TRL.Size = New System.Drawing.Size(60, 20)
        Me.TRL.TabIndex = 80
        Me.TRL.Visible = False
        '
        'TRI
        '
        Me.TRI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRI.Location = New System.Drawing.Point(256, 28)
        Me.TRI.Name = "TRI"
        Me.TRI.Size = New System.Drawing.Size(60, 20)
        Me.TRI.TabIndex = 79
        Me.TRI.Visible = False
        '
        'ChSV
        '
        Me.ChSV.AutoSize = True
        Me.ChSV.BackColor = System.Drawing.Color.Transparent
        Me.ChSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSV.Location = New System.Drawing.Point(12, 136)
        Me.ChSV.Name = "ChSV"
        Me.ChSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSV.Size = New System.Drawing.Size(218, 17)
        Me.ChSV.TabIndex = 78
        Me.ChSV.Text = "Separación vertical mínima de armaduras"
        Me.ToolTip1.SetToolTip(Me.ChSV, "Máximo de:  Diámetro, 20mm")
        Me.ChSV.UseVisualStyleBackColor = False
        '
        'ChSH
        '
        Me.ChSH.AutoSize = True
        Me.ChSH.BackColor = System.Drawing.Color.Transparent
        Me.ChSH.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChSH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSH.Location = New System.Drawing.Point(12, 108)
        Me.ChSH.Name = "ChSH"
        Me.ChSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSH.Size = New System.Drawing.Size(229, 17)
        Me.ChSH.TabIndex = 77
        Me.ChSH.Text = "Separación horizontal mínima de armaduras"
        Me.ToolTip1.SetToolTip(Me.ChSH, "Máximo de:  Diámetro, 1.25·Arido, 20mm")
        Me.ChSH.UseVisualStyleBackColor = False
        '
        'ChRL
        '
        Me.ChRL.AutoSize = True
        Me.ChRL.BackColor = System.Drawing.Color.Transparent
        Me.ChRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChRL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRL.Location = New System.Drawing.Point(12, 56)
        Me.ChRL.Name = "ChRL"
        Me.ChRL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRL.Size = New System.Drawing.Size(122, 17)
        Me.ChRL.TabIndex = 76
        Me.ChRL.Text = "Recubrimiento lateral"
        Me.ToolTip1.SetToolTip(Me.ChRL, "Máximo de:  Diámetro, 1.25·Arido, Rec.nominal")
        Me.ChRL.UseVisualStyleBackColor = False
        '
        'ChRI
        '
        Me.ChRI.AutoSize = True
        Me.ChRI.BackColor = System.Drawing.Color.Transparent
        Me.ChRI.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChRI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRI.Location = New System.Drawing.Point(12, 28)
        Me.ChRI.Name = "ChRI"
        Me.ChRI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRI.Size = New System.Drawing.Size(173, 17)
        Me.ChRI.TabIndex = 75
        Me.ChRI.Text = "Recubrimiento inferior y superior"
        Me.ToolTip1.SetToolTip(Me.ChRI, "Máximo de:  Diámetro, 0.8·Arido, Rec.nominal")
        Me.ChRI.UseVisualStyleBackColor = False
        '
        'FrRecub
        '
        Me.FrRecub.BackColor = System.Drawing.Color.Transparent
        Me.FrRecub.Controls.Add(Me.TRec_1)
        Me.FrRecub.Controls.Add(Me.OTipoRecPref)
        Me.FrRecub.Controls.Add(Me.OTipoRecGeneral)
        Me.FrRecub.Controls.Add(Me.ChFijarRecubrimientoManualmente)
        Me.FrRecub.Controls.Add(Me.TRec_0)
        Me.FrRecub.Controls.Add(Me.LRecNominal)
        Me.FrRecub.Controls.Add(Me.l_m_43)
        Me.FrRecub.Controls.Add(Me.l_m_42)
        Me.FrRecub.Controls.Add(Me.l_m_41)
        Me.FrRecub.Controls.Add(Me.l_m_40)
        Me.FrRecub.Controls.Add(Me.LMensa)
        Me.FrRecub.Controls.Add(Me.l_m_39)
        Me.FrRecub.Controls.Add(Me.l_m_38)
        Me.FrRecub.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrRecub.Location = New System.Drawing.Point(10, 88)
        Me.FrRecub.Name = "FrRecub"
        Me.FrRecub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrRecub.Size = New System.Drawing.Size(232, 204)
        Me.FrRecub.TabIndex = 73
        Me.FrRecub.TabStop = False
        Me.FrRecub.Text = "Durabilidad (EHE08 Art. 37)"
        '
        'TRec_1
        '
        Me.TRec_1.AcceptsReturn = True
        Me.TRec_1.BackColor = System.Drawing.SystemColors.Window
        Me.TRec_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRec_1.Enabled = False
        Me.TRec_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRec_1.Location = New System.Drawing.Point(136, 148)
        Me.TRec_1.MaxLength = 0
        Me.TRec_1.Name = "TRec_1"
        Me.TRec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRec_1.Size = New System.Drawing.Size(49, 20)
        Me.TRec_1.TabIndex = 82
        '
        'OTipoRecPref
        '
        Me.OTipoRecPref.AutoSize = True
        Me.OTipoRecPref.BackColor = System.Drawing.Color.Transparent
        Me.OTipoRecPref.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoRecPref.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OTipoRecPref.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoRecPref.Location = New System.Drawing.Point(32, 64)
        Me.OTipoRecPref.Name = "OTipoRecPref"
        Me.OTipoRecPref.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoRecPref.Size = New System.Drawing.Size(135, 17)
        Me.OTipoRecPref.TabIndex = 78
        Me.OTipoRecPref.TabStop = True
        Me.OTipoRecPref.Text = "Prefabricados y láminas"
        Me.OTipoRecPref.UseVisualStyleBackColor = False
        '
        'OTipoRecGeneral
        '
        Me.OTipoRecGeneral.AutoSize = True
        Me.OTipoRecGeneral.BackColor = System.Drawing.Color.Transparent
        Me.OTipoRecGeneral.Checked = True
        Me.OTipoRecGeneral.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoRecGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OTipoRecGeneral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoRecGeneral.Location = New System.Drawing.Point(32, 48)
        Me.OTipoRecGeneral.Name = "OTipoRecGeneral"
        Me.OTipoRecGeneral.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoRecGeneral.Size = New System.Drawing.Size(97, 17)
        Me.OTipoRecGeneral.TabIndex = 77
        Me.OTipoRecGeneral.TabStop = True
        Me.OTipoRecGeneral.Text = "General (in situ)"
        Me.OTipoRecGeneral.UseVisualStyleBackColor = False
        '
        'ChFijarRecubrimientoManualmente
        '
        Me.ChFijarRecubrimientoManualmente.AutoSize = True
        Me.ChFijarRecubrimientoManualmente.BackColor = System.Drawing.Color.Transparent
        Me.ChFijarRecubrimientoManualmente.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFijarRecubrimientoManualmente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChFijarRecubrimientoManualmente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFijarRecubrimientoManualmente.Location = New System.Drawing.Point(12, 20)
        Me.ChFijarRecubrimientoManualmente.Name = "ChFijarRecubrimientoManualmente"
        Me.ChFijarRecubrimientoManualmente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChFijarRecubrimientoManualmente.Size = New System.Drawing.Size(213, 17)
        Me.ChFijarRecubrimientoManualmente.TabIndex = 74
        Me.ChFijarRecubrimientoManualmente.Text = "Fijar recubrimiento nominal manualmente"
        Me.ChFijarRecubrimientoManualmente.UseVisualStyleBackColor = False
        '
        'TRec_0
        '
        Me.TRec_0.AcceptsReturn = True
        Me.TRec_0.BackColor = System.Drawing.SystemColors.Window
        Me.TRec_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRec_0.Enabled = False
        Me.TRec_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRec_0.Location = New System.Drawing.Point(137, 90)
        Me.TRec_0.MaxLength = 0
        Me.TRec_0.Name = "TRec_0"
        Me.TRec_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRec_0.Size = New System.Drawing.Size(49, 20)
        Me.TRec_0.TabIndex = 73
        '
        'LRecNominal
        '
        Me.LRecNominal.BackColor = System.Drawing.SystemColors.Control
        Me.LRecNominal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRecNominal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRecNominal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LRecNominal.Location = New System.Drawing.Point(136, 172)
        Me.LRecNominal.Name = "LRecNominal"
        Me.LRecNominal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRecNominal.Size = New System.Drawing.Size(49, 21)
        Me.LRecNominal.TabIndex = 87
        Me.LRecNominal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_43
        '
        Me.l_m_43.AutoSize = True
        Me.l_m_43.BackColor = System.Drawing.Color.Transparent
        Me.l_m_43.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_43.Location = New System.Drawing.Point(8, 176)
        Me.l_m_43.Name = "l_m_43"
        Me.l_m_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_43.Size = New System.Drawing.Size(114, 13)
        Me.l_m_43.TabIndex = 86
        Me.l_m_43.Text = "Recubrimiento nominal"
        Me.ToolTip1.SetToolTip(Me.l_m_43, "Es el valor que se debe reflejar en planos y definir los separadores")
        '
        'l_m_42
        '
        Me.l_m_42.AutoSize = True
        Me.l_m_42.BackColor = System.Drawing.Color.Transparent
        Me.l_m_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_42.Location = New System.Drawing.Point(184, 176)
        Me.l_m_42.Name = "l_m_42"
        Me.l_m_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_42.Size = New System.Drawing.Size(23, 13)
        Me.l_m_42.TabIndex = 85
        Me.l_m_42.Text = "mm"
        '
        'l_m_41
        '
        Me.l_m_41.AutoSize = True
        Me.l_m_41.BackColor = System.Drawing.Color.Transparent
        Me.l_m_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_41.Location = New System.Drawing.Point(184, 152)
        Me.l_m_41.Name = "l_m_41"
        Me.l_m_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_41.Size = New System.Drawing.Size(23, 13)
        Me.l_m_41.TabIndex = 84
        Me.l_m_41.Text = "mm"
        '
        'l_m_40
        '
        Me.l_m_40.AutoSize = True
        Me.l_m_40.BackColor = System.Drawing.Color.Transparent
        Me.l_m_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_40.Location = New System.Drawing.Point(8, 152)
        Me.l_m_40.Name = "l_m_40"
        Me.l_m_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_40.Size = New System.Drawing.Size(109, 13)
        Me.l_m_40.TabIndex = 83
        Me.l_m_40.Text = "Margen recubrimiento"
        '
        'LMensa
        '
        Me.LMensa.BackColor = System.Drawing.SystemColors.Control
        Me.LMensa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMensa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMensa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LMensa.Location = New System.Drawing.Point(8, 116)
        Me.LMensa.Name = "LMensa"
        Me.LMensa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMensa.Size = New System.Drawing.Size(212, 29)
        Me.LMensa.TabIndex = 79
        '
        'l_m_39
        '
        Me.l_m_39.AutoSize = True
        Me.l_m_39.BackColor = System.Drawing.Color.Transparent
        Me.l_m_39.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_39.Location = New System.Drawing.Point(9, 94)
        Me.l_m_39.Name = "l_m_39"
        Me.l_m_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_39.Size = New System.Drawing.Size(112, 13)
        Me.l_m_39.TabIndex = 76
        Me.l_m_39.Text = "Recubrimiento mínimo"
        Me.ToolTip1.SetToolTip(Me.l_m_39, "Es el valor que se debe garantizar en cualquier punto del elemento y que es objet" & _
                "o de control, de acuerdo con EHE-08 art.95º")
        '
        'l_m_38
        '
        Me.l_m_38.AutoSize = True
        Me.l_m_38.BackColor = System.Drawing.Color.Transparent
        Me.l_m_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_38.Location = New System.Drawing.Point(185, 94)
        Me.l_m_38.Name = "l_m_38"
        Me.l_m_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_38.Size = New System.Drawing.Size(23, 13)
        Me.l_m_38.TabIndex = 75
        Me.l_m_38.Text = "mm"
        '
        'TabHormigon
        '
        Me.TabHormigon.Controls.Add(Me.GroupBox3)
        Me.TabHormigon.Location = New System.Drawing.Point(4, 22)
        Me.TabHormigon.Name = "TabHormigon"
        Me.TabHormigon.Size = New System.Drawing.Size(619, 370)
        Me.TabHormigon.TabIndex = 3
        Me.TabHormigon.Text = "Otras características del hormigón"
        Me.TabHormigon.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.LFctdAccidental)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.TDensidad)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.TAlfacc)
        Me.GroupBox3.Controls.Add(Me.TAlfact)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.LEpsilonco)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.LEpsiloncu)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.LFcm)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.LFctd)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.LFctm)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.l_m_36)
        Me.GroupBox3.Controls.Add(Me.LFctk)
        Me.GroupBox3.Controls.Add(Me.l_m_37)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(613, 304)
        Me.GroupBox3.TabIndex = 77
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Características del hormigón (EHE08 Art. 39)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(414, 85)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(57, 13)
        Me.Label36.TabIndex = 110
        Me.Label36.Text = "fctd accid."
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFctdAccidental
        '
        Me.LFctdAccidental.BackColor = System.Drawing.SystemColors.Control
        Me.LFctdAccidental.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctdAccidental.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctdAccidental.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFctdAccidental.Location = New System.Drawing.Point(483, 84)
        Me.LFctdAccidental.Name = "LFctdAccidental"
        Me.LFctdAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFctdAccidental.Size = New System.Drawing.Size(72, 17)
        Me.LFctdAccidental.TabIndex = 108
        Me.LFctdAccidental.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(559, 84)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "N/mm²"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(557, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 107
        Me.Label30.Text = "kN/m³"
        '
        'TDensidad
        '
        Me.TDensidad.AcceptsReturn = True
        Me.TDensidad.BackColor = System.Drawing.Color.White
        Me.TDensidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDensidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDensidad.Enabled = False
        Me.TDensidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDensidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDensidad.Location = New System.Drawing.Point(503, 19)
        Me.TDensidad.MaxLength = 0
        Me.TDensidad.Name = "TDensidad"
        Me.TDensidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDensidad.Size = New System.Drawing.Size(52, 20)
        Me.TDensidad.TabIndex = 106
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(405, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(98, 13)
        Me.Label29.TabIndex = 105
        Me.Label29.Text = "Densidad (Art.10.2)"
        '
        'TAlfacc
        '
        Me.TAlfacc.AcceptsReturn = True
        Me.TAlfacc.BackColor = System.Drawing.Color.White
        Me.TAlfacc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAlfacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAlfacc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAlfacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAlfacc.Location = New System.Drawing.Point(268, 19)
        Me.TAlfacc.MaxLength = 0
        Me.TAlfacc.Name = "TAlfacc"
        Me.TAlfacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAlfacc.Size = New System.Drawing.Size(29, 20)
        Me.TAlfacc.TabIndex = 71
        '
        'TAlfact
        '
        Me.TAlfact.AcceptsReturn = True
        Me.TAlfact.BackColor = System.Drawing.Color.White
        Me.TAlfact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAlfact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAlfact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAlfact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAlfact.Location = New System.Drawing.Point(332, 19)
        Me.TAlfact.MaxLength = 0
        Me.TAlfact.Name = "TAlfact"
        Me.TAlfact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAlfact.Size = New System.Drawing.Size(29, 20)
        Me.TAlfact.TabIndex = 69
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(306, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(23, 13)
        Me.Label25.TabIndex = 68
        Me.Label25.Text = "αct"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(236, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(26, 13)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "αcc"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.LLambda)
        Me.GroupBox5.Controls.Add(Me.LMu)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Location = New System.Drawing.Point(409, 228)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 64)
        Me.GroupBox5.TabIndex = 104
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Diagrama rectangular (EHE08 39.5)"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(5, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(68, 17)
        Me.Label26.TabIndex = 104
        Me.Label26.Text = "η"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LLambda
        '
        Me.LLambda.BackColor = System.Drawing.SystemColors.Control
        Me.LLambda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLambda.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLambda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLambda.Location = New System.Drawing.Point(90, 22)
        Me.LLambda.Name = "LLambda"
        Me.LLambda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLambda.Size = New System.Drawing.Size(72, 17)
        Me.LLambda.TabIndex = 103
        Me.LLambda.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LMu
        '
        Me.LMu.BackColor = System.Drawing.SystemColors.Control
        Me.LMu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMu.Location = New System.Drawing.Point(90, 41)
        Me.LMu.Name = "LMu"
        Me.LMu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMu.Size = New System.Drawing.Size(72, 17)
        Me.LMu.TabIndex = 105
        Me.LMu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(5, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(68, 17)
        Me.Label24.TabIndex = 102
        Me.Label24.Text = "λ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(365, 271)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(18, 13)
        Me.Label23.TabIndex = 103
        Me.Label23.Text = "‰"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(365, 250)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "‰"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(9, 250)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(274, 17)
        Me.Label17.TabIndex = 100
        Me.Label17.Text = "Deformación de rotura a compresión simple  εco"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEpsilonco
        '
        Me.LEpsilonco.BackColor = System.Drawing.SystemColors.Control
        Me.LEpsilonco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEpsilonco.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEpsilonco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEpsilonco.Location = New System.Drawing.Point(289, 250)
        Me.LEpsilonco.Name = "LEpsilonco"
        Me.LEpsilonco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEpsilonco.Size = New System.Drawing.Size(72, 17)
        Me.LEpsilonco.TabIndex = 101
        Me.LEpsilonco.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(6, 271)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(277, 17)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Deformación última  εcu"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEpsiloncu
        '
        Me.LEpsiloncu.BackColor = System.Drawing.SystemColors.Control
        Me.LEpsiloncu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEpsiloncu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEpsiloncu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEpsiloncu.Location = New System.Drawing.Point(289, 270)
        Me.LEpsiloncu.Name = "LEpsiloncu"
        Me.LEpsiloncu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEpsiloncu.Size = New System.Drawing.Size(72, 17)
        Me.LEpsiloncu.TabIndex = 99
        Me.LEpsiloncu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.LEcTon)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.LEc)
        Me.GroupBox4.Controls.Add(Me.LEcKN)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.LEcmton)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.LEcm)
        Me.GroupBox4.Controls.Add(Me.LEcmKN)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 124)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(601, 98)
        Me.GroupBox4.TabIndex = 97
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Módulo de deformación del hormigón a 28 días  (Ec)"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(6, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(271, 17)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Para acciones instantáneas Ec28"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEcTon
        '
        Me.LEcTon.BackColor = System.Drawing.SystemColors.Control
        Me.LEcTon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcTon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcTon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEcTon.Location = New System.Drawing.Point(408, 78)
        Me.LEcTon.Name = "LEcTon"
        Me.LEcTon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEcTon.Size = New System.Drawing.Size(93, 17)
        Me.LEcTon.TabIndex = 103
        Me.LEcTon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(359, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "N/mm²"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(507, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "t/m²"
        '
        'LEc
        '
        Me.LEc.BackColor = System.Drawing.SystemColors.Control
        Me.LEc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEc.Location = New System.Drawing.Point(283, 61)
        Me.LEc.Name = "LEc"
        Me.LEc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEc.Size = New System.Drawing.Size(72, 17)
        Me.LEc.TabIndex = 99
        Me.LEc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEcKN
        '
        Me.LEcKN.BackColor = System.Drawing.SystemColors.Control
        Me.LEcKN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcKN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcKN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEcKN.Location = New System.Drawing.Point(408, 61)
        Me.LEcKN.Name = "LEcKN"
        Me.LEcKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEcKN.Size = New System.Drawing.Size(93, 17)
        Me.LEcKN.TabIndex = 101
        Me.LEcKN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(507, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 102
        Me.Label22.Text = "KN/m²"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(38, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(236, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "(Sólo válido para tensiones de servicio < 0.4·fck)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(6, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(271, 17)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "Módulo de deformación longitudinal Ecm28"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEcmton
        '
        Me.LEcmton.BackColor = System.Drawing.SystemColors.Control
        Me.LEcmton.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcmton.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcmton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEcmton.Location = New System.Drawing.Point(408, 33)
        Me.LEcmton.Name = "LEcmton"
        Me.LEcmton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEcmton.Size = New System.Drawing.Size(93, 17)
        Me.LEcmton.TabIndex = 95
        Me.LEcmton.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(359, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "N/mm²"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(507, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "t/m²"
        '
        'LEcm
        '
        Me.LEcm.BackColor = System.Drawing.SystemColors.Control
        Me.LEcm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEcm.Location = New System.Drawing.Point(283, 16)
        Me.LEcm.Name = "LEcm"
        Me.LEcm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEcm.Size = New System.Drawing.Size(72, 17)
        Me.LEcm.TabIndex = 91
        Me.LEcm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEcmKN
        '
        Me.LEcmKN.BackColor = System.Drawing.SystemColors.Control
        Me.LEcmKN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcmKN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcmKN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEcmKN.Location = New System.Drawing.Point(408, 16)
        Me.LEcmKN.Name = "LEcmKN"
        Me.LEcmKN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEcmKN.Size = New System.Drawing.Size(93, 17)
        Me.LEcmKN.TabIndex = 93
        Me.LEcmKN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(507, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "KN/m²"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(411, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "(EHE08 Anejo 9)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(6, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(277, 17)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Resistencia media a compresión   fcm=fck+8"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFcm
        '
        Me.LFcm.BackColor = System.Drawing.SystemColors.Control
        Me.LFcm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFcm.Location = New System.Drawing.Point(289, 104)
        Me.LFcm.Name = "LFcm"
        Me.LFcm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcm.Size = New System.Drawing.Size(72, 17)
        Me.LFcm.TabIndex = 87
        Me.LFcm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(365, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "N/mm²"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(277, 17)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Resistencia de cálculo a tracción. fctd"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFctd
        '
        Me.LFctd.BackColor = System.Drawing.SystemColors.Control
        Me.LFctd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFctd.Location = New System.Drawing.Point(289, 84)
        Me.LFctd.Name = "LFctd"
        Me.LFctd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFctd.Size = New System.Drawing.Size(72, 17)
        Me.LFctd.TabIndex = 84
        Me.LFctd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(365, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "N/mm²"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(9, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(274, 17)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Resistencia media tracción. fct,m"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFctm
        '
        Me.LFctm.BackColor = System.Drawing.SystemColors.Control
        Me.LFctm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFctm.Location = New System.Drawing.Point(289, 44)
        Me.LFctm.Name = "LFctm"
        Me.LFctm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFctm.Size = New System.Drawing.Size(72, 17)
        Me.LFctm.TabIndex = 81
        Me.LFctm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(365, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "N/mm²"
        '
        'l_m_36
        '
        Me.l_m_36.BackColor = System.Drawing.Color.Transparent
        Me.l_m_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_36.Location = New System.Drawing.Point(6, 65)
        Me.l_m_36.Name = "l_m_36"
        Me.l_m_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_36.Size = New System.Drawing.Size(277, 17)
        Me.l_m_36.TabIndex = 76
        Me.l_m_36.Text = "Resistencia característica inferior tracción. fct,k"
        Me.l_m_36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFctk
        '
        Me.LFctk.BackColor = System.Drawing.SystemColors.Control
        Me.LFctk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctk.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFctk.Location = New System.Drawing.Point(289, 64)
        Me.LFctk.Name = "LFctk"
        Me.LFctk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFctk.Size = New System.Drawing.Size(72, 17)
        Me.LFctk.TabIndex = 78
        Me.LFctk.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_37
        '
        Me.l_m_37.AutoSize = True
        Me.l_m_37.BackColor = System.Drawing.Color.Transparent
        Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_37.Location = New System.Drawing.Point(365, 64)
        Me.l_m_37.Name = "l_m_37"
        Me.l_m_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_37.Size = New System.Drawing.Size(39, 13)
        Me.l_m_37.TabIndex = 79
        Me.l_m_37.Text = "N/mm²"
        '
        'TabDiagrama
        '
        Me.TabDiagrama.Controls.Add(Me.GrDiagramaAcero)
        Me.TabDiagrama.Controls.Add(Me.GrDiagrama)
        Me.TabDiagrama.Location = New System.Drawing.Point(4, 22)
        Me.TabDiagrama.Name = "TabDiagrama"
        Me.TabDiagrama.Size = New System.Drawing.Size(619, 370)
        Me.TabDiagrama.TabIndex = 4
        Me.TabDiagrama.Text = "Diagrama"
        Me.TabDiagrama.UseVisualStyleBackColor = True
        '
        'GrDiagramaAcero
        '
        Me.GrDiagramaAcero.Controls.Add(Me.Label59)
        Me.GrDiagramaAcero.Controls.Add(Me.Label58)
        Me.GrDiagramaAcero.Controls.Add(Me.Temax)
        Me.GrDiagramaAcero.Controls.Add(Me.Label54)
        Me.GrDiagramaAcero.Controls.Add(Me.Label55)
        Me.GrDiagramaAcero.Controls.Add(Me.Label56)
        Me.GrDiagramaAcero.Controls.Add(Me.Label57)
        Me.GrDiagramaAcero.Controls.Add(Me.RaDiagramaAceroRigidoPlastico)
        Me.GrDiagramaAcero.Controls.Add(Me.RaDiagramaAceroElastoplastico)
        Me.GrDiagramaAcero.Controls.Add(Me.t_Es_Nmm2)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_25)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_20)
        Me.GrDiagramaAcero.Controls.Add(Me.Label43)
        Me.GrDiagramaAcero.Controls.Add(Me.l_eyAccidental)
        Me.GrDiagramaAcero.Controls.Add(Me.Label47)
        Me.GrDiagramaAcero.Controls.Add(Me.Label51)
        Me.GrDiagramaAcero.Controls.Add(Me.l_ey)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_11)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_27)
        Me.GrDiagramaAcero.Location = New System.Drawing.Point(276, 8)
        Me.GrDiagramaAcero.Name = "GrDiagramaAcero"
        Me.GrDiagramaAcero.Size = New System.Drawing.Size(328, 292)
        Me.GrDiagramaAcero.TabIndex = 1
        Me.GrDiagramaAcero.TabStop = False
        Me.GrDiagramaAcero.Text = "Diagrama tensión-deformación del acero pasivo"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(230, 165)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(15, 13)
        Me.Label59.TabIndex = 106
        Me.Label59.Text = "‰"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(230, 143)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(15, 13)
        Me.Label58.TabIndex = 105
        Me.Label58.Text = "‰"
        '
        'Temax
        '
        Me.Temax.AcceptsReturn = True
        Me.Temax.BackColor = System.Drawing.Color.White
        Me.Temax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Temax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Temax.Location = New System.Drawing.Point(152, 224)
        Me.Temax.MaxLength = 0
        Me.Temax.Name = "Temax"
        Me.Temax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Temax.Size = New System.Drawing.Size(72, 20)
        Me.Temax.TabIndex = 103
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(76, 232)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(26, 13)
        Me.Label54.TabIndex = 104
        Me.Label54.Text = "max"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(230, 228)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(15, 13)
        Me.Label55.TabIndex = 102
        Me.Label55.Text = "%"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(6, 206)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(141, 13)
        Me.Label56.TabIndex = 100
        Me.Label56.Text = "Deformación rotura tracción:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Symbol", 15.0!)
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label57.Location = New System.Drawing.Point(64, 219)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(19, 24)
        Me.Label57.TabIndex = 101
        Me.Label57.Text = "e"
        '
        'RaDiagramaAceroRigidoPlastico
        '
        Me.RaDiagramaAceroRigidoPlastico.AutoSize = True
        Me.RaDiagramaAceroRigidoPlastico.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RaDiagramaAceroRigidoPlastico.Location = New System.Drawing.Point(49, 56)
        Me.RaDiagramaAceroRigidoPlastico.Name = "RaDiagramaAceroRigidoPlastico"
        Me.RaDiagramaAceroRigidoPlastico.Size = New System.Drawing.Size(96, 17)
        Me.RaDiagramaAceroRigidoPlastico.TabIndex = 99
        Me.RaDiagramaAceroRigidoPlastico.Text = "Rígido plástico"
        Me.RaDiagramaAceroRigidoPlastico.UseVisualStyleBackColor = True
        '
        'RaDiagramaAceroElastoplastico
        '
        Me.RaDiagramaAceroElastoplastico.AutoSize = True
        Me.RaDiagramaAceroElastoplastico.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RaDiagramaAceroElastoplastico.Location = New System.Drawing.Point(49, 33)
        Me.RaDiagramaAceroElastoplastico.Name = "RaDiagramaAceroElastoplastico"
        Me.RaDiagramaAceroElastoplastico.Size = New System.Drawing.Size(128, 17)
        Me.RaDiagramaAceroElastoplastico.TabIndex = 98
        Me.RaDiagramaAceroElastoplastico.Text = "Bilineal, elastoplástico"
        Me.RaDiagramaAceroElastoplastico.UseVisualStyleBackColor = True
        '
        't_Es_Nmm2
        '
        Me.t_Es_Nmm2.AcceptsReturn = True
        Me.t_Es_Nmm2.BackColor = System.Drawing.Color.White
        Me.t_Es_Nmm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Es_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_Es_Nmm2.Enabled = False
        Me.t_Es_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_Es_Nmm2.Location = New System.Drawing.Point(152, 86)
        Me.t_Es_Nmm2.MaxLength = 0
        Me.t_Es_Nmm2.Name = "t_Es_Nmm2"
        Me.t_Es_Nmm2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_Es_Nmm2.Size = New System.Drawing.Size(72, 20)
        Me.t_Es_Nmm2.TabIndex = 96
        '
        'l_m_25
        '
        Me.l_m_25.AutoSize = True
        Me.l_m_25.BackColor = System.Drawing.Color.Transparent
        Me.l_m_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_25.Location = New System.Drawing.Point(6, 88)
        Me.l_m_25.Name = "l_m_25"
        Me.l_m_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_25.Size = New System.Drawing.Size(140, 13)
        Me.l_m_25.TabIndex = 95
        Me.l_m_25.Text = "Módulo de elasticidad.     Es"
        Me.l_m_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'l_m_20
        '
        Me.l_m_20.AutoSize = True
        Me.l_m_20.BackColor = System.Drawing.Color.Transparent
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Location = New System.Drawing.Point(230, 88)
        Me.l_m_20.Name = "l_m_20"
        Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_20.Size = New System.Drawing.Size(39, 13)
        Me.l_m_20.TabIndex = 97
        Me.l_m_20.Text = "N/mm²"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(77, 167)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(64, 13)
        Me.Label43.TabIndex = 92
        Me.Label43.Text = "y accidental"
        '
        'l_eyAccidental
        '
        Me.l_eyAccidental.BackColor = System.Drawing.SystemColors.Control
        Me.l_eyAccidental.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_eyAccidental.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_eyAccidental.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_eyAccidental.Location = New System.Drawing.Point(152, 164)
        Me.l_eyAccidental.Name = "l_eyAccidental"
        Me.l_eyAccidental.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_eyAccidental.Size = New System.Drawing.Size(72, 17)
        Me.l_eyAccidental.TabIndex = 93
        Me.l_eyAccidental.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Symbol", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(64, 156)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(19, 24)
        Me.Label47.TabIndex = 94
        Me.Label47.Text = "e"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label51.Location = New System.Drawing.Point(77, 143)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(69, 13)
        Me.Label51.TabIndex = 89
        Me.Label51.Text = "y pers./trans."
        '
        'l_ey
        '
        Me.l_ey.BackColor = System.Drawing.SystemColors.Control
        Me.l_ey.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_ey.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_ey.Location = New System.Drawing.Point(152, 140)
        Me.l_ey.Name = "l_ey"
        Me.l_ey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ey.Size = New System.Drawing.Size(72, 17)
        Me.l_ey.TabIndex = 90
        Me.l_ey.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.Color.Transparent
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(6, 119)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(156, 13)
        Me.l_m_11.TabIndex = 88
        Me.l_m_11.Text = "Deformación elástica del acero:"
        Me.l_m_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_27
        '
        Me.l_m_27.AutoSize = True
        Me.l_m_27.BackColor = System.Drawing.Color.Transparent
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.Font = New System.Drawing.Font("Symbol", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Location = New System.Drawing.Point(64, 132)
        Me.l_m_27.Name = "l_m_27"
        Me.l_m_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_27.Size = New System.Drawing.Size(19, 24)
        Me.l_m_27.TabIndex = 91
        Me.l_m_27.Text = "e"
        '
        'GrDiagrama
        '
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaEHE98Parabola)
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaEHE98Rectangular)
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaEHE08Parabola)
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaEHE08Rectangular)
        Me.GrDiagrama.Location = New System.Drawing.Point(8, 8)
        Me.GrDiagrama.Name = "GrDiagrama"
        Me.GrDiagrama.Size = New System.Drawing.Size(262, 157)
        Me.GrDiagrama.TabIndex = 0
        Me.GrDiagrama.TabStop = False
        Me.GrDiagrama.Text = "Diagrama tensión-deformación del hormigón"
        '
        'RaDiagramaEHE98Parabola
        '
        Me.RaDiagramaEHE98Parabola.AutoSize = True
        Me.RaDiagramaEHE98Parabola.Location = New System.Drawing.Point(17, 110)
        Me.RaDiagramaEHE98Parabola.Name = "RaDiagramaEHE98Parabola"
        Me.RaDiagramaEHE98Parabola.Size = New System.Drawing.Size(210, 17)
        Me.RaDiagramaEHE98Parabola.TabIndex = 4
        Me.RaDiagramaEHE98Parabola.TabStop = True
        Me.RaDiagramaEHE98Parabola.Text = "EHE98 - Diagrama parábola rectángulo"
        Me.RaDiagramaEHE98Parabola.UseVisualStyleBackColor = True
        '
        'RaDiagramaEHE98Rectangular
        '
        Me.RaDiagramaEHE98Rectangular.AutoSize = True
        Me.RaDiagramaEHE98Rectangular.Location = New System.Drawing.Point(17, 84)
        Me.RaDiagramaEHE98Rectangular.Name = "RaDiagramaEHE98Rectangular"
        Me.RaDiagramaEHE98Rectangular.Size = New System.Drawing.Size(169, 17)
        Me.RaDiagramaEHE98Rectangular.TabIndex = 3
        Me.RaDiagramaEHE98Rectangular.TabStop = True
        Me.RaDiagramaEHE98Rectangular.Text = "EHE98 - Diagrama rectangular"
        Me.RaDiagramaEHE98Rectangular.UseVisualStyleBackColor = True
        '
        'RaDiagramaEHE08Parabola
        '
        Me.RaDiagramaEHE08Parabola.AutoSize = True
        Me.RaDiagramaEHE08Parabola.Location = New System.Drawing.Point(17, 60)
        Me.RaDiagramaEHE08Parabola.Name = "RaDiagramaEHE08Parabola"
        Me.RaDiagramaEHE08Parabola.Size = New System.Drawing.Size(210, 17)
        Me.RaDiagramaEHE08Parabola.TabIndex = 2
        Me.RaDiagramaEHE08Parabola.TabStop = True
        Me.RaDiagramaEHE08Parabola.Text = "EHE08 - Diagrama parábola rectángulo"
        Me.RaDiagramaEHE08Parabola.UseVisualStyleBackColor = True
        '
        'RaDiagramaEHE08Rectangular
        '
        Me.RaDiagramaEHE08Rectangular.AutoSize = True
        Me.RaDiagramaEHE08Rectangular.Location = New System.Drawing.Point(17, 37)
        Me.RaDiagramaEHE08Rectangular.Name = "RaDiagramaEHE08Rectangular"
        Me.RaDiagramaEHE08Rectangular.Size = New System.Drawing.Size(169, 17)
        Me.RaDiagramaEHE08Rectangular.TabIndex = 1
        Me.RaDiagramaEHE08Rectangular.TabStop = True
        Me.RaDiagramaEHE08Rectangular.Text = "EHE08 - Diagrama rectangular"
        Me.RaDiagramaEHE08Rectangular.UseVisualStyleBackColor = True
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(3, 427)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(808, 36)
        Me.LInfo.TabIndex = 132
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.TSB_Opciones, Me.ToolStripSeparator1, Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(820, 25)
        Me.ToolStrip1.TabIndex = 133
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpcionesPermitirModificarCoeficientesMenuItem})
        Me.TSB_Opciones.Image = CType(resources.GetObject("TSB_Opciones.Image"), System.Drawing.Image)
        Me.TSB_Opciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Opciones.Name = "TSB_Opciones"
        Me.TSB_Opciones.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Opciones.Text = "Opciones"
        '
        'OpcionesPermitirModificarCoeficientesMenuItem
        '
        Me.OpcionesPermitirModificarCoeficientesMenuItem.CheckOnClick = True
        Me.OpcionesPermitirModificarCoeficientesMenuItem.Name = "OpcionesPermitirModificarCoeficientesMenuItem"
        Me.OpcionesPermitirModificarCoeficientesMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.OpcionesPermitirModificarCoeficientesMenuItem.Text = "Modificar coeficientes parciales de seguridad"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'l_e
        '
        Me.l_e.AutoSize = True
        Me.l_e.BackColor = System.Drawing.Color.Transparent
        Me.l_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_e.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_e.Location = New System.Drawing.Point(12, 68)
        Me.l_e.Name = "l_e"
        Me.l_e.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_e.Size = New System.Drawing.Size(14, 13)
        Me.l_e.TabIndex = 3
        Me.l_e.Text = "E"
        Me.ToolTip1.SetToolTip(Me.l_e, "Módulo de elasticidad")
        '
        'l_mu
        '
        Me.l_mu.AutoSize = True
        Me.l_mu.BackColor = System.Drawing.Color.Transparent
        Me.l_mu.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_mu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_mu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_mu.Location = New System.Drawing.Point(12, 160)
        Me.l_mu.Name = "l_mu"
        Me.l_mu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_mu.Size = New System.Drawing.Size(13, 13)
        Me.l_mu.TabIndex = 13
        Me.l_mu.Text = "μ"
        Me.ToolTip1.SetToolTip(Me.l_mu, "Módulo de Poisson")
        '
        'l_ro
        '
        Me.l_ro.AutoSize = True
        Me.l_ro.BackColor = System.Drawing.Color.Transparent
        Me.l_ro.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_ro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_ro.Location = New System.Drawing.Point(12, 114)
        Me.l_ro.Name = "l_ro"
        Me.l_ro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ro.Size = New System.Drawing.Size(13, 13)
        Me.l_ro.TabIndex = 8
        Me.l_ro.Text = "ρ"
        Me.ToolTip1.SetToolTip(Me.l_ro, "Densidad (EHE08, art. 10.2)")
        '
        'L_G
        '
        Me.L_G.AutoSize = True
        Me.L_G.BackColor = System.Drawing.Color.Transparent
        Me.L_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_G.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_G.Location = New System.Drawing.Point(12, 216)
        Me.L_G.Name = "L_G"
        Me.L_G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_G.Size = New System.Drawing.Size(15, 13)
        Me.L_G.TabIndex = 18
        Me.L_G.Tag = "Thermic coef."
        Me.L_G.Text = "G"
        Me.ToolTip1.SetToolTip(Me.L_G, "Módulo de elasticidad transversal")
        '
        'l_alfa
        '
        Me.l_alfa.AutoSize = True
        Me.l_alfa.BackColor = System.Drawing.Color.Transparent
        Me.l_alfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_alfa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_alfa.Location = New System.Drawing.Point(12, 186)
        Me.l_alfa.Name = "l_alfa"
        Me.l_alfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alfa.Size = New System.Drawing.Size(14, 13)
        Me.l_alfa.TabIndex = 15
        Me.l_alfa.Tag = "Thermic coef."
        Me.l_alfa.Text = "α"
        Me.ToolTip1.SetToolTip(Me.l_alfa, "Coef.dilatación termica")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Tag = ""
        Me.Label39.Text = "j2φ"
        Me.ToolTip1.SetToolTip(Me.Label39, "Para acciones tipo (2), inicialmente nulas, con variación afín al coeficiente de " & _
                "fluencia del hormigón. Sólo en estrcuturas hiperestáticas.")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 34)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Tag = ""
        Me.Label40.Text = "j1φ"
        Me.ToolTip1.SetToolTip(Me.Label40, "Para acciones tipo (1), de valor constante en todo el intervalo de carga")
        '
        'LColor
        '
        Me.LColor.BackColor = System.Drawing.Color.LightGray
        Me.LColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LColor.Location = New System.Drawing.Point(52, 356)
        Me.LColor.Name = "LColor"
        Me.LColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColor.Size = New System.Drawing.Size(79, 21)
        Me.LColor.TabIndex = 26
        Me.LColor.Tag = "Color"
        Me.ToolTip1.SetToolTip(Me.LColor, "Color")
        '
        'GrPropiedadesMecanicas
        '
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TId)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.Label60)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TG_Nmm2)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.Label38)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LColor)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.l_m_13)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.GroupBox6)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TRo_kgm3)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LRoKgm3)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TE_Nmm2)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.BNombre)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TNombre)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.l_e)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.l_mu)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.l_ro)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.Label33)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.ChGNulo)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.L_G)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TG)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TE)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TRo)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TMu)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TTerm)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LEUds)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LRoUds)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.Label37)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LGUds)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.ll_e)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.l_alfa)
        Me.GrPropiedadesMecanicas.Location = New System.Drawing.Point(6, 32)
        Me.GrPropiedadesMecanicas.Name = "GrPropiedadesMecanicas"
        Me.GrPropiedadesMecanicas.Size = New System.Drawing.Size(181, 396)
        Me.GrPropiedadesMecanicas.TabIndex = 1
        Me.GrPropiedadesMecanicas.TabStop = False
        Me.GrPropiedadesMecanicas.Text = "Características mecánicas"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.White
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(52, 17)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(79, 20)
        Me.TId.TabIndex = 28
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(12, 20)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(16, 13)
        Me.Label60.TabIndex = 27
        Me.Label60.Tag = "Name"
        Me.Label60.Text = "Id"
        '
        'TG_Nmm2
        '
        Me.TG_Nmm2.AcceptsReturn = True
        Me.TG_Nmm2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TG_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TG_Nmm2.Enabled = False
        Me.TG_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG_Nmm2.Location = New System.Drawing.Point(52, 211)
        Me.TG_Nmm2.MaxLength = 0
        Me.TG_Nmm2.Name = "TG_Nmm2"
        Me.TG_Nmm2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TG_Nmm2.Size = New System.Drawing.Size(79, 20)
        Me.TG_Nmm2.TabIndex = 19
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(133, 215)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(39, 13)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "N/mm²"
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.l_m_13.Location = New System.Drawing.Point(8, 357)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(31, 13)
        Me.l_m_13.TabIndex = 25
        Me.l_m_13.Text = "Color"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TJ2)
        Me.GroupBox6.Controls.Add(Me.TJ1)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(169, 79)
        Me.GroupBox6.TabIndex = 24
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Constantes análisis diferido secciones mixtas"
        '
        'TJ2
        '
        Me.TJ2.AcceptsReturn = True
        Me.TJ2.BackColor = System.Drawing.Color.White
        Me.TJ2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TJ2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TJ2.Location = New System.Drawing.Point(46, 52)
        Me.TJ2.MaxLength = 0
        Me.TJ2.Name = "TJ2"
        Me.TJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TJ2.Size = New System.Drawing.Size(79, 20)
        Me.TJ2.TabIndex = 3
        '
        'TJ1
        '
        Me.TJ1.AcceptsReturn = True
        Me.TJ1.BackColor = System.Drawing.Color.White
        Me.TJ1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TJ1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TJ1.Location = New System.Drawing.Point(46, 31)
        Me.TJ1.MaxLength = 0
        Me.TJ1.Name = "TJ1"
        Me.TJ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TJ1.Size = New System.Drawing.Size(79, 20)
        Me.TJ1.TabIndex = 1
        '
        'TRo_kgm3
        '
        Me.TRo_kgm3.AcceptsReturn = True
        Me.TRo_kgm3.BackColor = System.Drawing.Color.White
        Me.TRo_kgm3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRo_kgm3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRo_kgm3.Location = New System.Drawing.Point(52, 111)
        Me.TRo_kgm3.MaxLength = 0
        Me.TRo_kgm3.Name = "TRo_kgm3"
        Me.TRo_kgm3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRo_kgm3.Size = New System.Drawing.Size(79, 20)
        Me.TRo_kgm3.TabIndex = 9
        '
        'LRoKgm3
        '
        Me.LRoKgm3.AutoSize = True
        Me.LRoKgm3.BackColor = System.Drawing.Color.Transparent
        Me.LRoKgm3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRoKgm3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRoKgm3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LRoKgm3.Location = New System.Drawing.Point(133, 114)
        Me.LRoKgm3.Name = "LRoKgm3"
        Me.LRoKgm3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRoKgm3.Size = New System.Drawing.Size(35, 13)
        Me.LRoKgm3.TabIndex = 10
        Me.LRoKgm3.Text = "kg/m³"
        '
        'TE_Nmm2
        '
        Me.TE_Nmm2.AcceptsReturn = True
        Me.TE_Nmm2.BackColor = System.Drawing.Color.White
        Me.TE_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TE_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TE_Nmm2.Location = New System.Drawing.Point(52, 65)
        Me.TE_Nmm2.MaxLength = 0
        Me.TE_Nmm2.Name = "TE_Nmm2"
        Me.TE_Nmm2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TE_Nmm2.Size = New System.Drawing.Size(79, 20)
        Me.TE_Nmm2.TabIndex = 4
        '
        'BNombre
        '
        Me.BNombre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BNombre.Location = New System.Drawing.Point(132, 39)
        Me.BNombre.Name = "BNombre"
        Me.BNombre.Size = New System.Drawing.Size(34, 20)
        Me.BNombre.TabIndex = 2
        Me.BNombre.TabStop = False
        Me.BNombre.Text = "..."
        Me.BNombre.UseVisualStyleBackColor = True
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.BackColor = System.Drawing.Color.White
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(52, 39)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(79, 20)
        Me.TNombre.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(8, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Tag = "Name"
        Me.Label33.Text = "Nombre"
        '
        'ChGNulo
        '
        Me.ChGNulo.AutoSize = True
        Me.ChGNulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChGNulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChGNulo.Location = New System.Drawing.Point(52, 253)
        Me.ChGNulo.Name = "ChGNulo"
        Me.ChGNulo.Size = New System.Drawing.Size(78, 17)
        Me.ChGNulo.TabIndex = 23
        Me.ChGNulo.Text = "Forzar G=0"
        Me.ChGNulo.UseVisualStyleBackColor = True
        '
        'TG
        '
        Me.TG.AcceptsReturn = True
        Me.TG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TG.Enabled = False
        Me.TG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG.Location = New System.Drawing.Point(52, 230)
        Me.TG.MaxLength = 0
        Me.TG.Name = "TG"
        Me.TG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TG.Size = New System.Drawing.Size(79, 20)
        Me.TG.TabIndex = 21
        '
        'TE
        '
        Me.TE.AcceptsReturn = True
        Me.TE.BackColor = System.Drawing.Color.White
        Me.TE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TE.Enabled = False
        Me.TE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TE.Location = New System.Drawing.Point(52, 84)
        Me.TE.MaxLength = 0
        Me.TE.Name = "TE"
        Me.TE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TE.Size = New System.Drawing.Size(79, 20)
        Me.TE.TabIndex = 6
        '
        'TRo
        '
        Me.TRo.AcceptsReturn = True
        Me.TRo.BackColor = System.Drawing.Color.White
        Me.TRo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRo.Enabled = False
        Me.TRo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRo.Location = New System.Drawing.Point(52, 130)
        Me.TRo.MaxLength = 0
        Me.TRo.Name = "TRo"
        Me.TRo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRo.Size = New System.Drawing.Size(79, 20)
        Me.TRo.TabIndex = 11
        '
        'TMu
        '
        Me.TMu.AcceptsReturn = True
        Me.TMu.BackColor = System.Drawing.Color.White
        Me.TMu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMu.Location = New System.Drawing.Point(52, 157)
        Me.TMu.MaxLength = 0
        Me.TMu.Name = "TMu"
        Me.TMu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMu.Size = New System.Drawing.Size(79, 20)
        Me.TMu.TabIndex = 14
        '
        'TTerm
        '
        Me.TTerm.AcceptsReturn = True
        Me.TTerm.BackColor = System.Drawing.Color.White
        Me.TTerm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerm.Location = New System.Drawing.Point(52, 183)
        Me.TTerm.MaxLength = 0
        Me.TTerm.Name = "TTerm"
        Me.TTerm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerm.Size = New System.Drawing.Size(79, 20)
        Me.TTerm.TabIndex = 16
        '
        'LEUds
        '
        Me.LEUds.AutoSize = True
        Me.LEUds.BackColor = System.Drawing.Color.Transparent
        Me.LEUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEUds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LEUds.Location = New System.Drawing.Point(133, 87)
        Me.LEUds.Name = "LEUds"
        Me.LEUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEUds.Size = New System.Drawing.Size(27, 13)
        Me.LEUds.TabIndex = 7
        Me.LEUds.Text = "F/L²"
        '
        'LRoUds
        '
        Me.LRoUds.AutoSize = True
        Me.LRoUds.BackColor = System.Drawing.Color.Transparent
        Me.LRoUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRoUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRoUds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LRoUds.Location = New System.Drawing.Point(133, 133)
        Me.LRoUds.Name = "LRoUds"
        Me.LRoUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRoUds.Size = New System.Drawing.Size(27, 13)
        Me.LRoUds.TabIndex = 12
        Me.LRoUds.Text = "F/L³"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(132, 185)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(28, 14)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "/ºC"
        '
        'LGUds
        '
        Me.LGUds.AutoSize = True
        Me.LGUds.BackColor = System.Drawing.Color.Transparent
        Me.LGUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGUds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LGUds.Location = New System.Drawing.Point(133, 234)
        Me.LGUds.Name = "LGUds"
        Me.LGUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGUds.Size = New System.Drawing.Size(27, 13)
        Me.LGUds.TabIndex = 22
        Me.LGUds.Text = "F/L²"
        '
        'll_e
        '
        Me.ll_e.AutoSize = True
        Me.ll_e.BackColor = System.Drawing.Color.Transparent
        Me.ll_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ll_e.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ll_e.Location = New System.Drawing.Point(133, 68)
        Me.ll_e.Name = "ll_e"
        Me.ll_e.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_e.Size = New System.Drawing.Size(39, 13)
        Me.ll_e.TabIndex = 5
        Me.ll_e.Text = "N/mm²"
        '
        'FHormigon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 463)
        Me.Controls.Add(Me.GrPropiedadesMecanicas)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FHormigon"
        Me.Text = "Hormigón"
        Me.TabC.ResumeLayout(False)
        Me.TabMaterial.ResumeLayout(False)
        Me.GrAceroPasivo.ResumeLayout(False)
        Me.GrAceroPasivo.PerformLayout()
        Me.GrMaterial.ResumeLayout(False)
        Me.GrMaterial.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.FrAmbiente.ResumeLayout(False)
        Me.FrAmbiente.PerformLayout()
        Me.FrArido.ResumeLayout(False)
        Me.FrArido.PerformLayout()
        Me.FrTipoHon.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.TabRecubrimientos.ResumeLayout(False)
        Me.GrVidaUtil.ResumeLayout(False)
        Me.GrVidaUtil.PerformLayout()
        Me.GrValores.ResumeLayout(False)
        Me.GrValores.PerformLayout()
        Me.FrRecub.ResumeLayout(False)
        Me.FrRecub.PerformLayout()
        Me.TabHormigon.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabDiagrama.ResumeLayout(False)
        Me.GrDiagramaAcero.ResumeLayout(False)
        Me.GrDiagramaAcero.PerformLayout()
        Me.GrDiagrama.ResumeLayout(False)
        Me.GrDiagrama.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrPropiedadesMecanicas.ResumeLayout(False)
        Me.GrPropiedadesMecanicas.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
