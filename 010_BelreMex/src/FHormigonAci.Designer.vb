Partial Class FHormigonAci
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FHormigonAci))
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Temax = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabMaterial = New System.Windows.Forms.TabPage()
        Me.GrResistenciasIniciales = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CoFciMax = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TEi_Nmm2 = New System.Windows.Forms.TextBox()
        Me.LLEi = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoFciMin = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrAceroActivo = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LAceroActivo = New System.Windows.Forms.Label()
        Me.CoFpy = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrAceroPasivo = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LAcero = New System.Windows.Forms.Label()
        Me.CoFyk = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LClaseGeneral = New System.Windows.Forms.Label()
        Me.GrMaterial = New System.Windows.Forms.GroupBox()
        Me.LL_fck = New System.Windows.Forms.Label()
        Me.ChHormigonadoVertical = New System.Windows.Forms.CheckBox()
        Me.LHormigon = New System.Windows.Forms.Label()
        Me.CoFc = New System.Windows.Forms.ComboBox()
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
        Me.TabRecubrimientos = New System.Windows.Forms.TabPage()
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
        Me.OTipoRecPref = New System.Windows.Forms.RadioButton()
        Me.OTipoRecGeneral = New System.Windows.Forms.RadioButton()
        Me.ChFijarRecubrimientoManualmente = New System.Windows.Forms.CheckBox()
        Me.TRec_0 = New System.Windows.Forms.TextBox()
        Me.LMensa = New System.Windows.Forms.Label()
        Me.l_m_39 = New System.Windows.Forms.Label()
        Me.l_m_38 = New System.Windows.Forms.Label()
        Me.TabHormigon = New System.Windows.Forms.TabPage()
        Me.ChEManual = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LLFormulaC = New System.Windows.Forms.Label()
        Me.LEcTon = New System.Windows.Forms.Label()
        Me.LFormulaC = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TDensidad = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LEpsilonco = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LFctm = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.l_m_36 = New System.Windows.Forms.Label()
        Me.LFctk = New System.Windows.Forms.Label()
        Me.l_m_37 = New System.Windows.Forms.Label()
        Me.LEpsiloncu = New System.Windows.Forms.Label()
        Me.LEc = New System.Windows.Forms.Label()
        Me.LEcKN = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabDiagrama = New System.Windows.Forms.TabPage()
        Me.GrDiagramaAcero = New System.Windows.Forms.GroupBox()
        Me.BAceroDefinirDiagrama = New System.Windows.Forms.Button()
        Me.RaDiagramaAceroDefinido = New System.Windows.Forms.RadioButton()
        Me.LDiagramaDefinido = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.RaDiagramaAceroRigidoPlastico = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaAceroElastoplastico = New System.Windows.Forms.RadioButton()
        Me.t_Es_Nmm2 = New System.Windows.Forms.TextBox()
        Me.l_m_25 = New System.Windows.Forms.Label()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.l_ey = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.GrDiagrama = New System.Windows.Forms.GroupBox()
        Me.RaDiagramaACI08Parabola = New System.Windows.Forms.RadioButton()
        Me.RaDiagramaACI08Rectangular = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LBeta1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TG_Nmm2 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LColor = New System.Windows.Forms.Label()
        Me.TJ2 = New System.Windows.Forms.TextBox()
        Me.TJ1 = New System.Windows.Forms.TextBox()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TRo_kgm3 = New System.Windows.Forms.TextBox()
        Me.TE_Nmm2 = New System.Windows.Forms.TextBox()
        Me.LRoKgm3 = New System.Windows.Forms.Label()
        Me.GrPropiedadesMecanicas = New System.Windows.Forms.GroupBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LId = New System.Windows.Forms.Label()
        Me.BNombre = New System.Windows.Forms.Button()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.l_e = New System.Windows.Forms.Label()
        Me.l_mu = New System.Windows.Forms.Label()
        Me.l_ro = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ChGNulo = New System.Windows.Forms.CheckBox()
        Me.L_G = New System.Windows.Forms.Label()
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
        Me.l_alfa = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabC.SuspendLayout
        Me.TabMaterial.SuspendLayout
        Me.GrResistenciasIniciales.SuspendLayout
        Me.GrAceroActivo.SuspendLayout
        Me.GrAceroPasivo.SuspendLayout
        Me.GrMaterial.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.FrAmbiente.SuspendLayout
        Me.FrArido.SuspendLayout
        Me.FrTipoHon.SuspendLayout
        Me.TabRecubrimientos.SuspendLayout
        Me.GrValores.SuspendLayout
        Me.FrRecub.SuspendLayout
        Me.TabHormigon.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.TabDiagrama.SuspendLayout
        Me.GrDiagramaAcero.SuspendLayout
        Me.GrDiagrama.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.GroupBox6.SuspendLayout
        Me.GrPropiedadesMecanicas.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label58.Name = "Label58"
        '
        'Temax
        '
        Me.Temax.AcceptsReturn = true
        Me.Temax.BackColor = System.Drawing.Color.White
        Me.Temax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Temax.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Temax, "Temax")
        Me.Temax.Name = "Temax"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label54.Name = "Label54"
        '
        'TabC
        '
        resources.ApplyResources(Me.TabC, "TabC")
        Me.TabC.Controls.Add(Me.TabMaterial)
        Me.TabC.Controls.Add(Me.TabRecubrimientos)
        Me.TabC.Controls.Add(Me.TabHormigon)
        Me.TabC.Controls.Add(Me.TabDiagrama)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        '
        'TabMaterial
        '
        Me.TabMaterial.BackColor = System.Drawing.Color.Transparent
        Me.TabMaterial.Controls.Add(Me.GrResistenciasIniciales)
        Me.TabMaterial.Controls.Add(Me.GrAceroActivo)
        Me.TabMaterial.Controls.Add(Me.GrAceroPasivo)
        Me.TabMaterial.Controls.Add(Me.LClaseGeneral)
        Me.TabMaterial.Controls.Add(Me.GrMaterial)
        Me.TabMaterial.Controls.Add(Me.GroupBox1)
        Me.TabMaterial.Controls.Add(Me.FrAmbiente)
        Me.TabMaterial.Controls.Add(Me.FrArido)
        Me.TabMaterial.Controls.Add(Me.FrTipoHon)
        resources.ApplyResources(Me.TabMaterial, "TabMaterial")
        Me.TabMaterial.Name = "TabMaterial"
        Me.TabMaterial.UseVisualStyleBackColor = true
        '
        'GrResistenciasIniciales
        '
        Me.GrResistenciasIniciales.BackColor = System.Drawing.Color.Transparent
        Me.GrResistenciasIniciales.Controls.Add(Me.Label12)
        Me.GrResistenciasIniciales.Controls.Add(Me.CoFciMax)
        Me.GrResistenciasIniciales.Controls.Add(Me.Label13)
        Me.GrResistenciasIniciales.Controls.Add(Me.TEi_Nmm2)
        Me.GrResistenciasIniciales.Controls.Add(Me.LLEi)
        Me.GrResistenciasIniciales.Controls.Add(Me.Label9)
        Me.GrResistenciasIniciales.Controls.Add(Me.Label3)
        Me.GrResistenciasIniciales.Controls.Add(Me.CoFciMin)
        Me.GrResistenciasIniciales.Controls.Add(Me.Label7)
        Me.GrResistenciasIniciales.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GrResistenciasIniciales, "GrResistenciasIniciales")
        Me.GrResistenciasIniciales.Name = "GrResistenciasIniciales"
        Me.GrResistenciasIniciales.TabStop = false
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Name = "Label12"
        '
        'CoFciMax
        '
        Me.CoFciMax.BackColor = System.Drawing.Color.White
        Me.CoFciMax.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CoFciMax, "CoFciMax")
        Me.CoFciMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFciMax.Name = "CoFciMax"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Name = "Label13"
        '
        'TEi_Nmm2
        '
        Me.TEi_Nmm2.AcceptsReturn = true
        Me.TEi_Nmm2.BackColor = System.Drawing.Color.White
        Me.TEi_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEi_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TEi_Nmm2, "TEi_Nmm2")
        Me.TEi_Nmm2.Name = "TEi_Nmm2"
        '
        'LLEi
        '
        resources.ApplyResources(Me.LLEi, "LLEi")
        Me.LLEi.BackColor = System.Drawing.Color.Transparent
        Me.LLEi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLEi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLEi.Name = "LLEi"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Name = "Label9"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Name = "Label3"
        '
        'CoFciMin
        '
        Me.CoFciMin.BackColor = System.Drawing.Color.White
        Me.CoFciMin.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CoFciMin, "CoFciMin")
        Me.CoFciMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFciMin.Name = "CoFciMin"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Name = "Label7"
        '
        'GrAceroActivo
        '
        Me.GrAceroActivo.BackColor = System.Drawing.Color.Transparent
        Me.GrAceroActivo.Controls.Add(Me.Label2)
        Me.GrAceroActivo.Controls.Add(Me.LAceroActivo)
        Me.GrAceroActivo.Controls.Add(Me.CoFpy)
        Me.GrAceroActivo.Controls.Add(Me.Label5)
        Me.GrAceroActivo.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GrAceroActivo, "GrAceroActivo")
        Me.GrAceroActivo.Name = "GrAceroActivo"
        Me.GrAceroActivo.TabStop = false
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'LAceroActivo
        '
        Me.LAceroActivo.BackColor = System.Drawing.SystemColors.Control
        Me.LAceroActivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAceroActivo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LAceroActivo, "LAceroActivo")
        Me.LAceroActivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LAceroActivo.Name = "LAceroActivo"
        '
        'CoFpy
        '
        Me.CoFpy.BackColor = System.Drawing.Color.White
        Me.CoFpy.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CoFpy, "CoFpy")
        Me.CoFpy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFpy.Name = "CoFpy"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        '
        'GrAceroPasivo
        '
        Me.GrAceroPasivo.BackColor = System.Drawing.Color.Transparent
        Me.GrAceroPasivo.Controls.Add(Me.Label46)
        Me.GrAceroPasivo.Controls.Add(Me.LAcero)
        Me.GrAceroPasivo.Controls.Add(Me.CoFyk)
        Me.GrAceroPasivo.Controls.Add(Me.Label53)
        Me.GrAceroPasivo.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GrAceroPasivo, "GrAceroPasivo")
        Me.GrAceroPasivo.Name = "GrAceroPasivo"
        Me.GrAceroPasivo.TabStop = false
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Name = "Label46"
        '
        'LAcero
        '
        Me.LAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LAcero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAcero.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LAcero, "LAcero")
        Me.LAcero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LAcero.Name = "LAcero"
        '
        'CoFyk
        '
        Me.CoFyk.BackColor = System.Drawing.Color.White
        Me.CoFyk.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CoFyk, "CoFyk")
        Me.CoFyk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFyk.Name = "CoFyk"
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label53.Name = "Label53"
        '
        'LClaseGeneral
        '
        resources.ApplyResources(Me.LClaseGeneral, "LClaseGeneral")
        Me.LClaseGeneral.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LClaseGeneral.Name = "LClaseGeneral"
        '
        'GrMaterial
        '
        Me.GrMaterial.Controls.Add(Me.LL_fck)
        Me.GrMaterial.Controls.Add(Me.ChHormigonadoVertical)
        Me.GrMaterial.Controls.Add(Me.LHormigon)
        Me.GrMaterial.Controls.Add(Me.CoFc)
        Me.GrMaterial.Controls.Add(Me.l_fck)
        Me.GrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GrMaterial, "GrMaterial")
        Me.GrMaterial.Name = "GrMaterial"
        Me.GrMaterial.TabStop = false
        '
        'LL_fck
        '
        resources.ApplyResources(Me.LL_fck, "LL_fck")
        Me.LL_fck.BackColor = System.Drawing.Color.Transparent
        Me.LL_fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.LL_fck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LL_fck.Name = "LL_fck"
        '
        'ChHormigonadoVertical
        '
        resources.ApplyResources(Me.ChHormigonadoVertical, "ChHormigonadoVertical")
        Me.ChHormigonadoVertical.BackColor = System.Drawing.Color.Transparent
        Me.ChHormigonadoVertical.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChHormigonadoVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChHormigonadoVertical.Name = "ChHormigonadoVertical"
        Me.ChHormigonadoVertical.UseVisualStyleBackColor = false
        '
        'LHormigon
        '
        Me.LHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.LHormigon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LHormigon.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.LHormigon, "LHormigon")
        Me.LHormigon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LHormigon.Name = "LHormigon"
        '
        'CoFc
        '
        Me.CoFc.BackColor = System.Drawing.Color.White
        Me.CoFc.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CoFc, "CoFc")
        Me.CoFc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFc.Name = "CoFc"
        '
        'l_fck
        '
        resources.ApplyResources(Me.l_fck, "l_fck")
        Me.l_fck.BackColor = System.Drawing.Color.Transparent
        Me.l_fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_fck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_fck.Name = "l_fck"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CoConsistencia)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = false
        '
        'CoConsistencia
        '
        Me.CoConsistencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CoConsistencia, "CoConsistencia")
        Me.CoConsistencia.Name = "CoConsistencia"
        '
        'FrAmbiente
        '
        Me.FrAmbiente.BackColor = System.Drawing.Color.Transparent
        Me.FrAmbiente.Controls.Add(Me.CoAmbEspe)
        Me.FrAmbiente.Controls.Add(Me.CoAmbiente)
        Me.FrAmbiente.Controls.Add(Me.l_m_35)
        Me.FrAmbiente.Controls.Add(Me.l_m_34)
        Me.FrAmbiente.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.FrAmbiente, "FrAmbiente")
        Me.FrAmbiente.Name = "FrAmbiente"
        Me.FrAmbiente.TabStop = false
        '
        'CoAmbEspe
        '
        Me.CoAmbEspe.BackColor = System.Drawing.SystemColors.Window
        Me.CoAmbEspe.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAmbEspe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CoAmbEspe, "CoAmbEspe")
        Me.CoAmbEspe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAmbEspe.Name = "CoAmbEspe"
        '
        'CoAmbiente
        '
        Me.CoAmbiente.BackColor = System.Drawing.SystemColors.Window
        Me.CoAmbiente.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAmbiente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CoAmbiente, "CoAmbiente")
        Me.CoAmbiente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAmbiente.Name = "CoAmbiente"
        '
        'l_m_35
        '
        resources.ApplyResources(Me.l_m_35, "l_m_35")
        Me.l_m_35.BackColor = System.Drawing.Color.Transparent
        Me.l_m_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_35.Name = "l_m_35"
        '
        'l_m_34
        '
        resources.ApplyResources(Me.l_m_34, "l_m_34")
        Me.l_m_34.BackColor = System.Drawing.Color.Transparent
        Me.l_m_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_34.Name = "l_m_34"
        '
        'FrArido
        '
        Me.FrArido.BackColor = System.Drawing.Color.Transparent
        Me.FrArido.Controls.Add(Me.Label15)
        Me.FrArido.Controls.Add(Me.TArido)
        Me.FrArido.Controls.Add(Me.l_m_33)
        Me.FrArido.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.FrArido, "FrArido")
        Me.FrArido.Name = "FrArido"
        Me.FrArido.TabStop = false
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Name = "Label15"
        '
        'TArido
        '
        Me.TArido.AcceptsReturn = true
        Me.TArido.BackColor = System.Drawing.SystemColors.Window
        Me.TArido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArido.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TArido, "TArido")
        Me.TArido.Name = "TArido"
        '
        'l_m_33
        '
        resources.ApplyResources(Me.l_m_33, "l_m_33")
        Me.l_m_33.BackColor = System.Drawing.Color.Transparent
        Me.l_m_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_33.Name = "l_m_33"
        '
        'FrTipoHon
        '
        Me.FrTipoHon.BackColor = System.Drawing.Color.Transparent
        Me.FrTipoHon.Controls.Add(Me.CoIndicativo)
        resources.ApplyResources(Me.FrTipoHon, "FrTipoHon")
        Me.FrTipoHon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipoHon.Name = "FrTipoHon"
        Me.FrTipoHon.TabStop = false
        '
        'CoIndicativo
        '
        Me.CoIndicativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CoIndicativo, "CoIndicativo")
        Me.CoIndicativo.Name = "CoIndicativo"
        '
        'TabRecubrimientos
        '
        Me.TabRecubrimientos.Controls.Add(Me.GrValores)
        Me.TabRecubrimientos.Controls.Add(Me.FrRecub)
        resources.ApplyResources(Me.TabRecubrimientos, "TabRecubrimientos")
        Me.TabRecubrimientos.Name = "TabRecubrimientos"
        Me.TabRecubrimientos.UseVisualStyleBackColor = true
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
        resources.ApplyResources(Me.GrValores, "GrValores")
        Me.GrValores.Name = "GrValores"
        Me.GrValores.TabStop = false
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Name = "Label6"
        '
        'LSV
        '
        resources.ApplyResources(Me.LSV, "LSV")
        Me.LSV.BackColor = System.Drawing.Color.Transparent
        Me.LSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LSV.Name = "LSV"
        '
        'LSH
        '
        resources.ApplyResources(Me.LSH, "LSH")
        Me.LSH.BackColor = System.Drawing.Color.Transparent
        Me.LSH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LSH.Name = "LSH"
        '
        'LRL
        '
        resources.ApplyResources(Me.LRL, "LRL")
        Me.LRL.BackColor = System.Drawing.Color.Transparent
        Me.LRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LRL.Name = "LRL"
        '
        'LRI
        '
        resources.ApplyResources(Me.LRI, "LRI")
        Me.LRI.BackColor = System.Drawing.Color.Transparent
        Me.LRI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LRI.Name = "LRI"
        '
        'TSV
        '
        Me.TSV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TSV, "TSV")
        Me.TSV.Name = "TSV"
        '
        'TSH
        '
        Me.TSH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TSH, "TSH")
        Me.TSH.Name = "TSH"
        '
        'TRL
        '
        Me.TRL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TRL, "TRL")
        Me.TRL.Name = "TRL"
        '
        'TRI
        '
        Me.TRI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TRI, "TRI")
        Me.TRI.Name = "TRI"
        '
        'ChSV
        '
        resources.ApplyResources(Me.ChSV, "ChSV")
        Me.ChSV.BackColor = System.Drawing.Color.Transparent
        Me.ChSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSV.Name = "ChSV"
        Me.ToolTip1.SetToolTip(Me.ChSV, resources.GetString("ChSV.ToolTip"))
        Me.ChSV.UseVisualStyleBackColor = false
        '
        'ChSH
        '
        resources.ApplyResources(Me.ChSH, "ChSH")
        Me.ChSH.BackColor = System.Drawing.Color.Transparent
        Me.ChSH.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSH.Name = "ChSH"
        Me.ToolTip1.SetToolTip(Me.ChSH, resources.GetString("ChSH.ToolTip"))
        Me.ChSH.UseVisualStyleBackColor = false
        '
        'ChRL
        '
        resources.ApplyResources(Me.ChRL, "ChRL")
        Me.ChRL.BackColor = System.Drawing.Color.Transparent
        Me.ChRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRL.Name = "ChRL"
        Me.ToolTip1.SetToolTip(Me.ChRL, resources.GetString("ChRL.ToolTip"))
        Me.ChRL.UseVisualStyleBackColor = false
        '
        'ChRI
        '
        resources.ApplyResources(Me.ChRI, "ChRI")
        Me.ChRI.BackColor = System.Drawing.Color.Transparent
        Me.ChRI.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRI.Name = "ChRI"
        Me.ToolTip1.SetToolTip(Me.ChRI, resources.GetString("ChRI.ToolTip"))
        Me.ChRI.UseVisualStyleBackColor = false
        '
        'FrRecub
        '
        Me.FrRecub.BackColor = System.Drawing.Color.Transparent
        Me.FrRecub.Controls.Add(Me.OTipoRecPref)
        Me.FrRecub.Controls.Add(Me.OTipoRecGeneral)
        Me.FrRecub.Controls.Add(Me.ChFijarRecubrimientoManualmente)
        Me.FrRecub.Controls.Add(Me.TRec_0)
        Me.FrRecub.Controls.Add(Me.LMensa)
        Me.FrRecub.Controls.Add(Me.l_m_39)
        Me.FrRecub.Controls.Add(Me.l_m_38)
        Me.FrRecub.ForeColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.FrRecub, "FrRecub")
        Me.FrRecub.Name = "FrRecub"
        Me.FrRecub.TabStop = false
        '
        'OTipoRecPref
        '
        resources.ApplyResources(Me.OTipoRecPref, "OTipoRecPref")
        Me.OTipoRecPref.BackColor = System.Drawing.Color.Transparent
        Me.OTipoRecPref.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoRecPref.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoRecPref.Name = "OTipoRecPref"
        Me.OTipoRecPref.TabStop = true
        Me.OTipoRecPref.UseVisualStyleBackColor = false
        '
        'OTipoRecGeneral
        '
        resources.ApplyResources(Me.OTipoRecGeneral, "OTipoRecGeneral")
        Me.OTipoRecGeneral.BackColor = System.Drawing.Color.Transparent
        Me.OTipoRecGeneral.Checked = true
        Me.OTipoRecGeneral.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoRecGeneral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoRecGeneral.Name = "OTipoRecGeneral"
        Me.OTipoRecGeneral.TabStop = true
        Me.OTipoRecGeneral.UseVisualStyleBackColor = false
        '
        'ChFijarRecubrimientoManualmente
        '
        resources.ApplyResources(Me.ChFijarRecubrimientoManualmente, "ChFijarRecubrimientoManualmente")
        Me.ChFijarRecubrimientoManualmente.BackColor = System.Drawing.Color.Transparent
        Me.ChFijarRecubrimientoManualmente.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFijarRecubrimientoManualmente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFijarRecubrimientoManualmente.Name = "ChFijarRecubrimientoManualmente"
        Me.ChFijarRecubrimientoManualmente.UseVisualStyleBackColor = false
        '
        'TRec_0
        '
        Me.TRec_0.AcceptsReturn = true
        Me.TRec_0.BackColor = System.Drawing.SystemColors.Window
        Me.TRec_0.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TRec_0, "TRec_0")
        Me.TRec_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRec_0.Name = "TRec_0"
        '
        'LMensa
        '
        Me.LMensa.BackColor = System.Drawing.SystemColors.Control
        Me.LMensa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMensa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMensa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        resources.ApplyResources(Me.LMensa, "LMensa")
        Me.LMensa.Name = "LMensa"
        '
        'l_m_39
        '
        resources.ApplyResources(Me.l_m_39, "l_m_39")
        Me.l_m_39.BackColor = System.Drawing.Color.Transparent
        Me.l_m_39.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_39.Name = "l_m_39"
        Me.ToolTip1.SetToolTip(Me.l_m_39, resources.GetString("l_m_39.ToolTip"))
        '
        'l_m_38
        '
        resources.ApplyResources(Me.l_m_38, "l_m_38")
        Me.l_m_38.BackColor = System.Drawing.Color.Transparent
        Me.l_m_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_38.Name = "l_m_38"
        '
        'TabHormigon
        '
        Me.TabHormigon.Controls.Add(Me.ChEManual)
        Me.TabHormigon.Controls.Add(Me.Label16)
        Me.TabHormigon.Controls.Add(Me.LLFormulaC)
        Me.TabHormigon.Controls.Add(Me.LEcTon)
        Me.TabHormigon.Controls.Add(Me.LFormulaC)
        Me.TabHormigon.Controls.Add(Me.GroupBox3)
        Me.TabHormigon.Controls.Add(Me.LEpsiloncu)
        Me.TabHormigon.Controls.Add(Me.LEc)
        Me.TabHormigon.Controls.Add(Me.LEcKN)
        Me.TabHormigon.Controls.Add(Me.Label21)
        Me.TabHormigon.Controls.Add(Me.Label23)
        Me.TabHormigon.Controls.Add(Me.Label19)
        Me.TabHormigon.Controls.Add(Me.Label22)
        Me.TabHormigon.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.TabHormigon, "TabHormigon")
        Me.TabHormigon.Name = "TabHormigon"
        Me.TabHormigon.UseVisualStyleBackColor = true
        '
        'ChEManual
        '
        resources.ApplyResources(Me.ChEManual, "ChEManual")
        Me.ChEManual.Name = "ChEManual"
        Me.ChEManual.UseVisualStyleBackColor = true
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'LLFormulaC
        '
        Me.LLFormulaC.BackColor = System.Drawing.Color.Transparent
        Me.LLFormulaC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLFormulaC.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LLFormulaC, "LLFormulaC")
        Me.LLFormulaC.Name = "LLFormulaC"
        '
        'LEcTon
        '
        Me.LEcTon.BackColor = System.Drawing.SystemColors.Control
        Me.LEcTon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcTon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcTon.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LEcTon, "LEcTon")
        Me.LEcTon.Name = "LEcTon"
        '
        'LFormulaC
        '
        resources.ApplyResources(Me.LFormulaC, "LFormulaC")
        Me.LFormulaC.BackColor = System.Drawing.Color.Transparent
        Me.LFormulaC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFormulaC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LFormulaC.Name = "LFormulaC"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TDensidad)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.LEpsilonco)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.LFctm)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.l_m_36)
        Me.GroupBox3.Controls.Add(Me.LFctk)
        Me.GroupBox3.Controls.Add(Me.l_m_37)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = false
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Name = "Label30"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Name = "Label20"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'TDensidad
        '
        Me.TDensidad.AcceptsReturn = true
        Me.TDensidad.BackColor = System.Drawing.Color.White
        Me.TDensidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDensidad.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TDensidad, "TDensidad")
        Me.TDensidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDensidad.Name = "TDensidad"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Name = "Label29"
        '
        'LEpsilonco
        '
        Me.LEpsilonco.BackColor = System.Drawing.SystemColors.Control
        Me.LEpsilonco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEpsilonco.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEpsilonco.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LEpsilonco, "LEpsilonco")
        Me.LEpsilonco.Name = "LEpsilonco"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LFctm
        '
        Me.LFctm.BackColor = System.Drawing.SystemColors.Control
        Me.LFctm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctm.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LFctm, "LFctm")
        Me.LFctm.Name = "LFctm"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Name = "Label4"
        '
        'l_m_36
        '
        Me.l_m_36.BackColor = System.Drawing.Color.Transparent
        Me.l_m_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_36.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.l_m_36, "l_m_36")
        Me.l_m_36.Name = "l_m_36"
        '
        'LFctk
        '
        Me.LFctk.BackColor = System.Drawing.SystemColors.Control
        Me.LFctk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctk.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctk.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LFctk, "LFctk")
        Me.LFctk.Name = "LFctk"
        '
        'l_m_37
        '
        resources.ApplyResources(Me.l_m_37, "l_m_37")
        Me.l_m_37.BackColor = System.Drawing.Color.Transparent
        Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_37.Name = "l_m_37"
        '
        'LEpsiloncu
        '
        Me.LEpsiloncu.BackColor = System.Drawing.SystemColors.Control
        Me.LEpsiloncu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEpsiloncu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEpsiloncu.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LEpsiloncu, "LEpsiloncu")
        Me.LEpsiloncu.Name = "LEpsiloncu"
        '
        'LEc
        '
        Me.LEc.BackColor = System.Drawing.SystemColors.Control
        Me.LEc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEc.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LEc, "LEc")
        Me.LEc.Name = "LEc"
        '
        'LEcKN
        '
        Me.LEcKN.BackColor = System.Drawing.SystemColors.Control
        Me.LEcKN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEcKN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEcKN.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LEcKN, "LEcKN")
        Me.LEcKN.Name = "LEcKN"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Name = "Label23"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Name = "Label19"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Name = "Label22"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Name = "Label18"
        '
        'TabDiagrama
        '
        Me.TabDiagrama.Controls.Add(Me.GrDiagramaAcero)
        Me.TabDiagrama.Controls.Add(Me.GrDiagrama)
        Me.TabDiagrama.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.TabDiagrama, "TabDiagrama")
        Me.TabDiagrama.Name = "TabDiagrama"
        Me.TabDiagrama.UseVisualStyleBackColor = true
        '
        'GrDiagramaAcero
        '
        Me.GrDiagramaAcero.Controls.Add(Me.BAceroDefinirDiagrama)
        Me.GrDiagramaAcero.Controls.Add(Me.RaDiagramaAceroDefinido)
        Me.GrDiagramaAcero.Controls.Add(Me.LDiagramaDefinido)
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
        Me.GrDiagramaAcero.Controls.Add(Me.Label51)
        Me.GrDiagramaAcero.Controls.Add(Me.l_ey)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_11)
        Me.GrDiagramaAcero.Controls.Add(Me.l_m_27)
        resources.ApplyResources(Me.GrDiagramaAcero, "GrDiagramaAcero")
        Me.GrDiagramaAcero.Name = "GrDiagramaAcero"
        Me.GrDiagramaAcero.TabStop = false
        '
        'BAceroDefinirDiagrama
        '
        resources.ApplyResources(Me.BAceroDefinirDiagrama, "BAceroDefinirDiagrama")
        Me.BAceroDefinirDiagrama.Name = "BAceroDefinirDiagrama"
        Me.BAceroDefinirDiagrama.UseVisualStyleBackColor = true
        '
        'RaDiagramaAceroDefinido
        '
        resources.ApplyResources(Me.RaDiagramaAceroDefinido, "RaDiagramaAceroDefinido")
        Me.RaDiagramaAceroDefinido.Name = "RaDiagramaAceroDefinido"
        Me.RaDiagramaAceroDefinido.UseVisualStyleBackColor = true
        '
        'LDiagramaDefinido
        '
        resources.ApplyResources(Me.LDiagramaDefinido, "LDiagramaDefinido")
        Me.LDiagramaDefinido.BackColor = System.Drawing.Color.Transparent
        Me.LDiagramaDefinido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDiagramaDefinido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDiagramaDefinido.Name = "LDiagramaDefinido"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label55.Name = "Label55"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label56.Name = "Label56"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label57.Name = "Label57"
        '
        'RaDiagramaAceroRigidoPlastico
        '
        resources.ApplyResources(Me.RaDiagramaAceroRigidoPlastico, "RaDiagramaAceroRigidoPlastico")
        Me.RaDiagramaAceroRigidoPlastico.Name = "RaDiagramaAceroRigidoPlastico"
        Me.RaDiagramaAceroRigidoPlastico.UseVisualStyleBackColor = true
        '
        'RaDiagramaAceroElastoplastico
        '
        resources.ApplyResources(Me.RaDiagramaAceroElastoplastico, "RaDiagramaAceroElastoplastico")
        Me.RaDiagramaAceroElastoplastico.Name = "RaDiagramaAceroElastoplastico"
        Me.RaDiagramaAceroElastoplastico.UseVisualStyleBackColor = true
        '
        't_Es_Nmm2
        '
        Me.t_Es_Nmm2.AcceptsReturn = true
        Me.t_Es_Nmm2.BackColor = System.Drawing.Color.White
        Me.t_Es_Nmm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Es_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.t_Es_Nmm2, "t_Es_Nmm2")
        Me.t_Es_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_Es_Nmm2.Name = "t_Es_Nmm2"
        '
        'l_m_25
        '
        resources.ApplyResources(Me.l_m_25, "l_m_25")
        Me.l_m_25.BackColor = System.Drawing.Color.Transparent
        Me.l_m_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_25.Name = "l_m_25"
        '
        'l_m_20
        '
        resources.ApplyResources(Me.l_m_20, "l_m_20")
        Me.l_m_20.BackColor = System.Drawing.Color.Transparent
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Name = "l_m_20"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label51.Name = "Label51"
        '
        'l_ey
        '
        Me.l_ey.BackColor = System.Drawing.SystemColors.Control
        Me.l_ey.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_ey.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ey.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.l_ey, "l_ey")
        Me.l_ey.Name = "l_ey"
        '
        'l_m_11
        '
        resources.ApplyResources(Me.l_m_11, "l_m_11")
        Me.l_m_11.BackColor = System.Drawing.Color.Transparent
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Name = "l_m_11"
        '
        'l_m_27
        '
        resources.ApplyResources(Me.l_m_27, "l_m_27")
        Me.l_m_27.BackColor = System.Drawing.Color.Transparent
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Name = "l_m_27"
        '
        'GrDiagrama
        '
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaACI08Parabola)
        Me.GrDiagrama.Controls.Add(Me.RaDiagramaACI08Rectangular)
        resources.ApplyResources(Me.GrDiagrama, "GrDiagrama")
        Me.GrDiagrama.Name = "GrDiagrama"
        Me.GrDiagrama.TabStop = false
        '
        'RaDiagramaACI08Parabola
        '
        resources.ApplyResources(Me.RaDiagramaACI08Parabola, "RaDiagramaACI08Parabola")
        Me.RaDiagramaACI08Parabola.Name = "RaDiagramaACI08Parabola"
        Me.RaDiagramaACI08Parabola.TabStop = true
        Me.RaDiagramaACI08Parabola.UseVisualStyleBackColor = true
        '
        'RaDiagramaACI08Rectangular
        '
        resources.ApplyResources(Me.RaDiagramaACI08Rectangular, "RaDiagramaACI08Rectangular")
        Me.RaDiagramaACI08Rectangular.Name = "RaDiagramaACI08Rectangular"
        Me.RaDiagramaACI08Rectangular.TabStop = true
        Me.RaDiagramaACI08Rectangular.UseVisualStyleBackColor = true
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LBeta1)
        Me.GroupBox5.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = false
        '
        'LBeta1
        '
        Me.LBeta1.BackColor = System.Drawing.SystemColors.Control
        Me.LBeta1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBeta1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBeta1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LBeta1, "LBeta1")
        Me.LBeta1.Name = "LBeta1"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Name = "Label24"
        '
        'TG_Nmm2
        '
        Me.TG_Nmm2.AcceptsReturn = true
        Me.TG_Nmm2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.TG_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TG_Nmm2, "TG_Nmm2")
        Me.TG_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG_Nmm2.Name = "TG_Nmm2"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Name = "Label38"
        '
        'LColor
        '
        Me.LColor.BackColor = System.Drawing.Color.LightGray
        Me.LColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LColor.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LColor, "LColor")
        Me.LColor.Name = "LColor"
        Me.LColor.Tag = "Color"
        Me.ToolTip1.SetToolTip(Me.LColor, resources.GetString("LColor.ToolTip"))
        '
        'TJ2
        '
        Me.TJ2.AcceptsReturn = true
        Me.TJ2.BackColor = System.Drawing.Color.White
        Me.TJ2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TJ2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TJ2, "TJ2")
        Me.TJ2.Name = "TJ2"
        '
        'TJ1
        '
        Me.TJ1.AcceptsReturn = true
        Me.TJ1.BackColor = System.Drawing.Color.White
        Me.TJ1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TJ1.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TJ1, "TJ1")
        Me.TJ1.Name = "TJ1"
        '
        'l_m_13
        '
        resources.ApplyResources(Me.l_m_13, "l_m_13")
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Name = "l_m_13"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TJ2)
        Me.GroupBox6.Controls.Add(Me.TJ1)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = false
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Name = "Label39"
        Me.Label39.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Name = "Label40"
        Me.Label40.Tag = ""
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'TRo_kgm3
        '
        Me.TRo_kgm3.AcceptsReturn = true
        Me.TRo_kgm3.BackColor = System.Drawing.Color.White
        Me.TRo_kgm3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRo_kgm3.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TRo_kgm3, "TRo_kgm3")
        Me.TRo_kgm3.Name = "TRo_kgm3"
        '
        'TE_Nmm2
        '
        Me.TE_Nmm2.AcceptsReturn = true
        Me.TE_Nmm2.BackColor = System.Drawing.Color.White
        Me.TE_Nmm2.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TE_Nmm2, "TE_Nmm2")
        Me.TE_Nmm2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TE_Nmm2.Name = "TE_Nmm2"
        '
        'LRoKgm3
        '
        resources.ApplyResources(Me.LRoKgm3, "LRoKgm3")
        Me.LRoKgm3.BackColor = System.Drawing.Color.Transparent
        Me.LRoKgm3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRoKgm3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRoKgm3.Name = "LRoKgm3"
        '
        'GrPropiedadesMecanicas
        '
        Me.GrPropiedadesMecanicas.Controls.Add(Me.TId)
        Me.GrPropiedadesMecanicas.Controls.Add(Me.LId)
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
        resources.ApplyResources(Me.GrPropiedadesMecanicas, "GrPropiedadesMecanicas")
        Me.GrPropiedadesMecanicas.Name = "GrPropiedadesMecanicas"
        Me.GrPropiedadesMecanicas.TabStop = false
        '
        'TId
        '
        Me.TId.AcceptsReturn = true
        Me.TId.BackColor = System.Drawing.Color.White
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TId, "TId")
        Me.TId.Name = "TId"
        '
        'LId
        '
        resources.ApplyResources(Me.LId, "LId")
        Me.LId.BackColor = System.Drawing.Color.Transparent
        Me.LId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LId.Name = "LId"
        Me.LId.Tag = "Id"
        '
        'BNombre
        '
        resources.ApplyResources(Me.BNombre, "BNombre")
        Me.BNombre.Name = "BNombre"
        Me.BNombre.TabStop = false
        Me.BNombre.UseVisualStyleBackColor = true
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = true
        Me.TNombre.BackColor = System.Drawing.Color.White
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TNombre, "TNombre")
        Me.TNombre.Name = "TNombre"
        '
        'l_e
        '
        resources.ApplyResources(Me.l_e, "l_e")
        Me.l_e.BackColor = System.Drawing.Color.Transparent
        Me.l_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_e.Name = "l_e"
        Me.ToolTip1.SetToolTip(Me.l_e, resources.GetString("l_e.ToolTip"))
        '
        'l_mu
        '
        resources.ApplyResources(Me.l_mu, "l_mu")
        Me.l_mu.BackColor = System.Drawing.Color.Transparent
        Me.l_mu.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_mu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_mu.Name = "l_mu"
        Me.ToolTip1.SetToolTip(Me.l_mu, resources.GetString("l_mu.ToolTip"))
        '
        'l_ro
        '
        resources.ApplyResources(Me.l_ro, "l_ro")
        Me.l_ro.BackColor = System.Drawing.Color.Transparent
        Me.l_ro.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_ro.Name = "l_ro"
        Me.ToolTip1.SetToolTip(Me.l_ro, resources.GetString("l_ro.ToolTip"))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Name = "Label33"
        Me.Label33.Tag = "Name"
        '
        'ChGNulo
        '
        resources.ApplyResources(Me.ChGNulo, "ChGNulo")
        Me.ChGNulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChGNulo.Name = "ChGNulo"
        Me.ChGNulo.UseVisualStyleBackColor = true
        '
        'L_G
        '
        resources.ApplyResources(Me.L_G, "L_G")
        Me.L_G.BackColor = System.Drawing.Color.Transparent
        Me.L_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_G.Name = "L_G"
        Me.L_G.Tag = "Thermic coef."
        Me.ToolTip1.SetToolTip(Me.L_G, resources.GetString("L_G.ToolTip"))
        '
        'TG
        '
        Me.TG.AcceptsReturn = true
        Me.TG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.TG.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TG, "TG")
        Me.TG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TG.Name = "TG"
        '
        'TE
        '
        Me.TE.AcceptsReturn = true
        Me.TE.BackColor = System.Drawing.Color.White
        Me.TE.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TE, "TE")
        Me.TE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TE.Name = "TE"
        '
        'TRo
        '
        Me.TRo.AcceptsReturn = true
        Me.TRo.BackColor = System.Drawing.Color.White
        Me.TRo.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TRo, "TRo")
        Me.TRo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRo.Name = "TRo"
        '
        'TMu
        '
        Me.TMu.AcceptsReturn = true
        Me.TMu.BackColor = System.Drawing.Color.White
        Me.TMu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMu.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TMu, "TMu")
        Me.TMu.Name = "TMu"
        '
        'TTerm
        '
        Me.TTerm.AcceptsReturn = true
        Me.TTerm.BackColor = System.Drawing.Color.White
        Me.TTerm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerm.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TTerm, "TTerm")
        Me.TTerm.Name = "TTerm"
        '
        'LEUds
        '
        resources.ApplyResources(Me.LEUds, "LEUds")
        Me.LEUds.BackColor = System.Drawing.Color.Transparent
        Me.LEUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEUds.Name = "LEUds"
        '
        'LRoUds
        '
        resources.ApplyResources(Me.LRoUds, "LRoUds")
        Me.LRoUds.BackColor = System.Drawing.Color.Transparent
        Me.LRoUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRoUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRoUds.Name = "LRoUds"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Name = "Label37"
        '
        'LGUds
        '
        resources.ApplyResources(Me.LGUds, "LGUds")
        Me.LGUds.BackColor = System.Drawing.Color.Transparent
        Me.LGUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGUds.Name = "LGUds"
        '
        'll_e
        '
        resources.ApplyResources(Me.ll_e, "ll_e")
        Me.ll_e.BackColor = System.Drawing.Color.Transparent
        Me.ll_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ll_e.Name = "ll_e"
        '
        'l_alfa
        '
        resources.ApplyResources(Me.l_alfa, "l_alfa")
        Me.l_alfa.BackColor = System.Drawing.Color.Transparent
        Me.l_alfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_alfa.Name = "l_alfa"
        Me.l_alfa.Tag = "Thermic coef."
        Me.ToolTip1.SetToolTip(Me.l_alfa, resources.GetString("l_alfa.ToolTip"))
        '
        'LInfo
        '
        resources.ApplyResources(Me.LInfo, "LInfo")
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LInfo.Name = "LInfo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.BelreMex.My.Resources.Resources.Aceptar_16
        resources.ApplyResources(Me.TSB_Aceptar, "TSB_Aceptar")
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.BelreMex.My.Resources.Resources.Cancelar
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'FHormigonAci
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GrPropiedadesMecanicas)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FHormigonAci"
        Me.TabC.ResumeLayout(false)
        Me.TabMaterial.ResumeLayout(false)
        Me.GrResistenciasIniciales.ResumeLayout(false)
        Me.GrResistenciasIniciales.PerformLayout
        Me.GrAceroActivo.ResumeLayout(false)
        Me.GrAceroActivo.PerformLayout
        Me.GrAceroPasivo.ResumeLayout(false)
        Me.GrAceroPasivo.PerformLayout
        Me.GrMaterial.ResumeLayout(false)
        Me.GrMaterial.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.FrAmbiente.ResumeLayout(false)
        Me.FrAmbiente.PerformLayout
        Me.FrArido.ResumeLayout(false)
        Me.FrArido.PerformLayout
        Me.FrTipoHon.ResumeLayout(false)
        Me.TabRecubrimientos.ResumeLayout(false)
        Me.GrValores.ResumeLayout(false)
        Me.GrValores.PerformLayout
        Me.FrRecub.ResumeLayout(false)
        Me.FrRecub.PerformLayout
        Me.TabHormigon.ResumeLayout(false)
        Me.TabHormigon.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.TabDiagrama.ResumeLayout(false)
        Me.GrDiagramaAcero.ResumeLayout(false)
        Me.GrDiagramaAcero.PerformLayout
        Me.GrDiagrama.ResumeLayout(false)
        Me.GrDiagrama.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.GrPropiedadesMecanicas.ResumeLayout(false)
        Me.GrPropiedadesMecanicas.PerformLayout
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
