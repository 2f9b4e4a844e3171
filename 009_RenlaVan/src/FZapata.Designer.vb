Partial Class FZapata
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZapata))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabMatGeo = New System.Windows.Forms.TabPage()
        Me.TabCElementos = New System.Windows.Forms.TabControl()
        Me.TabMuro = New System.Windows.Forms.TabPage()
        Me.GrTerreno = New System.Windows.Forms.GroupBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.TTensionAdmisible_MPa = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TTensionAdmisible = New System.Windows.Forms.TextBox()
        Me.ChDeslizamiento = New System.Windows.Forms.CheckBox()
        Me.ChVuelco = New System.Windows.Forms.CheckBox()
        Me.LCoefRozamiento = New System.Windows.Forms.Label()
        Me.TCoefRozamiento = New System.Windows.Forms.TextBox()
        Me.LKa = New System.Windows.Forms.Label()
        Me.BKa = New System.Windows.Forms.Button()
        Me.TKa = New System.Windows.Forms.TextBox()
        Me.GrMuro = New System.Windows.Forms.GroupBox()
        Me.LLongitud = New System.Windows.Forms.Label()
        Me.TMuroU = New System.Windows.Forms.TextBox()
        Me.TMuroEspesor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChMuro = New System.Windows.Forms.CheckBox()
        Me.TabPilares = New System.Windows.Forms.TabPage()
        Me.StrGrPilares = New TelreVia.StrGrid()
        Me.TabTipo = New System.Windows.Forms.TabPage()
        Me.GrExc = New System.Windows.Forms.GroupBox()
        Me.TExcVNeg = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TExcUneg = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TExcVPos = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TExcUpos = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.GrCalizInterior = New System.Windows.Forms.GroupBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TProfCalizForzado_m = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RaConexionVainas = New System.Windows.Forms.RadioButton()
        Me.RaConexionCalizExterior = New System.Windows.Forms.RadioButton()
        Me.RaConexionCalizInterior = New System.Windows.Forms.RadioButton()
        Me.RaConexionEmpotrada = New System.Windows.Forms.RadioButton()
        Me.GrGeometria = New System.Windows.Forms.GroupBox()
        Me.ChCuadrada = New System.Windows.Forms.CheckBox()
        Me.BDefinirForma = New System.Windows.Forms.Button()
        Me.GrRectangular = New System.Windows.Forms.GroupBox()
        Me.TCanto = New System.Windows.Forms.TextBox()
        Me.TAncho = New System.Windows.Forms.TextBox()
        Me.TLargo = New System.Windows.Forms.TextBox()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RaOtraForma = New System.Windows.Forms.RadioButton()
        Me.RaRectangular = New System.Windows.Forms.RadioButton()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.LFck = New System.Windows.Forms.Label()
        Me.LFyk = New System.Windows.Forms.Label()
        Me.TabAcciones = New System.Windows.Forms.TabPage()
        Me.PanelHipotesis = New System.Windows.Forms.Panel()
        Me.LVHipotesis = New System.Windows.Forms.ListView()
        Me.TSHipo = New System.Windows.Forms.ToolStrip()
        Me.TSB_HipotesisNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_HipotesisEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_HipotesisBorrar = New System.Windows.Forms.ToolStripButton()
        Me.LAcciones = New System.Windows.Forms.Label()
        Me.TabCAcciones = New System.Windows.Forms.TabControl()
        Me.TabEstructura = New System.Windows.Forms.TabPage()
        Me.GrAccionesPilares = New System.Windows.Forms.GroupBox()
        Me.StrGrAccionesPilares = New TelreVia.StrGrid()
        Me.GrAccionesMuro = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TMuroMV = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TMuroQV = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TMuroMU = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TMuroQU = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TMuroN = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabTierras = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TSc = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.GrLiquido = New System.Windows.Forms.GroupBox()
        Me.LLScLDcha = New System.Windows.Forms.Label()
        Me.TScLDcha = New System.Windows.Forms.TextBox()
        Me.LScLDcha = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TScLIzda = New System.Windows.Forms.TextBox()
        Me.LscLIzda = New System.Windows.Forms.Label()
        Me.GrTierras = New System.Windows.Forms.GroupBox()
        Me.LLScDcha = New System.Windows.Forms.Label()
        Me.TScDcha = New System.Windows.Forms.TextBox()
        Me.LScDcha = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TScIzda = New System.Windows.Forms.TextBox()
        Me.LScIzda = New System.Windows.Forms.Label()
        Me.LHipotesis = New System.Windows.Forms.Label()
        Me.TabResultados = New System.Windows.Forms.TabPage()
        Me.GrResCaliz = New System.Windows.Forms.GroupBox()
        Me.LArmCalizVertical = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.LArmCalizInferior = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.LArmCalizCercosInf = New System.Windows.Forms.Label()
        Me.LArmCalizCercosSup = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.LCalizF3 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.LCalizF2 = New System.Windows.Forms.Label()
        Me.LCalizF1 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TNRedondosMinInf = New System.Windows.Forms.TextBox()
        Me.TNRedondosMinSup = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LInfoQ = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.LResQVd = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.LResQUd = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Punzonamiento = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LOkPunzonamiento = New System.Windows.Forms.Label()
        Me.LPunzCds = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LPunzTsd = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.LPunzTrd = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LResAsInf = New System.Windows.Forms.Label()
        Me.LResAsSup = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.CoDiametroInf = New System.Windows.Forms.ComboBox()
        Me.CoDiametroSup = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.l_m_37 = New System.Windows.Forms.Label()
        Me.LResRedondosInf = New System.Windows.Forms.Label()
        Me.LResRedondosSup = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.LResMdInf = New System.Windows.Forms.Label()
        Me.LInf = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.LResMdSup = New System.Windows.Forms.Label()
        Me.LSup = New System.Windows.Forms.Label()
        Me.GrDeslizamiento = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LResNDesliza = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.LOkDeslizamiento = New System.Windows.Forms.Label()
        Me.LResCDSDeslizamiento = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.LResAreaApoyada = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LResQDesliza = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GrVuelco = New System.Windows.Forms.GroupBox()
        Me.LResMvolV = New System.Windows.Forms.Label()
        Me.LResMEstV = New System.Windows.Forms.Label()
        Me.LOkVuelco = New System.Windows.Forms.Label()
        Me.LResCDSvuelco = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.LResMvolU = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.LResMEstU = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LResEg = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LResLE = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.LResLZ = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.LResTmaxima125 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LResTmaxima = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.LResTmedia = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LResVolumen = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LResAreaPlanta = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CoHipotesis = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrResumenFzas = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LResMU = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LResMV = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LResQV = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LResQU = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LResN = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LResRestoFzaVertical = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LResPesoPropio = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TNombre = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.CoTipoZapata = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.PictPlanta = New System.Windows.Forms.PictureBox()
        Me.HS1 = New System.Windows.Forms.HScrollBar()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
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
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChOmitirPlanta = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CopiarDibujo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.VerValoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerEjesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TEscalaLey = New System.Windows.Forms.ToolStripTextBox()
        Me.Pict3D = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabC.SuspendLayout()
        Me.TabMatGeo.SuspendLayout()
        Me.TabCElementos.SuspendLayout()
        Me.TabMuro.SuspendLayout()
        Me.GrTerreno.SuspendLayout()
        Me.GrMuro.SuspendLayout()
        Me.TabPilares.SuspendLayout()
        Me.TabTipo.SuspendLayout()
        Me.GrExc.SuspendLayout()
        Me.GrCalizInterior.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrGeometria.SuspendLayout()
        Me.GrRectangular.SuspendLayout()
        Me.FrMaterial.SuspendLayout()
        Me.TabAcciones.SuspendLayout()
        Me.PanelHipotesis.SuspendLayout()
        Me.TSHipo.SuspendLayout()
        Me.TabCAcciones.SuspendLayout()
        Me.TabEstructura.SuspendLayout()
        Me.GrAccionesPilares.SuspendLayout()
        Me.GrAccionesMuro.SuspendLayout()
        Me.TabTierras.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GrLiquido.SuspendLayout()
        Me.GrTierras.SuspendLayout()
        Me.TabResultados.SuspendLayout()
        Me.GrResCaliz.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Punzonamiento.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrDeslizamiento.SuspendLayout()
        Me.GrVuelco.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrResumenFzas.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.PictPlanta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.Pict3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabMatGeo)
        Me.TabC.Controls.Add(Me.TabAcciones)
        Me.TabC.Controls.Add(Me.TabResultados)
        Me.TabC.Location = New System.Drawing.Point(12, 31)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(389, 673)
        Me.TabC.TabIndex = 0
        '
        'TabMatGeo
        '
        Me.TabMatGeo.Controls.Add(Me.TabCElementos)
        Me.TabMatGeo.Controls.Add(Me.GrGeometria)
        Me.TabMatGeo.Controls.Add(Me.FrMaterial)
        Me.TabMatGeo.Location = New System.Drawing.Point(4, 22)
        Me.TabMatGeo.Name = "TabMatGeo"
        Me.TabMatGeo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMatGeo.Size = New System.Drawing.Size(381, 647)
        Me.TabMatGeo.TabIndex = 0
        Me.TabMatGeo.Text = "Materiales y geometría"
        Me.TabMatGeo.UseVisualStyleBackColor = True
        '
        'TabCElementos
        '
        Me.TabCElementos.Controls.Add(Me.TabMuro)
        Me.TabCElementos.Controls.Add(Me.TabPilares)
        Me.TabCElementos.Controls.Add(Me.TabTipo)
        Me.TabCElementos.Location = New System.Drawing.Point(6, 206)
        Me.TabCElementos.Name = "TabCElementos"
        Me.TabCElementos.SelectedIndex = 0
        Me.TabCElementos.Size = New System.Drawing.Size(369, 309)
        Me.TabCElementos.TabIndex = 2
        '
        'TabMuro
        '
        Me.TabMuro.Controls.Add(Me.GrTerreno)
        Me.TabMuro.Controls.Add(Me.GrMuro)
        Me.TabMuro.Controls.Add(Me.ChMuro)
        Me.TabMuro.Location = New System.Drawing.Point(4, 22)
        Me.TabMuro.Name = "TabMuro"
        Me.TabMuro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMuro.Size = New System.Drawing.Size(361, 283)
        Me.TabMuro.TabIndex = 0
        Me.TabMuro.Text = "Terreno y muro"
        Me.TabMuro.UseVisualStyleBackColor = True
        '
        'GrTerreno
        '
        Me.GrTerreno.Controls.Add(Me.Label101)
        Me.GrTerreno.Controls.Add(Me.TTensionAdmisible_MPa)
        Me.GrTerreno.Controls.Add(Me.Label70)
        Me.GrTerreno.Controls.Add(Me.Label19)
        Me.GrTerreno.Controls.Add(Me.TTensionAdmisible)
        Me.GrTerreno.Controls.Add(Me.ChDeslizamiento)
        Me.GrTerreno.Controls.Add(Me.ChVuelco)
        Me.GrTerreno.Controls.Add(Me.LCoefRozamiento)
        Me.GrTerreno.Controls.Add(Me.TCoefRozamiento)
        Me.GrTerreno.Controls.Add(Me.LKa)
        Me.GrTerreno.Controls.Add(Me.BKa)
        Me.GrTerreno.Controls.Add(Me.TKa)
        Me.GrTerreno.Location = New System.Drawing.Point(13, 115)
        Me.GrTerreno.Name = "GrTerreno"
        Me.GrTerreno.Size = New System.Drawing.Size(342, 162)
        Me.GrTerreno.TabIndex = 20
        Me.GrTerreno.TabStop = False
        Me.GrTerreno.Text = "Propiedades del terreno"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label101.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label101.Location = New System.Drawing.Point(290, 25)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label101.Size = New System.Drawing.Size(29, 13)
        Me.Label101.TabIndex = 26
        Me.Label101.Text = "MPa"
        '
        'TTensionAdmisible_MPa
        '
        Me.TTensionAdmisible_MPa.Location = New System.Drawing.Point(222, 22)
        Me.TTensionAdmisible_MPa.Name = "TTensionAdmisible_MPa"
        Me.TTensionAdmisible_MPa.Size = New System.Drawing.Size(67, 20)
        Me.TTensionAdmisible_MPa.TabIndex = 25
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label70.Location = New System.Drawing.Point(170, 25)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(50, 13)
        Me.Label70.TabIndex = 24
        Me.Label70.Text = "kg/cm² ="
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Tensión admisible"
        '
        'TTensionAdmisible
        '
        Me.TTensionAdmisible.Location = New System.Drawing.Point(97, 22)
        Me.TTensionAdmisible.Name = "TTensionAdmisible"
        Me.TTensionAdmisible.Size = New System.Drawing.Size(67, 20)
        Me.TTensionAdmisible.TabIndex = 23
        '
        'ChDeslizamiento
        '
        Me.ChDeslizamiento.AutoSize = True
        Me.ChDeslizamiento.Location = New System.Drawing.Point(172, 93)
        Me.ChDeslizamiento.Name = "ChDeslizamiento"
        Me.ChDeslizamiento.Size = New System.Drawing.Size(143, 17)
        Me.ChDeslizamiento.TabIndex = 21
        Me.ChDeslizamiento.Text = "Comprobar deslizamiento"
        Me.ChDeslizamiento.UseVisualStyleBackColor = True
        '
        'ChVuelco
        '
        Me.ChVuelco.AutoSize = True
        Me.ChVuelco.Location = New System.Drawing.Point(37, 93)
        Me.ChVuelco.Name = "ChVuelco"
        Me.ChVuelco.Size = New System.Drawing.Size(112, 17)
        Me.ChVuelco.TabIndex = 20
        Me.ChVuelco.Text = "Comprobar vuelco"
        Me.ChVuelco.UseVisualStyleBackColor = True
        '
        'LCoefRozamiento
        '
        Me.LCoefRozamiento.AutoSize = True
        Me.LCoefRozamiento.Location = New System.Drawing.Point(38, 123)
        Me.LCoefRozamiento.Name = "LCoefRozamiento"
        Me.LCoefRozamiento.Size = New System.Drawing.Size(114, 13)
        Me.LCoefRozamiento.TabIndex = 3
        Me.LCoefRozamiento.Text = "Coeficiente rozamiento"
        '
        'TCoefRozamiento
        '
        Me.TCoefRozamiento.Location = New System.Drawing.Point(158, 120)
        Me.TCoefRozamiento.Name = "TCoefRozamiento"
        Me.TCoefRozamiento.Size = New System.Drawing.Size(67, 20)
        Me.TCoefRozamiento.TabIndex = 4
        '
        'LKa
        '
        Me.LKa.AutoSize = True
        Me.LKa.Location = New System.Drawing.Point(6, 63)
        Me.LKa.Name = "LKa"
        Me.LKa.Size = New System.Drawing.Size(151, 13)
        Me.LKa.TabIndex = 0
        Me.LKa.Text = "Coeficiente empuje activo Kah"
        '
        'BKa
        '
        Me.BKa.Location = New System.Drawing.Point(227, 60)
        Me.BKa.Name = "BKa"
        Me.BKa.Size = New System.Drawing.Size(37, 20)
        Me.BKa.TabIndex = 2
        Me.BKa.Text = "..."
        Me.BKa.UseVisualStyleBackColor = True
        '
        'TKa
        '
        Me.TKa.Location = New System.Drawing.Point(158, 60)
        Me.TKa.Name = "TKa"
        Me.TKa.Size = New System.Drawing.Size(67, 20)
        Me.TKa.TabIndex = 1
        '
        'GrMuro
        '
        Me.GrMuro.Controls.Add(Me.LLongitud)
        Me.GrMuro.Controls.Add(Me.TMuroU)
        Me.GrMuro.Controls.Add(Me.TMuroEspesor)
        Me.GrMuro.Controls.Add(Me.Label4)
        Me.GrMuro.Controls.Add(Me.Label5)
        Me.GrMuro.Controls.Add(Me.Label7)
        Me.GrMuro.Controls.Add(Me.Label8)
        Me.GrMuro.Location = New System.Drawing.Point(13, 39)
        Me.GrMuro.Name = "GrMuro"
        Me.GrMuro.Size = New System.Drawing.Size(342, 70)
        Me.GrMuro.TabIndex = 4
        Me.GrMuro.TabStop = False
        Me.GrMuro.Text = "Propiedades del muro"
        '
        'LLongitud
        '
        Me.LLongitud.AutoSize = True
        Me.LLongitud.BackColor = System.Drawing.Color.Transparent
        Me.LLongitud.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLongitud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLongitud.Location = New System.Drawing.Point(164, 20)
        Me.LLongitud.Name = "LLongitud"
        Me.LLongitud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLongitud.Size = New System.Drawing.Size(13, 13)
        Me.LLongitud.TabIndex = 19
        Me.LLongitud.Text = ".."
        '
        'TMuroU
        '
        Me.TMuroU.AcceptsReturn = True
        Me.TMuroU.BackColor = System.Drawing.Color.White
        Me.TMuroU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMuroU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMuroU.Location = New System.Drawing.Point(59, 17)
        Me.TMuroU.MaxLength = 0
        Me.TMuroU.Name = "TMuroU"
        Me.TMuroU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMuroU.Size = New System.Drawing.Size(56, 20)
        Me.TMuroU.TabIndex = 14
        '
        'TMuroEspesor
        '
        Me.TMuroEspesor.AcceptsReturn = True
        Me.TMuroEspesor.BackColor = System.Drawing.Color.White
        Me.TMuroEspesor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMuroEspesor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMuroEspesor.Location = New System.Drawing.Point(59, 40)
        Me.TMuroEspesor.MaxLength = 0
        Me.TMuroEspesor.Name = "TMuroEspesor"
        Me.TMuroEspesor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMuroEspesor.Size = New System.Drawing.Size(56, 20)
        Me.TMuroEspesor.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(117, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(11, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "U eje"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(117, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "m"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(11, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Espesor"
        '
        'ChMuro
        '
        Me.ChMuro.AutoSize = True
        Me.ChMuro.Location = New System.Drawing.Point(13, 16)
        Me.ChMuro.Name = "ChMuro"
        Me.ChMuro.Size = New System.Drawing.Size(196, 17)
        Me.ChMuro.TabIndex = 19
        Me.ChMuro.Text = "Muro sobre zapata en la dirección V"
        Me.ChMuro.UseVisualStyleBackColor = True
        '
        'TabPilares
        '
        Me.TabPilares.Controls.Add(Me.StrGrPilares)
        Me.TabPilares.Location = New System.Drawing.Point(4, 22)
        Me.TabPilares.Name = "TabPilares"
        Me.TabPilares.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPilares.Size = New System.Drawing.Size(361, 283)
        Me.TabPilares.TabIndex = 1
        Me.TabPilares.Text = "Pilares"
        Me.TabPilares.UseVisualStyleBackColor = True
        '
        'StrGrPilares
        '
        Me.StrGrPilares.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrPilares.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrPilares.Location = New System.Drawing.Point(3, 3)
        Me.StrGrPilares.MostrarPanelInferior = False
        Me.StrGrPilares.MostrarPanelSuperior = False
        Me.StrGrPilares.Name = "StrGrPilares"
        Me.StrGrPilares.PieActualizacionAutomatica = False
        Me.StrGrPilares.Size = New System.Drawing.Size(355, 277)
        Me.StrGrPilares.TabIndex = 0
        '
        'TabTipo
        '
        Me.TabTipo.Controls.Add(Me.GrExc)
        Me.TabTipo.Controls.Add(Me.GrCalizInterior)
        Me.TabTipo.Controls.Add(Me.GroupBox4)
        Me.TabTipo.Location = New System.Drawing.Point(4, 22)
        Me.TabTipo.Name = "TabTipo"
        Me.TabTipo.Size = New System.Drawing.Size(361, 283)
        Me.TabTipo.TabIndex = 2
        Me.TabTipo.Text = "Tipo"
        Me.TabTipo.UseVisualStyleBackColor = True
        '
        'GrExc
        '
        Me.GrExc.Controls.Add(Me.TExcVNeg)
        Me.GrExc.Controls.Add(Me.Label99)
        Me.GrExc.Controls.Add(Me.Label100)
        Me.GrExc.Controls.Add(Me.TExcUneg)
        Me.GrExc.Controls.Add(Me.Label97)
        Me.GrExc.Controls.Add(Me.Label98)
        Me.GrExc.Controls.Add(Me.TExcVPos)
        Me.GrExc.Controls.Add(Me.Label92)
        Me.GrExc.Controls.Add(Me.Label96)
        Me.GrExc.Controls.Add(Me.TExcUpos)
        Me.GrExc.Controls.Add(Me.Label79)
        Me.GrExc.Controls.Add(Me.Label83)
        Me.GrExc.Location = New System.Drawing.Point(3, 75)
        Me.GrExc.Name = "GrExc"
        Me.GrExc.Size = New System.Drawing.Size(355, 84)
        Me.GrExc.TabIndex = 5
        Me.GrExc.TabStop = False
        Me.GrExc.Text = "Excentricidad (sólo zapatas con un pilar)"
        '
        'TExcVNeg
        '
        Me.TExcVNeg.AcceptsReturn = True
        Me.TExcVNeg.BackColor = System.Drawing.Color.White
        Me.TExcVNeg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcVNeg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcVNeg.Location = New System.Drawing.Point(212, 48)
        Me.TExcVNeg.MaxLength = 0
        Me.TExcVNeg.Name = "TExcVNeg"
        Me.TExcVNeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcVNeg.Size = New System.Drawing.Size(56, 20)
        Me.TExcVNeg.TabIndex = 26
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label99.Location = New System.Drawing.Point(270, 51)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(15, 13)
        Me.Label99.TabIndex = 27
        Me.Label99.Text = "m"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label100.Location = New System.Drawing.Point(164, 50)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(44, 13)
        Me.Label100.TabIndex = 25
        Me.Label100.Text = "Exc. V -"
        '
        'TExcUneg
        '
        Me.TExcUneg.AcceptsReturn = True
        Me.TExcUneg.BackColor = System.Drawing.Color.White
        Me.TExcUneg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcUneg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcUneg.Location = New System.Drawing.Point(65, 48)
        Me.TExcUneg.MaxLength = 0
        Me.TExcUneg.Name = "TExcUneg"
        Me.TExcUneg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcUneg.Size = New System.Drawing.Size(56, 20)
        Me.TExcUneg.TabIndex = 23
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label97.Location = New System.Drawing.Point(123, 51)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(15, 13)
        Me.Label97.TabIndex = 24
        Me.Label97.Text = "m"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label98.Location = New System.Drawing.Point(17, 50)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(45, 13)
        Me.Label98.TabIndex = 22
        Me.Label98.Text = "Exc. U -"
        '
        'TExcVPos
        '
        Me.TExcVPos.AcceptsReturn = True
        Me.TExcVPos.BackColor = System.Drawing.Color.White
        Me.TExcVPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcVPos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcVPos.Location = New System.Drawing.Point(212, 26)
        Me.TExcVPos.MaxLength = 0
        Me.TExcVPos.Name = "TExcVPos"
        Me.TExcVPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcVPos.Size = New System.Drawing.Size(56, 20)
        Me.TExcVPos.TabIndex = 20
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label92.Location = New System.Drawing.Point(270, 29)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(15, 13)
        Me.Label92.TabIndex = 21
        Me.Label92.Text = "m"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label96.Location = New System.Drawing.Point(164, 28)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(47, 13)
        Me.Label96.TabIndex = 19
        Me.Label96.Text = "Exc. V +"
        '
        'TExcUpos
        '
        Me.TExcUpos.AcceptsReturn = True
        Me.TExcUpos.BackColor = System.Drawing.Color.White
        Me.TExcUpos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcUpos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcUpos.Location = New System.Drawing.Point(65, 26)
        Me.TExcUpos.MaxLength = 0
        Me.TExcUpos.Name = "TExcUpos"
        Me.TExcUpos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcUpos.Size = New System.Drawing.Size(56, 20)
        Me.TExcUpos.TabIndex = 17
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label79.Location = New System.Drawing.Point(123, 29)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(15, 13)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "m"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label83.Location = New System.Drawing.Point(17, 28)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(48, 13)
        Me.Label83.TabIndex = 16
        Me.Label83.Text = "Exc. U +"
        '
        'GrCalizInterior
        '
        Me.GrCalizInterior.Controls.Add(Me.Label104)
        Me.GrCalizInterior.Controls.Add(Me.TProfCalizForzado_m)
        Me.GrCalizInterior.Controls.Add(Me.Label102)
        Me.GrCalizInterior.Controls.Add(Me.Label103)
        Me.GrCalizInterior.Controls.Add(Me.Label53)
        Me.GrCalizInterior.Location = New System.Drawing.Point(3, 165)
        Me.GrCalizInterior.Name = "GrCalizInterior"
        Me.GrCalizInterior.Size = New System.Drawing.Size(355, 115)
        Me.GrCalizInterior.TabIndex = 4
        Me.GrCalizInterior.TabStop = False
        Me.GrCalizInterior.Text = "Caliz interior"
        '
        'Label104
        '
        Me.Label104.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label104.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label104.Location = New System.Drawing.Point(17, 75)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label104.Size = New System.Drawing.Size(332, 37)
        Me.Label104.TabIndex = 22
        Me.Label104.Text = "(Dejar en blanco para que el programa lo ponga en función en función del pilar)"
        '
        'TProfCalizForzado_m
        '
        Me.TProfCalizForzado_m.AcceptsReturn = True
        Me.TProfCalizForzado_m.BackColor = System.Drawing.Color.White
        Me.TProfCalizForzado_m.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProfCalizForzado_m.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProfCalizForzado_m.Location = New System.Drawing.Point(76, 52)
        Me.TProfCalizForzado_m.MaxLength = 0
        Me.TProfCalizForzado_m.Name = "TProfCalizForzado_m"
        Me.TProfCalizForzado_m.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProfCalizForzado_m.Size = New System.Drawing.Size(56, 20)
        Me.TProfCalizForzado_m.TabIndex = 20
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label102.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label102.Location = New System.Drawing.Point(138, 55)
        Me.Label102.Name = "Label102"
        Me.Label102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label102.Size = New System.Drawing.Size(15, 13)
        Me.Label102.TabIndex = 21
        Me.Label102.Text = "m"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label103.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label103.Location = New System.Drawing.Point(17, 55)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label103.Size = New System.Drawing.Size(53, 13)
        Me.Label103.TabIndex = 19
        Me.Label103.Text = "Prof. cáliz"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label53.Location = New System.Drawing.Point(17, 25)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(171, 13)
        Me.Label53.TabIndex = 2
        Me.Label53.Text = "Canto mínimo = Prof. cáliz + 0.45m"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RaConexionVainas)
        Me.GroupBox4.Controls.Add(Me.RaConexionCalizExterior)
        Me.GroupBox4.Controls.Add(Me.RaConexionCalizInterior)
        Me.GroupBox4.Controls.Add(Me.RaConexionEmpotrada)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(355, 66)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo de conexión"
        '
        'RaConexionVainas
        '
        Me.RaConexionVainas.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaConexionVainas.Image = My.Resources.Resources.ZapataVainas
        Me.RaConexionVainas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaConexionVainas.Location = New System.Drawing.Point(258, 19)
        Me.RaConexionVainas.Name = "RaConexionVainas"
        Me.RaConexionVainas.Size = New System.Drawing.Size(80, 40)
        Me.RaConexionVainas.TabIndex = 7
        Me.RaConexionVainas.Text = "Vainas"
        Me.RaConexionVainas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaConexionVainas.UseVisualStyleBackColor = True
        '
        'RaConexionCalizExterior
        '
        Me.RaConexionCalizExterior.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaConexionCalizExterior.Image = My.Resources.Resources.ZapataCalizExterior
        Me.RaConexionCalizExterior.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaConexionCalizExterior.Location = New System.Drawing.Point(174, 19)
        Me.RaConexionCalizExterior.Name = "RaConexionCalizExterior"
        Me.RaConexionCalizExterior.Size = New System.Drawing.Size(80, 40)
        Me.RaConexionCalizExterior.TabIndex = 6
        Me.RaConexionCalizExterior.Text = "Cáliz exterior"
        Me.RaConexionCalizExterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaConexionCalizExterior.UseVisualStyleBackColor = True
        '
        'RaConexionCalizInterior
        '
        Me.RaConexionCalizInterior.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaConexionCalizInterior.Image = My.Resources.Resources.ZapataCaliz
        Me.RaConexionCalizInterior.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaConexionCalizInterior.Location = New System.Drawing.Point(90, 19)
        Me.RaConexionCalizInterior.Name = "RaConexionCalizInterior"
        Me.RaConexionCalizInterior.Size = New System.Drawing.Size(80, 40)
        Me.RaConexionCalizInterior.TabIndex = 5
        Me.RaConexionCalizInterior.Text = "Cáliz interior"
        Me.RaConexionCalizInterior.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaConexionCalizInterior.UseVisualStyleBackColor = True
        '
        'RaConexionEmpotrada
        '
        Me.RaConexionEmpotrada.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaConexionEmpotrada.Checked = True
        Me.RaConexionEmpotrada.Image = My.Resources.Resources.ZapataEmpotrada
        Me.RaConexionEmpotrada.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaConexionEmpotrada.Location = New System.Drawing.Point(6, 19)
        Me.RaConexionEmpotrada.Name = "RaConexionEmpotrada"
        Me.RaConexionEmpotrada.Size = New System.Drawing.Size(80, 40)
        Me.RaConexionEmpotrada.TabIndex = 4
        Me.RaConexionEmpotrada.TabStop = True
        Me.RaConexionEmpotrada.Text = "In situ"
        Me.RaConexionEmpotrada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaConexionEmpotrada.UseVisualStyleBackColor = True
        '
        'GrGeometria
        '
        Me.GrGeometria.Controls.Add(Me.ChCuadrada)
        Me.GrGeometria.Controls.Add(Me.BDefinirForma)
        Me.GrGeometria.Controls.Add(Me.GrRectangular)
        Me.GrGeometria.Controls.Add(Me.RaOtraForma)
        Me.GrGeometria.Controls.Add(Me.RaRectangular)
        Me.GrGeometria.Location = New System.Drawing.Point(6, 93)
        Me.GrGeometria.Name = "GrGeometria"
        Me.GrGeometria.Size = New System.Drawing.Size(369, 107)
        Me.GrGeometria.TabIndex = 5
        Me.GrGeometria.TabStop = False
        Me.GrGeometria.Text = "Geometría de la zapata"
        '
        'ChCuadrada
        '
        Me.ChCuadrada.AutoSize = True
        Me.ChCuadrada.Location = New System.Drawing.Point(127, 20)
        Me.ChCuadrada.Name = "ChCuadrada"
        Me.ChCuadrada.Size = New System.Drawing.Size(72, 17)
        Me.ChCuadrada.TabIndex = 4
        Me.ChCuadrada.Text = "Cuadrada"
        Me.ChCuadrada.UseVisualStyleBackColor = True
        '
        'BDefinirForma
        '
        Me.BDefinirForma.Location = New System.Drawing.Point(13, 72)
        Me.BDefinirForma.Name = "BDefinirForma"
        Me.BDefinirForma.Size = New System.Drawing.Size(111, 23)
        Me.BDefinirForma.TabIndex = 3
        Me.BDefinirForma.Text = "Definir forma"
        Me.BDefinirForma.UseVisualStyleBackColor = True
        Me.BDefinirForma.Visible = False
        '
        'GrRectangular
        '
        Me.GrRectangular.Controls.Add(Me.TCanto)
        Me.GrRectangular.Controls.Add(Me.TAncho)
        Me.GrRectangular.Controls.Add(Me.TLargo)
        Me.GrRectangular.Controls.Add(Me.l_m_1)
        Me.GrRectangular.Controls.Add(Me.l_m_0)
        Me.GrRectangular.Controls.Add(Me.l_ancho)
        Me.GrRectangular.Controls.Add(Me.l_alto)
        Me.GrRectangular.Controls.Add(Me.Label1)
        Me.GrRectangular.Controls.Add(Me.Label2)
        Me.GrRectangular.Location = New System.Drawing.Point(205, 9)
        Me.GrRectangular.Name = "GrRectangular"
        Me.GrRectangular.Size = New System.Drawing.Size(140, 92)
        Me.GrRectangular.TabIndex = 2
        Me.GrRectangular.TabStop = False
        Me.GrRectangular.Text = "Dimensiones"
        '
        'TCanto
        '
        Me.TCanto.AcceptsReturn = True
        Me.TCanto.BackColor = System.Drawing.Color.White
        Me.TCanto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCanto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCanto.Location = New System.Drawing.Point(59, 63)
        Me.TCanto.MaxLength = 0
        Me.TCanto.Name = "TCanto"
        Me.TCanto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCanto.Size = New System.Drawing.Size(56, 20)
        Me.TCanto.TabIndex = 20
        '
        'TAncho
        '
        Me.TAncho.AcceptsReturn = True
        Me.TAncho.BackColor = System.Drawing.Color.White
        Me.TAncho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAncho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAncho.Location = New System.Drawing.Point(59, 17)
        Me.TAncho.MaxLength = 0
        Me.TAncho.Name = "TAncho"
        Me.TAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAncho.Size = New System.Drawing.Size(56, 20)
        Me.TAncho.TabIndex = 14
        '
        'TLargo
        '
        Me.TLargo.AcceptsReturn = True
        Me.TLargo.BackColor = System.Drawing.Color.White
        Me.TLargo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLargo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLargo.Location = New System.Drawing.Point(59, 40)
        Me.TLargo.MaxLength = 0
        Me.TLargo.Name = "TLargo"
        Me.TLargo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLargo.Size = New System.Drawing.Size(56, 20)
        Me.TLargo.TabIndex = 17
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.Color.Transparent
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(117, 66)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 21
        Me.l_m_1.Text = "m"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.Color.Transparent
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(117, 20)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 15
        Me.l_m_0.Text = "m"
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.Color.Transparent
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(11, 19)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(38, 13)
        Me.l_ancho.TabIndex = 13
        Me.l_ancho.Text = "Ancho"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.Color.Transparent
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(11, 66)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(35, 13)
        Me.l_alto.TabIndex = 19
        Me.l_alto.Text = "Canto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(117, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "m"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(11, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Largo"
        '
        'RaOtraForma
        '
        Me.RaOtraForma.AutoSize = True
        Me.RaOtraForma.Location = New System.Drawing.Point(13, 42)
        Me.RaOtraForma.Name = "RaOtraForma"
        Me.RaOtraForma.Size = New System.Drawing.Size(74, 17)
        Me.RaOtraForma.TabIndex = 1
        Me.RaOtraForma.Text = "Otra forma"
        Me.RaOtraForma.UseVisualStyleBackColor = True
        '
        'RaRectangular
        '
        Me.RaRectangular.AutoSize = True
        Me.RaRectangular.Checked = True
        Me.RaRectangular.Location = New System.Drawing.Point(13, 19)
        Me.RaRectangular.Name = "RaRectangular"
        Me.RaRectangular.Size = New System.Drawing.Size(111, 17)
        Me.RaRectangular.TabIndex = 0
        Me.RaRectangular.TabStop = True
        Me.RaRectangular.Text = "Planta rectangular"
        Me.RaRectangular.UseVisualStyleBackColor = True
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.Color.Transparent
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.Controls.Add(Me.LFck)
        Me.FrMaterial.Controls.Add(Me.LFyk)
        Me.FrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(6, 6)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(369, 81)
        Me.FrMaterial.TabIndex = 4
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
        '
        'BHormigon
        '
        Me.BHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.BHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHormigon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BHormigon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHormigon.Location = New System.Drawing.Point(6, 23)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHormigon.Size = New System.Drawing.Size(160, 23)
        Me.BHormigon.TabIndex = 0
        Me.BHormigon.UseVisualStyleBackColor = False
        '
        'BAcero
        '
        Me.BAcero.BackColor = System.Drawing.SystemColors.Control
        Me.BAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAcero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAcero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAcero.Location = New System.Drawing.Point(6, 51)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAcero.Size = New System.Drawing.Size(160, 23)
        Me.BAcero.TabIndex = 4
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.Color.Transparent
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(252, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 3
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.Color.Transparent
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(252, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 7
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.Color.Transparent
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(172, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 5
        Me.l_m_8.Text = "fyk"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.Color.Transparent
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(172, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 1
        Me.l_m_9.Text = "fck"
        '
        'LFck
        '
        Me.LFck.BackColor = System.Drawing.SystemColors.Control
        Me.LFck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFck.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFck.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFck.Location = New System.Drawing.Point(196, 24)
        Me.LFck.Name = "LFck"
        Me.LFck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFck.Size = New System.Drawing.Size(53, 21)
        Me.LFck.TabIndex = 2
        Me.LFck.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFyk
        '
        Me.LFyk.BackColor = System.Drawing.SystemColors.Control
        Me.LFyk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyk.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyk.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyk.Location = New System.Drawing.Point(196, 52)
        Me.LFyk.Name = "LFyk"
        Me.LFyk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyk.Size = New System.Drawing.Size(53, 21)
        Me.LFyk.TabIndex = 6
        Me.LFyk.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabAcciones
        '
        Me.TabAcciones.Controls.Add(Me.PanelHipotesis)
        Me.TabAcciones.Controls.Add(Me.LAcciones)
        Me.TabAcciones.Controls.Add(Me.TabCAcciones)
        Me.TabAcciones.Controls.Add(Me.LHipotesis)
        Me.TabAcciones.Location = New System.Drawing.Point(4, 22)
        Me.TabAcciones.Name = "TabAcciones"
        Me.TabAcciones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAcciones.Size = New System.Drawing.Size(381, 647)
        Me.TabAcciones.TabIndex = 1
        Me.TabAcciones.Text = "Acciones"
        Me.TabAcciones.UseVisualStyleBackColor = True
        '
        'PanelHipotesis
        '
        Me.PanelHipotesis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelHipotesis.Controls.Add(Me.LVHipotesis)
        Me.PanelHipotesis.Controls.Add(Me.TSHipo)
        Me.PanelHipotesis.Location = New System.Drawing.Point(6, 27)
        Me.PanelHipotesis.Name = "PanelHipotesis"
        Me.PanelHipotesis.Size = New System.Drawing.Size(369, 120)
        Me.PanelHipotesis.TabIndex = 0
        '
        'LVHipotesis
        '
        Me.LVHipotesis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVHipotesis.FullRowSelect = True
        Me.LVHipotesis.GridLines = True
        Me.LVHipotesis.HideSelection = False
        Me.LVHipotesis.Location = New System.Drawing.Point(0, 25)
        Me.LVHipotesis.Name = "LVHipotesis"
        Me.LVHipotesis.Size = New System.Drawing.Size(369, 95)
        Me.LVHipotesis.TabIndex = 1
        Me.LVHipotesis.UseCompatibleStateImageBehavior = False
        Me.LVHipotesis.View = System.Windows.Forms.View.Details
        '
        'TSHipo
        '
        Me.TSHipo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_HipotesisNueva, Me.TSB_HipotesisEditar, Me.TSB_HipotesisBorrar})
        Me.TSHipo.Location = New System.Drawing.Point(0, 0)
        Me.TSHipo.Name = "TSHipo"
        Me.TSHipo.Size = New System.Drawing.Size(369, 25)
        Me.TSHipo.TabIndex = 0
        Me.TSHipo.Text = "ToolStrip2"
        '
        'TSB_HipotesisNueva
        '
        Me.TSB_HipotesisNueva.Image = My.Resources.Resources.NewDocumentHS
        Me.TSB_HipotesisNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_HipotesisNueva.Name = "TSB_HipotesisNueva"
        Me.TSB_HipotesisNueva.Size = New System.Drawing.Size(58, 22)
        Me.TSB_HipotesisNueva.Text = "Nueva"
        '
        'TSB_HipotesisEditar
        '
        Me.TSB_HipotesisEditar.Image = My.Resources.Resources.openHS
        Me.TSB_HipotesisEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_HipotesisEditar.Name = "TSB_HipotesisEditar"
        Me.TSB_HipotesisEditar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_HipotesisEditar.Text = "Editar"
        '
        'TSB_HipotesisBorrar
        '
        Me.TSB_HipotesisBorrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_HipotesisBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_HipotesisBorrar.Name = "TSB_HipotesisBorrar"
        Me.TSB_HipotesisBorrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_HipotesisBorrar.Text = "Borrar"
        '
        'LAcciones
        '
        Me.LAcciones.AutoSize = True
        Me.LAcciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAcciones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAcciones.Location = New System.Drawing.Point(7, 155)
        Me.LAcciones.Name = "LAcciones"
        Me.LAcciones.Size = New System.Drawing.Size(283, 13)
        Me.LAcciones.TabIndex = 3
        Me.LAcciones.Text = "Acciones sin mayorar en cara superior de zapata"
        '
        'TabCAcciones
        '
        Me.TabCAcciones.Controls.Add(Me.TabEstructura)
        Me.TabCAcciones.Controls.Add(Me.TabTierras)
        Me.TabCAcciones.Location = New System.Drawing.Point(6, 175)
        Me.TabCAcciones.Name = "TabCAcciones"
        Me.TabCAcciones.SelectedIndex = 0
        Me.TabCAcciones.Size = New System.Drawing.Size(369, 316)
        Me.TabCAcciones.TabIndex = 2
        '
        'TabEstructura
        '
        Me.TabEstructura.Controls.Add(Me.GrAccionesPilares)
        Me.TabEstructura.Controls.Add(Me.GrAccionesMuro)
        Me.TabEstructura.Location = New System.Drawing.Point(4, 22)
        Me.TabEstructura.Name = "TabEstructura"
        Me.TabEstructura.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEstructura.Size = New System.Drawing.Size(361, 290)
        Me.TabEstructura.TabIndex = 0
        Me.TabEstructura.Text = "Estructura"
        Me.TabEstructura.UseVisualStyleBackColor = True
        '
        'GrAccionesPilares
        '
        Me.GrAccionesPilares.Controls.Add(Me.StrGrAccionesPilares)
        Me.GrAccionesPilares.Location = New System.Drawing.Point(6, 103)
        Me.GrAccionesPilares.Name = "GrAccionesPilares"
        Me.GrAccionesPilares.Size = New System.Drawing.Size(349, 181)
        Me.GrAccionesPilares.TabIndex = 1
        Me.GrAccionesPilares.TabStop = False
        Me.GrAccionesPilares.Text = "Pilares"
        '
        'StrGrAccionesPilares
        '
        Me.StrGrAccionesPilares.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrAccionesPilares.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrAccionesPilares.Location = New System.Drawing.Point(3, 16)
        Me.StrGrAccionesPilares.MostrarPanelInferior = False
        Me.StrGrAccionesPilares.MostrarPanelSuperior = False
        Me.StrGrAccionesPilares.Name = "StrGrAccionesPilares"
        Me.StrGrAccionesPilares.PieActualizacionAutomatica = False
        Me.StrGrAccionesPilares.Size = New System.Drawing.Size(343, 162)
        Me.StrGrAccionesPilares.TabIndex = 1
        '
        'GrAccionesMuro
        '
        Me.GrAccionesMuro.Controls.Add(Me.Label16)
        Me.GrAccionesMuro.Controls.Add(Me.Label17)
        Me.GrAccionesMuro.Controls.Add(Me.TMuroMV)
        Me.GrAccionesMuro.Controls.Add(Me.Label18)
        Me.GrAccionesMuro.Controls.Add(Me.Label14)
        Me.GrAccionesMuro.Controls.Add(Me.Label15)
        Me.GrAccionesMuro.Controls.Add(Me.TMuroQV)
        Me.GrAccionesMuro.Controls.Add(Me.Label13)
        Me.GrAccionesMuro.Controls.Add(Me.Label12)
        Me.GrAccionesMuro.Controls.Add(Me.TMuroMU)
        Me.GrAccionesMuro.Controls.Add(Me.Label11)
        Me.GrAccionesMuro.Controls.Add(Me.TMuroQU)
        Me.GrAccionesMuro.Controls.Add(Me.Label10)
        Me.GrAccionesMuro.Controls.Add(Me.TMuroN)
        Me.GrAccionesMuro.Controls.Add(Me.Label9)
        Me.GrAccionesMuro.Location = New System.Drawing.Point(6, 6)
        Me.GrAccionesMuro.Name = "GrAccionesMuro"
        Me.GrAccionesMuro.Size = New System.Drawing.Size(286, 91)
        Me.GrAccionesMuro.TabIndex = 0
        Me.GrAccionesMuro.TabStop = False
        Me.GrAccionesMuro.Text = "Muro"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(109, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "m·kN"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "M V"
        '
        'TMuroMV
        '
        Me.TMuroMV.Location = New System.Drawing.Point(38, 63)
        Me.TMuroMV.Name = "TMuroMV"
        Me.TMuroMV.Size = New System.Drawing.Size(68, 20)
        Me.TMuroMV.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(253, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "m·kN"
        Me.Label18.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(253, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "kN"
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(152, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Q V"
        Me.Label15.Visible = False
        '
        'TMuroQV
        '
        Me.TMuroQV.Location = New System.Drawing.Point(182, 42)
        Me.TMuroQV.Name = "TMuroQV"
        Me.TMuroQV.Size = New System.Drawing.Size(68, 20)
        Me.TMuroQV.TabIndex = 8
        Me.TMuroQV.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(109, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "kN"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Q U"
        '
        'TMuroMU
        '
        Me.TMuroMU.Location = New System.Drawing.Point(182, 63)
        Me.TMuroMU.Name = "TMuroMU"
        Me.TMuroMU.Size = New System.Drawing.Size(68, 20)
        Me.TMuroMU.TabIndex = 5
        Me.TMuroMU.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(152, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "M U"
        Me.Label11.Visible = False
        '
        'TMuroQU
        '
        Me.TMuroQU.Location = New System.Drawing.Point(38, 42)
        Me.TMuroQU.Name = "TMuroQU"
        Me.TMuroQU.Size = New System.Drawing.Size(68, 20)
        Me.TMuroQU.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(109, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "kN"
        '
        'TMuroN
        '
        Me.TMuroN.Location = New System.Drawing.Point(38, 21)
        Me.TMuroN.Name = "TMuroN"
        Me.TMuroN.Size = New System.Drawing.Size(68, 20)
        Me.TMuroN.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "N"
        '
        'TabTierras
        '
        Me.TabTierras.Controls.Add(Me.GroupBox5)
        Me.TabTierras.Controls.Add(Me.GrLiquido)
        Me.TabTierras.Controls.Add(Me.GrTierras)
        Me.TabTierras.Location = New System.Drawing.Point(4, 22)
        Me.TabTierras.Name = "TabTierras"
        Me.TabTierras.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTierras.Size = New System.Drawing.Size(361, 290)
        Me.TabTierras.TabIndex = 1
        Me.TabTierras.Text = "Tierras y líquido"
        Me.TabTierras.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.TSc)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 160)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(352, 52)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tierras + solera (parámetros generales)"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(149, 24)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(37, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "kN/m²"
        '
        'TSc
        '
        Me.TSc.Enabled = False
        Me.TSc.Location = New System.Drawing.Point(75, 21)
        Me.TSc.Name = "TSc"
        Me.TSc.Size = New System.Drawing.Size(68, 20)
        Me.TSc.TabIndex = 1
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(8, 24)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(21, 13)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "SC"
        '
        'GrLiquido
        '
        Me.GrLiquido.Controls.Add(Me.LLScLDcha)
        Me.GrLiquido.Controls.Add(Me.TScLDcha)
        Me.GrLiquido.Controls.Add(Me.LScLDcha)
        Me.GrLiquido.Controls.Add(Me.Label41)
        Me.GrLiquido.Controls.Add(Me.TScLIzda)
        Me.GrLiquido.Controls.Add(Me.LscLIzda)
        Me.GrLiquido.Location = New System.Drawing.Point(3, 84)
        Me.GrLiquido.Name = "GrLiquido"
        Me.GrLiquido.Size = New System.Drawing.Size(352, 70)
        Me.GrLiquido.TabIndex = 2
        Me.GrLiquido.TabStop = False
        Me.GrLiquido.Text = "Sobrecarga de líquido"
        '
        'LLScLDcha
        '
        Me.LLScLDcha.AutoSize = True
        Me.LLScLDcha.Location = New System.Drawing.Point(149, 46)
        Me.LLScLDcha.Name = "LLScLDcha"
        Me.LLScLDcha.Size = New System.Drawing.Size(37, 13)
        Me.LLScLDcha.TabIndex = 5
        Me.LLScLDcha.Text = "kN/m²"
        Me.LLScLDcha.Visible = False
        '
        'TScLDcha
        '
        Me.TScLDcha.Location = New System.Drawing.Point(75, 43)
        Me.TScLDcha.Name = "TScLDcha"
        Me.TScLDcha.Size = New System.Drawing.Size(68, 20)
        Me.TScLDcha.TabIndex = 4
        Me.TScLDcha.Visible = False
        '
        'LScLDcha
        '
        Me.LScLDcha.AutoSize = True
        Me.LScLDcha.Location = New System.Drawing.Point(8, 46)
        Me.LScLDcha.Name = "LScLDcha"
        Me.LScLDcha.Size = New System.Drawing.Size(63, 13)
        Me.LScLDcha.TabIndex = 3
        Me.LScLDcha.Text = "SC derecha"
        Me.LScLDcha.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(149, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(37, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "kN/m²"
        '
        'TScLIzda
        '
        Me.TScLIzda.Location = New System.Drawing.Point(75, 21)
        Me.TScLIzda.Name = "TScLIzda"
        Me.TScLIzda.Size = New System.Drawing.Size(68, 20)
        Me.TScLIzda.TabIndex = 1
        '
        'LscLIzda
        '
        Me.LscLIzda.AutoSize = True
        Me.LscLIzda.Location = New System.Drawing.Point(8, 24)
        Me.LscLIzda.Name = "LscLIzda"
        Me.LscLIzda.Size = New System.Drawing.Size(21, 13)
        Me.LscLIzda.TabIndex = 0
        Me.LscLIzda.Text = "SC"
        '
        'GrTierras
        '
        Me.GrTierras.Controls.Add(Me.LLScDcha)
        Me.GrTierras.Controls.Add(Me.TScDcha)
        Me.GrTierras.Controls.Add(Me.LScDcha)
        Me.GrTierras.Controls.Add(Me.Label45)
        Me.GrTierras.Controls.Add(Me.TScIzda)
        Me.GrTierras.Controls.Add(Me.LScIzda)
        Me.GrTierras.Location = New System.Drawing.Point(3, 6)
        Me.GrTierras.Name = "GrTierras"
        Me.GrTierras.Size = New System.Drawing.Size(352, 72)
        Me.GrTierras.TabIndex = 1
        Me.GrTierras.TabStop = False
        Me.GrTierras.Text = "Sobrecarga de tierras"
        '
        'LLScDcha
        '
        Me.LLScDcha.AutoSize = True
        Me.LLScDcha.Location = New System.Drawing.Point(149, 46)
        Me.LLScDcha.Name = "LLScDcha"
        Me.LLScDcha.Size = New System.Drawing.Size(37, 13)
        Me.LLScDcha.TabIndex = 5
        Me.LLScDcha.Text = "kN/m²"
        Me.LLScDcha.Visible = False
        '
        'TScDcha
        '
        Me.TScDcha.Location = New System.Drawing.Point(75, 43)
        Me.TScDcha.Name = "TScDcha"
        Me.TScDcha.Size = New System.Drawing.Size(68, 20)
        Me.TScDcha.TabIndex = 4
        Me.TScDcha.Visible = False
        '
        'LScDcha
        '
        Me.LScDcha.AutoSize = True
        Me.LScDcha.Location = New System.Drawing.Point(8, 46)
        Me.LScDcha.Name = "LScDcha"
        Me.LScDcha.Size = New System.Drawing.Size(63, 13)
        Me.LScDcha.TabIndex = 3
        Me.LScDcha.Text = "SC derecha"
        Me.LScDcha.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(149, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(37, 13)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "kN/m²"
        '
        'TScIzda
        '
        Me.TScIzda.Location = New System.Drawing.Point(75, 21)
        Me.TScIzda.Name = "TScIzda"
        Me.TScIzda.Size = New System.Drawing.Size(68, 20)
        Me.TScIzda.TabIndex = 1
        '
        'LScIzda
        '
        Me.LScIzda.AutoSize = True
        Me.LScIzda.Location = New System.Drawing.Point(8, 24)
        Me.LScIzda.Name = "LScIzda"
        Me.LScIzda.Size = New System.Drawing.Size(21, 13)
        Me.LScIzda.TabIndex = 0
        Me.LScIzda.Text = "SC"
        '
        'LHipotesis
        '
        Me.LHipotesis.AutoSize = True
        Me.LHipotesis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHipotesis.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LHipotesis.Location = New System.Drawing.Point(6, 11)
        Me.LHipotesis.Name = "LHipotesis"
        Me.LHipotesis.Size = New System.Drawing.Size(199, 13)
        Me.LHipotesis.TabIndex = 1
        Me.LHipotesis.Text = "Definición de hipótesis de cálculo"
        '
        'TabResultados
        '
        Me.TabResultados.Controls.Add(Me.GrResCaliz)
        Me.TabResultados.Controls.Add(Me.GroupBox7)
        Me.TabResultados.Controls.Add(Me.GroupBox6)
        Me.TabResultados.Controls.Add(Me.Punzonamiento)
        Me.TabResultados.Controls.Add(Me.GroupBox3)
        Me.TabResultados.Controls.Add(Me.GrDeslizamiento)
        Me.TabResultados.Controls.Add(Me.GrVuelco)
        Me.TabResultados.Controls.Add(Me.GroupBox2)
        Me.TabResultados.Controls.Add(Me.GroupBox1)
        Me.TabResultados.Controls.Add(Me.CoHipotesis)
        Me.TabResultados.Controls.Add(Me.Label6)
        Me.TabResultados.Controls.Add(Me.GrResumenFzas)
        Me.TabResultados.Location = New System.Drawing.Point(4, 22)
        Me.TabResultados.Name = "TabResultados"
        Me.TabResultados.Size = New System.Drawing.Size(381, 647)
        Me.TabResultados.TabIndex = 2
        Me.TabResultados.Text = "Resultados"
        Me.TabResultados.UseVisualStyleBackColor = True
        '
        'GrResCaliz
        '
        Me.GrResCaliz.Controls.Add(Me.LArmCalizVertical)
        Me.GrResCaliz.Controls.Add(Me.Label95)
        Me.GrResCaliz.Controls.Add(Me.LArmCalizInferior)
        Me.GrResCaliz.Controls.Add(Me.Label81)
        Me.GrResCaliz.Controls.Add(Me.LArmCalizCercosInf)
        Me.GrResCaliz.Controls.Add(Me.LArmCalizCercosSup)
        Me.GrResCaliz.Controls.Add(Me.Label93)
        Me.GrResCaliz.Controls.Add(Me.Label94)
        Me.GrResCaliz.Controls.Add(Me.Label91)
        Me.GrResCaliz.Controls.Add(Me.Label90)
        Me.GrResCaliz.Controls.Add(Me.Label88)
        Me.GrResCaliz.Controls.Add(Me.LCalizF3)
        Me.GrResCaliz.Controls.Add(Me.Label85)
        Me.GrResCaliz.Controls.Add(Me.LCalizF2)
        Me.GrResCaliz.Controls.Add(Me.LCalizF1)
        Me.GrResCaliz.Controls.Add(Me.Label56)
        Me.GrResCaliz.Controls.Add(Me.Label73)
        Me.GrResCaliz.Location = New System.Drawing.Point(200, 485)
        Me.GrResCaliz.Name = "GrResCaliz"
        Me.GrResCaliz.Size = New System.Drawing.Size(171, 159)
        Me.GrResCaliz.TabIndex = 29
        Me.GrResCaliz.TabStop = False
        Me.GrResCaliz.Text = "Cáliz"
        '
        'LArmCalizVertical
        '
        Me.LArmCalizVertical.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArmCalizVertical.Location = New System.Drawing.Point(109, 118)
        Me.LArmCalizVertical.Name = "LArmCalizVertical"
        Me.LArmCalizVertical.Size = New System.Drawing.Size(50, 18)
        Me.LArmCalizVertical.TabIndex = 37
        Me.LArmCalizVertical.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LArmCalizVertical, "Fza vertical bajo el cáliz")
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(6, 138)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(97, 13)
        Me.Label95.TabIndex = 36
        Me.Label95.Text = "Refuerzo bajo cáliz"
        Me.Label95.Visible = False
        '
        'LArmCalizInferior
        '
        Me.LArmCalizInferior.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArmCalizInferior.Location = New System.Drawing.Point(109, 137)
        Me.LArmCalizInferior.Name = "LArmCalizInferior"
        Me.LArmCalizInferior.Size = New System.Drawing.Size(50, 18)
        Me.LArmCalizInferior.TabIndex = 35
        Me.LArmCalizInferior.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LArmCalizInferior, "Fza vertical bajo el cáliz")
        Me.LArmCalizInferior.Visible = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(6, 119)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(85, 13)
        Me.Label81.TabIndex = 34
        Me.Label81.Text = "Barras verticales"
        '
        'LArmCalizCercosInf
        '
        Me.LArmCalizCercosInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArmCalizCercosInf.Location = New System.Drawing.Point(109, 99)
        Me.LArmCalizCercosInf.Name = "LArmCalizCercosInf"
        Me.LArmCalizCercosInf.Size = New System.Drawing.Size(50, 18)
        Me.LArmCalizCercosInf.TabIndex = 33
        Me.LArmCalizCercosInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LArmCalizCercosInf, "Fza horizontal parte inferior del cáliz")
        '
        'LArmCalizCercosSup
        '
        Me.LArmCalizCercosSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArmCalizCercosSup.Location = New System.Drawing.Point(109, 79)
        Me.LArmCalizCercosSup.Name = "LArmCalizCercosSup"
        Me.LArmCalizCercosSup.Size = New System.Drawing.Size(50, 18)
        Me.LArmCalizCercosSup.TabIndex = 32
        Me.LArmCalizCercosSup.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LArmCalizCercosSup, "Fza horizontal parte superior del cáliz")
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(6, 101)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(85, 13)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "Cercos inferiores"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(6, 82)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(91, 13)
        Me.Label94.TabIndex = 30
        Me.Label94.Text = "Cercos superiores"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(102, 55)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(21, 13)
        Me.Label91.TabIndex = 29
        Me.Label91.Text = "kN"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(102, 37)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(21, 13)
        Me.Label90.TabIndex = 28
        Me.Label90.Text = "kN"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(102, 19)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(21, 13)
        Me.Label88.TabIndex = 27
        Me.Label88.Text = "kN"
        '
        'LCalizF3
        '
        Me.LCalizF3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCalizF3.Location = New System.Drawing.Point(47, 54)
        Me.LCalizF3.Name = "LCalizF3"
        Me.LCalizF3.Size = New System.Drawing.Size(50, 18)
        Me.LCalizF3.TabIndex = 7
        Me.LCalizF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LCalizF3, "Fza vertical bajo el cáliz")
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 56)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(19, 13)
        Me.Label85.TabIndex = 6
        Me.Label85.Text = "F3"
        '
        'LCalizF2
        '
        Me.LCalizF2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCalizF2.Location = New System.Drawing.Point(47, 36)
        Me.LCalizF2.Name = "LCalizF2"
        Me.LCalizF2.Size = New System.Drawing.Size(50, 18)
        Me.LCalizF2.TabIndex = 5
        Me.LCalizF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LCalizF2, "Fza horizontal parte inferior del cáliz")
        '
        'LCalizF1
        '
        Me.LCalizF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCalizF1.Location = New System.Drawing.Point(47, 16)
        Me.LCalizF1.Name = "LCalizF1"
        Me.LCalizF1.Size = New System.Drawing.Size(50, 18)
        Me.LCalizF1.TabIndex = 4
        Me.LCalizF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LCalizF1, "Fza horizontal parte superior del cáliz")
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 38)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(19, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "F2"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(6, 19)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(19, 13)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "F1"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TNRedondosMinInf)
        Me.GroupBox7.Controls.Add(Me.TNRedondosMinSup)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 564)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(191, 62)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Otros"
        '
        'TNRedondosMinInf
        '
        Me.TNRedondosMinInf.AcceptsReturn = True
        Me.TNRedondosMinInf.BackColor = System.Drawing.Color.White
        Me.TNRedondosMinInf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRedondosMinInf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRedondosMinInf.Location = New System.Drawing.Point(150, 37)
        Me.TNRedondosMinInf.MaxLength = 0
        Me.TNRedondosMinInf.Name = "TNRedondosMinInf"
        Me.TNRedondosMinInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRedondosMinInf.Size = New System.Drawing.Size(36, 20)
        Me.TNRedondosMinInf.TabIndex = 16
        '
        'TNRedondosMinSup
        '
        Me.TNRedondosMinSup.AcceptsReturn = True
        Me.TNRedondosMinSup.BackColor = System.Drawing.Color.White
        Me.TNRedondosMinSup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRedondosMinSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRedondosMinSup.Location = New System.Drawing.Point(150, 16)
        Me.TNRedondosMinSup.MaxLength = 0
        Me.TNRedondosMinSup.Name = "TNRedondosMinSup"
        Me.TNRedondosMinSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRedondosMinSup.Size = New System.Drawing.Size(36, 20)
        Me.TNRedondosMinSup.TabIndex = 15
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 37)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(132, 13)
        Me.Label76.TabIndex = 3
        Me.Label76.Text = "Nº mínimo de redondos inf"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(6, 19)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(138, 13)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "Nº mínimo de redondos sup"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LInfoQ)
        Me.GroupBox6.Controls.Add(Me.Label84)
        Me.GroupBox6.Controls.Add(Me.LResQVd)
        Me.GroupBox6.Controls.Add(Me.Label86)
        Me.GroupBox6.Controls.Add(Me.Label87)
        Me.GroupBox6.Controls.Add(Me.LResQUd)
        Me.GroupBox6.Controls.Add(Me.Label89)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 485)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(191, 75)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cortante"
        '
        'LInfoQ
        '
        Me.LInfoQ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfoQ.Location = New System.Drawing.Point(11, 52)
        Me.LInfoQ.Name = "LInfoQ"
        Me.LInfoQ.Size = New System.Drawing.Size(140, 18)
        Me.LInfoQ.TabIndex = 7
        Me.LInfoQ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(131, 34)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(36, 13)
        Me.Label84.TabIndex = 5
        Me.Label84.Text = "kN/ml"
        '
        'LResQVd
        '
        Me.LResQVd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResQVd.Location = New System.Drawing.Point(66, 33)
        Me.LResQVd.Name = "LResQVd"
        Me.LResQVd.Size = New System.Drawing.Size(59, 18)
        Me.LResQVd.TabIndex = 4
        Me.LResQVd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(6, 37)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(28, 13)
        Me.Label86.TabIndex = 3
        Me.Label86.Text = "QVd"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(131, 16)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(36, 13)
        Me.Label87.TabIndex = 2
        Me.Label87.Text = "kN/ml"
        '
        'LResQUd
        '
        Me.LResQUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResQUd.Location = New System.Drawing.Point(66, 15)
        Me.LResQUd.Name = "LResQUd"
        Me.LResQUd.Size = New System.Drawing.Size(59, 18)
        Me.LResQUd.TabIndex = 1
        Me.LResQUd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(6, 19)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(29, 13)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "QUd"
        '
        'Punzonamiento
        '
        Me.Punzonamiento.Controls.Add(Me.Label61)
        Me.Punzonamiento.Controls.Add(Me.LOkPunzonamiento)
        Me.Punzonamiento.Controls.Add(Me.LPunzCds)
        Me.Punzonamiento.Controls.Add(Me.Label64)
        Me.Punzonamiento.Controls.Add(Me.LPunzTsd)
        Me.Punzonamiento.Controls.Add(Me.Label77)
        Me.Punzonamiento.Controls.Add(Me.Label78)
        Me.Punzonamiento.Controls.Add(Me.LPunzTrd)
        Me.Punzonamiento.Controls.Add(Me.Label80)
        Me.Punzonamiento.Location = New System.Drawing.Point(227, 278)
        Me.Punzonamiento.Name = "Punzonamiento"
        Me.Punzonamiento.Size = New System.Drawing.Size(144, 76)
        Me.Punzonamiento.TabIndex = 26
        Me.Punzonamiento.TabStop = False
        Me.Punzonamiento.Text = "Punzonamiento"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(107, 37)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(39, 13)
        Me.Label61.TabIndex = 9
        Me.Label61.Text = "N/mm²"
        '
        'LOkPunzonamiento
        '
        Me.LOkPunzonamiento.AutoSize = True
        Me.LOkPunzonamiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOkPunzonamiento.Location = New System.Drawing.Point(113, 55)
        Me.LOkPunzonamiento.Name = "LOkPunzonamiento"
        Me.LOkPunzonamiento.Size = New System.Drawing.Size(24, 13)
        Me.LOkPunzonamiento.TabIndex = 8
        Me.LOkPunzonamiento.Text = "OK"
        '
        'LPunzCds
        '
        Me.LPunzCds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunzCds.Location = New System.Drawing.Point(48, 54)
        Me.LPunzCds.Name = "LPunzCds"
        Me.LPunzCds.Size = New System.Drawing.Size(59, 18)
        Me.LPunzCds.TabIndex = 7
        Me.LPunzCds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 55)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(38, 13)
        Me.Label64.TabIndex = 6
        Me.Label64.Text = "C.D.S."
        '
        'LPunzTsd
        '
        Me.LPunzTsd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunzTsd.Location = New System.Drawing.Point(48, 36)
        Me.LPunzTsd.Name = "LPunzTsd"
        Me.LPunzTsd.Size = New System.Drawing.Size(59, 18)
        Me.LPunzTsd.TabIndex = 4
        Me.LPunzTsd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(6, 19)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(23, 13)
        Me.Label77.TabIndex = 3
        Me.Label77.Text = "Trd"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(107, 19)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(39, 13)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = "N/mm²"
        '
        'LPunzTrd
        '
        Me.LPunzTrd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPunzTrd.Location = New System.Drawing.Point(48, 18)
        Me.LPunzTrd.Name = "LPunzTrd"
        Me.LPunzTrd.Size = New System.Drawing.Size(59, 18)
        Me.LPunzTrd.TabIndex = 1
        Me.LPunzTrd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(6, 37)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(25, 13)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "Tsd"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LResAsInf)
        Me.GroupBox3.Controls.Add(Me.LResAsSup)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.CoDiametroInf)
        Me.GroupBox3.Controls.Add(Me.CoDiametroSup)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.l_m_37)
        Me.GroupBox3.Controls.Add(Me.LResRedondosInf)
        Me.GroupBox3.Controls.Add(Me.LResRedondosSup)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.LResMdInf)
        Me.GroupBox3.Controls.Add(Me.LInf)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.LResMdSup)
        Me.GroupBox3.Controls.Add(Me.LSup)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 419)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(368, 62)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Armadura"
        '
        'LResAsInf
        '
        Me.LResAsInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResAsInf.Location = New System.Drawing.Point(74, 36)
        Me.LResAsInf.Name = "LResAsInf"
        Me.LResAsInf.Size = New System.Drawing.Size(35, 18)
        Me.LResAsInf.TabIndex = 130
        Me.LResAsInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LResAsInf.Visible = False
        '
        'LResAsSup
        '
        Me.LResAsSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResAsSup.Location = New System.Drawing.Point(74, 18)
        Me.LResAsSup.Name = "LResAsSup"
        Me.LResAsSup.Size = New System.Drawing.Size(35, 18)
        Me.LResAsSup.TabIndex = 129
        Me.LResAsSup.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LResAsSup.Visible = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label75.Location = New System.Drawing.Point(340, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(23, 13)
        Me.Label75.TabIndex = 128
        Me.Label75.Text = "pml"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label72.Location = New System.Drawing.Point(340, 19)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(23, 13)
        Me.Label72.TabIndex = 127
        Me.Label72.Text = "pml"
        '
        'CoDiametroInf
        '
        Me.CoDiametroInf.BackColor = System.Drawing.Color.White
        Me.CoDiametroInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDiametroInf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroInf.Location = New System.Drawing.Point(294, 36)
        Me.CoDiametroInf.Name = "CoDiametroInf"
        Me.CoDiametroInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroInf.Size = New System.Drawing.Size(45, 21)
        Me.CoDiametroInf.TabIndex = 126
        '
        'CoDiametroSup
        '
        Me.CoDiametroSup.BackColor = System.Drawing.Color.White
        Me.CoDiametroSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroSup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDiametroSup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroSup.Location = New System.Drawing.Point(294, 14)
        Me.CoDiametroSup.Name = "CoDiametroSup"
        Me.CoDiametroSup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroSup.Size = New System.Drawing.Size(45, 21)
        Me.CoDiametroSup.TabIndex = 125
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(279, 37)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(15, 13)
        Me.Label47.TabIndex = 124
        Me.Label47.Text = "Ø"
        '
        'l_m_37
        '
        Me.l_m_37.AutoSize = True
        Me.l_m_37.BackColor = System.Drawing.Color.Transparent
        Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_37.Location = New System.Drawing.Point(279, 19)
        Me.l_m_37.Name = "l_m_37"
        Me.l_m_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_37.Size = New System.Drawing.Size(15, 13)
        Me.l_m_37.TabIndex = 123
        Me.l_m_37.Text = "Ø"
        '
        'LResRedondosInf
        '
        Me.LResRedondosInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResRedondosInf.Location = New System.Drawing.Point(244, 36)
        Me.LResRedondosInf.Name = "LResRedondosInf"
        Me.LResRedondosInf.Size = New System.Drawing.Size(35, 18)
        Me.LResRedondosInf.TabIndex = 7
        Me.LResRedondosInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LResRedondosSup
        '
        Me.LResRedondosSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResRedondosSup.Location = New System.Drawing.Point(244, 18)
        Me.LResRedondosSup.Name = "LResRedondosSup"
        Me.LResRedondosSup.Size = New System.Drawing.Size(35, 18)
        Me.LResRedondosSup.TabIndex = 6
        Me.LResRedondosSup.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(184, 37)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(47, 13)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "m·kN/ml"
        '
        'LResMdInf
        '
        Me.LResMdInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMdInf.Location = New System.Drawing.Point(119, 36)
        Me.LResMdInf.Name = "LResMdInf"
        Me.LResMdInf.Size = New System.Drawing.Size(59, 18)
        Me.LResMdInf.TabIndex = 4
        Me.LResMdInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LInf
        '
        Me.LInf.AutoSize = True
        Me.LInf.Location = New System.Drawing.Point(6, 37)
        Me.LInf.Name = "LInf"
        Me.LInf.Size = New System.Drawing.Size(56, 13)
        Me.LInf.TabIndex = 3
        Me.LInf.Text = "Md inferior"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(184, 19)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(47, 13)
        Me.Label74.TabIndex = 2
        Me.Label74.Text = "m·kN/ml"
        '
        'LResMdSup
        '
        Me.LResMdSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMdSup.Location = New System.Drawing.Point(119, 18)
        Me.LResMdSup.Name = "LResMdSup"
        Me.LResMdSup.Size = New System.Drawing.Size(59, 18)
        Me.LResMdSup.TabIndex = 1
        Me.LResMdSup.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LSup
        '
        Me.LSup.AutoSize = True
        Me.LSup.Location = New System.Drawing.Point(6, 19)
        Me.LSup.Name = "LSup"
        Me.LSup.Size = New System.Drawing.Size(62, 13)
        Me.LSup.TabIndex = 0
        Me.LSup.Text = "Md superior"
        '
        'GrDeslizamiento
        '
        Me.GrDeslizamiento.Controls.Add(Me.Label42)
        Me.GrDeslizamiento.Controls.Add(Me.LResNDesliza)
        Me.GrDeslizamiento.Controls.Add(Me.Label69)
        Me.GrDeslizamiento.Controls.Add(Me.LOkDeslizamiento)
        Me.GrDeslizamiento.Controls.Add(Me.LResCDSDeslizamiento)
        Me.GrDeslizamiento.Controls.Add(Me.Label50)
        Me.GrDeslizamiento.Controls.Add(Me.Label52)
        Me.GrDeslizamiento.Controls.Add(Me.LResAreaApoyada)
        Me.GrDeslizamiento.Controls.Add(Me.Label54)
        Me.GrDeslizamiento.Controls.Add(Me.Label55)
        Me.GrDeslizamiento.Controls.Add(Me.LResQDesliza)
        Me.GrDeslizamiento.Controls.Add(Me.Label58)
        Me.GrDeslizamiento.Location = New System.Drawing.Point(3, 358)
        Me.GrDeslizamiento.Name = "GrDeslizamiento"
        Me.GrDeslizamiento.Size = New System.Drawing.Size(368, 57)
        Me.GrDeslizamiento.TabIndex = 24
        Me.GrDeslizamiento.TabStop = False
        Me.GrDeslizamiento.Text = "Comprobación al deslizamiento"
        Me.GrDeslizamiento.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(184, 38)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(21, 13)
        Me.Label42.TabIndex = 11
        Me.Label42.Text = "kN"
        '
        'LResNDesliza
        '
        Me.LResNDesliza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResNDesliza.Location = New System.Drawing.Point(119, 37)
        Me.LResNDesliza.Name = "LResNDesliza"
        Me.LResNDesliza.Size = New System.Drawing.Size(59, 18)
        Me.LResNDesliza.TabIndex = 10
        Me.LResNDesliza.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 38)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 13)
        Me.Label69.TabIndex = 9
        Me.Label69.Text = "Axil minorado"
        '
        'LOkDeslizamiento
        '
        Me.LOkDeslizamiento.AutoSize = True
        Me.LOkDeslizamiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOkDeslizamiento.Location = New System.Drawing.Point(337, 37)
        Me.LOkDeslizamiento.Name = "LOkDeslizamiento"
        Me.LOkDeslizamiento.Size = New System.Drawing.Size(24, 13)
        Me.LOkDeslizamiento.TabIndex = 8
        Me.LOkDeslizamiento.Text = "OK"
        '
        'LResCDSDeslizamiento
        '
        Me.LResCDSDeslizamiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResCDSDeslizamiento.Location = New System.Drawing.Point(272, 36)
        Me.LResCDSDeslizamiento.Name = "LResCDSDeslizamiento"
        Me.LResCDSDeslizamiento.Size = New System.Drawing.Size(59, 18)
        Me.LResCDSDeslizamiento.TabIndex = 7
        Me.LResCDSDeslizamiento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(226, 37)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 13)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "C.D.S. "
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(340, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(18, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "m²"
        '
        'LResAreaApoyada
        '
        Me.LResAreaApoyada.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResAreaApoyada.Location = New System.Drawing.Point(272, 16)
        Me.LResAreaApoyada.Name = "LResAreaApoyada"
        Me.LResAreaApoyada.Size = New System.Drawing.Size(59, 18)
        Me.LResAreaApoyada.TabIndex = 4
        Me.LResAreaApoyada.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(224, 18)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(44, 13)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "Area ef."
        Me.ToolTip1.SetToolTip(Me.Label54, "Area efectiva de la zapata")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(184, 19)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(21, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "kN"
        '
        'LResQDesliza
        '
        Me.LResQDesliza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResQDesliza.Location = New System.Drawing.Point(119, 18)
        Me.LResQDesliza.Name = "LResQDesliza"
        Me.LResQDesliza.Size = New System.Drawing.Size(59, 18)
        Me.LResQDesliza.TabIndex = 1
        Me.LResQDesliza.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 19)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(96, 13)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Cortante mayorado"
        '
        'GrVuelco
        '
        Me.GrVuelco.Controls.Add(Me.LResMvolV)
        Me.GrVuelco.Controls.Add(Me.LResMEstV)
        Me.GrVuelco.Controls.Add(Me.LOkVuelco)
        Me.GrVuelco.Controls.Add(Me.LResCDSvuelco)
        Me.GrVuelco.Controls.Add(Me.Label62)
        Me.GrVuelco.Controls.Add(Me.Label63)
        Me.GrVuelco.Controls.Add(Me.LResMvolU)
        Me.GrVuelco.Controls.Add(Me.Label65)
        Me.GrVuelco.Controls.Add(Me.Label66)
        Me.GrVuelco.Controls.Add(Me.LResMEstU)
        Me.GrVuelco.Controls.Add(Me.Label68)
        Me.GrVuelco.Location = New System.Drawing.Point(3, 278)
        Me.GrVuelco.Name = "GrVuelco"
        Me.GrVuelco.Size = New System.Drawing.Size(218, 76)
        Me.GrVuelco.TabIndex = 23
        Me.GrVuelco.TabStop = False
        Me.GrVuelco.Text = "Comprobación al vuelco (mayorado)"
        Me.GrVuelco.Visible = False
        '
        'LResMvolV
        '
        Me.LResMvolV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMvolV.Location = New System.Drawing.Point(119, 36)
        Me.LResMvolV.Name = "LResMvolV"
        Me.LResMvolV.Size = New System.Drawing.Size(59, 18)
        Me.LResMvolV.TabIndex = 10
        Me.LResMvolV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LResMEstV
        '
        Me.LResMEstV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMEstV.Location = New System.Drawing.Point(119, 18)
        Me.LResMEstV.Name = "LResMEstV"
        Me.LResMEstV.Size = New System.Drawing.Size(59, 18)
        Me.LResMEstV.TabIndex = 9
        Me.LResMEstV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LOkVuelco
        '
        Me.LOkVuelco.AutoSize = True
        Me.LOkVuelco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOkVuelco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOkVuelco.Location = New System.Drawing.Point(184, 55)
        Me.LOkVuelco.Name = "LOkVuelco"
        Me.LOkVuelco.Size = New System.Drawing.Size(24, 13)
        Me.LOkVuelco.TabIndex = 8
        Me.LOkVuelco.Text = "OK"
        '
        'LResCDSvuelco
        '
        Me.LResCDSvuelco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResCDSvuelco.Location = New System.Drawing.Point(119, 54)
        Me.LResCDSvuelco.Name = "LResCDSvuelco"
        Me.LResCDSvuelco.Size = New System.Drawing.Size(59, 18)
        Me.LResCDSvuelco.TabIndex = 7
        Me.LResCDSvuelco.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(70, 55)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(38, 13)
        Me.Label62.TabIndex = 6
        Me.Label62.Text = "C.D.S."
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(184, 37)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 13)
        Me.Label63.TabIndex = 5
        Me.Label63.Text = "m·kN"
        '
        'LResMvolU
        '
        Me.LResMvolU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMvolU.Location = New System.Drawing.Point(58, 36)
        Me.LResMvolU.Name = "LResMvolU"
        Me.LResMvolU.Size = New System.Drawing.Size(60, 18)
        Me.LResMvolU.TabIndex = 4
        Me.LResMvolU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(6, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(37, 13)
        Me.Label65.TabIndex = 3
        Me.Label65.Text = "M.Est."
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(184, 19)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(32, 13)
        Me.Label66.TabIndex = 2
        Me.Label66.Text = "m·kN"
        '
        'LResMEstU
        '
        Me.LResMEstU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMEstU.Location = New System.Drawing.Point(58, 18)
        Me.LResMEstU.Name = "LResMEstU"
        Me.LResMEstU.Size = New System.Drawing.Size(59, 18)
        Me.LResMEstU.TabIndex = 1
        Me.LResMEstU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(6, 37)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(37, 13)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "M.Vol."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.LResEg)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.LResLE)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.LResLZ)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.LResTmaxima125)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.LResTmaxima)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.LResTmedia)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 76)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resumen de tensiones transmitidas al terreno"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(337, 55)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(15, 13)
        Me.Label49.TabIndex = 17
        Me.Label49.Text = "m"
        '
        'LResEg
        '
        Me.LResEg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResEg.Location = New System.Drawing.Point(272, 54)
        Me.LResEg.Name = "LResEg"
        Me.LResEg.Size = New System.Drawing.Size(59, 18)
        Me.LResEg.TabIndex = 16
        Me.LResEg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(247, 55)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(19, 13)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "eg"
        Me.ToolTip1.SetToolTip(Me.Label51, "Excentricidad momento resultante respecto a g")
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(337, 37)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(15, 13)
        Me.Label46.TabIndex = 14
        Me.Label46.Text = "m"
        '
        'LResLE
        '
        Me.LResLE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResLE.Location = New System.Drawing.Point(272, 36)
        Me.LResLE.Name = "LResLE"
        Me.LResLE.Size = New System.Drawing.Size(59, 18)
        Me.LResLE.TabIndex = 13
        Me.LResLE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(247, 37)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(20, 13)
        Me.Label48.TabIndex = 12
        Me.Label48.Text = "LE"
        Me.ToolTip1.SetToolTip(Me.Label48, "Longitud de zapata efectiva")
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(337, 19)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(15, 13)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "m"
        '
        'LResLZ
        '
        Me.LResLZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResLZ.Location = New System.Drawing.Point(272, 18)
        Me.LResLZ.Name = "LResLZ"
        Me.LResLZ.Size = New System.Drawing.Size(59, 18)
        Me.LResLZ.TabIndex = 10
        Me.LResLZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(247, 19)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 13)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "LZ"
        Me.ToolTip1.SetToolTip(Me.Label37, "Longitud de zapata")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(184, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(41, 13)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "kg/cm²"
        '
        'LResTmaxima125
        '
        Me.LResTmaxima125.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResTmaxima125.Location = New System.Drawing.Point(119, 54)
        Me.LResTmaxima125.Name = "LResTmaxima125"
        Me.LResTmaxima125.Size = New System.Drawing.Size(59, 18)
        Me.LResTmaxima125.TabIndex = 7
        Me.LResTmaxima125.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(109, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "Tensión máxima/1.25"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(184, 37)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 13)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "kg/cm²"
        '
        'LResTmaxima
        '
        Me.LResTmaxima.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResTmaxima.Location = New System.Drawing.Point(119, 36)
        Me.LResTmaxima.Name = "LResTmaxima"
        Me.LResTmaxima.Size = New System.Drawing.Size(59, 18)
        Me.LResTmaxima.TabIndex = 4
        Me.LResTmaxima.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 37)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Tensión máxima"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(184, 19)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(41, 13)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = "kg/cm²"
        '
        'LResTmedia
        '
        Me.LResTmedia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResTmedia.Location = New System.Drawing.Point(119, 18)
        Me.LResTmedia.Name = "LResTmedia"
        Me.LResTmedia.Size = New System.Drawing.Size(59, 18)
        Me.LResTmedia.TabIndex = 1
        Me.LResTmedia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 19)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(76, 13)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Tensión media"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LResVolumen)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.LResAreaPlanta)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 42)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Geometría"
        '
        'LResVolumen
        '
        Me.LResVolumen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResVolumen.Location = New System.Drawing.Point(222, 16)
        Me.LResVolumen.Name = "LResVolumen"
        Me.LResVolumen.Size = New System.Drawing.Size(59, 18)
        Me.LResVolumen.TabIndex = 16
        Me.LResVolumen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(8, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(61, 13)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "Area planta"
        '
        'LResAreaPlanta
        '
        Me.LResAreaPlanta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResAreaPlanta.Location = New System.Drawing.Point(73, 15)
        Me.LResAreaPlanta.Name = "LResAreaPlanta"
        Me.LResAreaPlanta.Size = New System.Drawing.Size(59, 18)
        Me.LResAreaPlanta.TabIndex = 13
        Me.LResAreaPlanta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(284, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(18, 13)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "m³"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(135, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 13)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "m²"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(168, 17)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 13)
        Me.Label35.TabIndex = 15
        Me.Label35.Text = "Volumen"
        '
        'CoHipotesis
        '
        Me.CoHipotesis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoHipotesis.FormattingEnabled = True
        Me.CoHipotesis.Location = New System.Drawing.Point(76, 12)
        Me.CoHipotesis.Name = "CoHipotesis"
        Me.CoHipotesis.Size = New System.Drawing.Size(295, 21)
        Me.CoHipotesis.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(3, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Hipótesis"
        '
        'GrResumenFzas
        '
        Me.GrResumenFzas.Controls.Add(Me.Label23)
        Me.GrResumenFzas.Controls.Add(Me.LResMU)
        Me.GrResumenFzas.Controls.Add(Me.Label29)
        Me.GrResumenFzas.Controls.Add(Me.Label34)
        Me.GrResumenFzas.Controls.Add(Me.LResMV)
        Me.GrResumenFzas.Controls.Add(Me.Label38)
        Me.GrResumenFzas.Controls.Add(Me.Label20)
        Me.GrResumenFzas.Controls.Add(Me.LResQV)
        Me.GrResumenFzas.Controls.Add(Me.Label36)
        Me.GrResumenFzas.Controls.Add(Me.Label28)
        Me.GrResumenFzas.Controls.Add(Me.LResQU)
        Me.GrResumenFzas.Controls.Add(Me.Label30)
        Me.GrResumenFzas.Controls.Add(Me.Label25)
        Me.GrResumenFzas.Controls.Add(Me.LResN)
        Me.GrResumenFzas.Controls.Add(Me.Label27)
        Me.GrResumenFzas.Controls.Add(Me.Label22)
        Me.GrResumenFzas.Controls.Add(Me.LResRestoFzaVertical)
        Me.GrResumenFzas.Controls.Add(Me.Label24)
        Me.GrResumenFzas.Controls.Add(Me.Label21)
        Me.GrResumenFzas.Controls.Add(Me.LResPesoPropio)
        Me.GrResumenFzas.Controls.Add(Me.Label3)
        Me.GrResumenFzas.Location = New System.Drawing.Point(3, 83)
        Me.GrResumenFzas.Name = "GrResumenFzas"
        Me.GrResumenFzas.Size = New System.Drawing.Size(368, 111)
        Me.GrResumenFzas.TabIndex = 0
        Me.GrResumenFzas.TabStop = False
        Me.GrResumenFzas.Text = "Resumen de acciones bajo la zapata"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(284, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "m·kN"
        '
        'LResMU
        '
        Me.LResMU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMU.Location = New System.Drawing.Point(222, 85)
        Me.LResMU.Name = "LResMU"
        Me.LResMU.Size = New System.Drawing.Size(59, 18)
        Me.LResMU.TabIndex = 25
        Me.LResMU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(188, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(30, 13)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "MUg"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(135, 86)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 13)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "m·kN"
        '
        'LResMV
        '
        Me.LResMV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResMV.Location = New System.Drawing.Point(73, 85)
        Me.LResMV.Name = "LResMV"
        Me.LResMV.Size = New System.Drawing.Size(59, 18)
        Me.LResMV.TabIndex = 22
        Me.LResMV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(38, 86)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 13)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "MVg"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(284, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "kN"
        '
        'LResQV
        '
        Me.LResQV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResQV.Location = New System.Drawing.Point(222, 67)
        Me.LResQV.Name = "LResQV"
        Me.LResQV.Size = New System.Drawing.Size(59, 18)
        Me.LResQV.TabIndex = 19
        Me.LResQV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(188, 68)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 13)
        Me.Label36.TabIndex = 18
        Me.Label36.Text = "QVg"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(135, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 13)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "kN"
        '
        'LResQU
        '
        Me.LResQU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResQU.Location = New System.Drawing.Point(73, 67)
        Me.LResQU.Name = "LResQU"
        Me.LResQU.Size = New System.Drawing.Size(59, 18)
        Me.LResQU.TabIndex = 10
        Me.LResQU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(38, 68)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "QUg"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(135, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "kN"
        '
        'LResN
        '
        Me.LResN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResN.Location = New System.Drawing.Point(73, 49)
        Me.LResN.Name = "LResN"
        Me.LResN.Size = New System.Drawing.Size(59, 18)
        Me.LResN.TabIndex = 7
        Me.LResN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(38, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Ng"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(284, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "kN"
        '
        'LResRestoFzaVertical
        '
        Me.LResRestoFzaVertical.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResRestoFzaVertical.Location = New System.Drawing.Point(222, 18)
        Me.LResRestoFzaVertical.Name = "LResRestoFzaVertical"
        Me.LResRestoFzaVertical.Size = New System.Drawing.Size(59, 18)
        Me.LResRestoFzaVertical.TabIndex = 4
        Me.LResRestoFzaVertical.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(170, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Resto N"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(135, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "kN"
        '
        'LResPesoPropio
        '
        Me.LResPesoPropio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResPesoPropio.Location = New System.Drawing.Point(73, 18)
        Me.LResPesoPropio.Name = "LResPesoPropio"
        Me.LResPesoPropio.Size = New System.Drawing.Size(59, 18)
        Me.LResPesoPropio.TabIndex = 1
        Me.LResPesoPropio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Peso propio"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.TSB_Calcular, Me.ToolStripSeparator4, Me.TSB_Imprimir, Me.ToolStripSeparator12, Me.ToolStripLabel2, Me.TNombre, Me.ToolStripSplitButton1, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.CoTipoZapata, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(992, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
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
        Me.ToolStripSeparator4.Visible = False
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripMenuItem, Me.VistaPreviaToolStripMenuItem, Me.ToolStripSeparator10, Me.ImpresoraToolStripMenuItem})
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'VistaPreviaToolStripMenuItem
        '
        Me.VistaPreviaToolStripMenuItem.Image = My.Resources.Resources.PrintPreviewHS
        Me.VistaPreviaToolStripMenuItem.Name = "VistaPreviaToolStripMenuItem"
        Me.VistaPreviaToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.VistaPreviaToolStripMenuItem.Text = "Vista previa"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(138, 6)
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(44, 22)
        Me.ToolStripLabel2.Text = "Nombre"
        '
        'TNombre
        '
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton1.Text = "Opciones"
        Me.ToolStripSplitButton1.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripLabel3.Text = "Tipo de zapata"
        '
        'CoTipoZapata
        '
        Me.CoTipoZapata.Name = "CoTipoZapata"
        Me.CoTipoZapata.Size = New System.Drawing.Size(121, 25)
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
        'SplitC
        '
        Me.SplitC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitC.Location = New System.Drawing.Point(407, 33)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.PictPlanta)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.HS1)
        Me.SplitC.Panel2.Controls.Add(Me.VS1)
        Me.SplitC.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitC.Panel2.Controls.Add(Me.Pict3D)
        Me.SplitC.Size = New System.Drawing.Size(573, 671)
        Me.SplitC.SplitterDistance = 300
        Me.SplitC.TabIndex = 7
        '
        'PictPlanta
        '
        Me.PictPlanta.BackColor = System.Drawing.Color.White
        Me.PictPlanta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictPlanta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictPlanta.Location = New System.Drawing.Point(0, 0)
        Me.PictPlanta.Name = "PictPlanta"
        Me.PictPlanta.Size = New System.Drawing.Size(573, 300)
        Me.PictPlanta.TabIndex = 6
        Me.PictPlanta.TabStop = False
        '
        'HS1
        '
        Me.HS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HS1.Location = New System.Drawing.Point(0, 350)
        Me.HS1.Maximum = 369
        Me.HS1.Name = "HS1"
        Me.HS1.Size = New System.Drawing.Size(556, 17)
        Me.HS1.TabIndex = 8
        Me.HS1.Value = 70
        '
        'VS1
        '
        Me.VS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VS1.LargeChange = 5
        Me.VS1.Location = New System.Drawing.Point(556, 25)
        Me.VS1.Maximum = 94
        Me.VS1.Minimum = -90
        Me.VS1.Name = "VS1"
        Me.VS1.Size = New System.Drawing.Size(17, 328)
        Me.VS1.TabIndex = 8
        Me.VS1.Value = 35
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Mano, Me.TSB_Centrar, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator3, Me.TSB_ImprimirDiagrama, Me.ToolStripSeparator5, Me.TSB_CopiarDibujo, Me.ToolStripSeparator6, Me.ToolStripSplitButton2, Me.ToolStripSeparator7, Me.ToolStripLabel1, Me.TEscalaLey})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(573, 25)
        Me.ToolStrip2.TabIndex = 8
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
        Me.TSB_ImprimirDiagrama.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_DiagramaImprimir, Me.TSB_DiagramaVistaPrevia, Me.ToolStripSeparator8, Me.TSB_DiagramaImpresora, Me.ToolStripSeparator11, Me.ChOmitirPlanta})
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
        Me.TSB_DiagramaImprimir.Size = New System.Drawing.Size(220, 22)
        Me.TSB_DiagramaImprimir.Text = "Imprimir"
        '
        'TSB_DiagramaVistaPrevia
        '
        Me.TSB_DiagramaVistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
        Me.TSB_DiagramaVistaPrevia.Name = "TSB_DiagramaVistaPrevia"
        Me.TSB_DiagramaVistaPrevia.Size = New System.Drawing.Size(220, 22)
        Me.TSB_DiagramaVistaPrevia.Text = "Vista previa"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(217, 6)
        '
        'TSB_DiagramaImpresora
        '
        Me.TSB_DiagramaImpresora.Image = My.Resources.Resources.PrintSetupHS
        Me.TSB_DiagramaImpresora.Name = "TSB_DiagramaImpresora"
        Me.TSB_DiagramaImpresora.Size = New System.Drawing.Size(220, 22)
        Me.TSB_DiagramaImpresora.Text = "Impresora"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(217, 6)
        '
        'ChOmitirPlanta
        '
        Me.ChOmitirPlanta.CheckOnClick = True
        Me.ChOmitirPlanta.Name = "ChOmitirPlanta"
        Me.ChOmitirPlanta.Size = New System.Drawing.Size(220, 22)
        Me.ChOmitirPlanta.Text = "Omitir planta en la impresión"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerValoresMenuItem, Me.VerEjesMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton2.Text = "Opciones"
        '
        'VerValoresMenuItem
        '
        Me.VerValoresMenuItem.Checked = True
        Me.VerValoresMenuItem.CheckOnClick = True
        Me.VerValoresMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerValoresMenuItem.Name = "VerValoresMenuItem"
        Me.VerValoresMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.VerValoresMenuItem.Text = "Ver valores"
        '
        'VerEjesMenuItem
        '
        Me.VerEjesMenuItem.Checked = True
        Me.VerEjesMenuItem.CheckOnClick = True
        Me.VerEjesMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerEjesMenuItem.Name = "VerEjesMenuItem"
        Me.VerEjesMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.VerEjesMenuItem.Text = "Ver ejes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel1.Text = "Escala ley"
        '
        'TEscalaLey
        '
        Me.TEscalaLey.Name = "TEscalaLey"
        Me.TEscalaLey.Size = New System.Drawing.Size(40, 25)
        Me.TEscalaLey.Text = "1"
        '
        'Pict3D
        '
        Me.Pict3D.BackColor = System.Drawing.Color.White
        Me.Pict3D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pict3D.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pict3D.Location = New System.Drawing.Point(0, 0)
        Me.Pict3D.Name = "Pict3D"
        Me.Pict3D.Size = New System.Drawing.Size(573, 367)
        Me.Pict3D.TabIndex = 7
        Me.Pict3D.TabStop = False
        '
        'FZapata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 716)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabC)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FZapata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zapata"
        Me.TabC.ResumeLayout(False)
        Me.TabMatGeo.ResumeLayout(False)
        Me.TabCElementos.ResumeLayout(False)
        Me.TabMuro.ResumeLayout(False)
        Me.TabMuro.PerformLayout()
        Me.GrTerreno.ResumeLayout(False)
        Me.GrTerreno.PerformLayout()
        Me.GrMuro.ResumeLayout(False)
        Me.GrMuro.PerformLayout()
        Me.TabPilares.ResumeLayout(False)
        Me.TabTipo.ResumeLayout(False)
        Me.GrExc.ResumeLayout(False)
        Me.GrExc.PerformLayout()
        Me.GrCalizInterior.ResumeLayout(False)
        Me.GrCalizInterior.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GrGeometria.ResumeLayout(False)
        Me.GrGeometria.PerformLayout()
        Me.GrRectangular.ResumeLayout(False)
        Me.GrRectangular.PerformLayout()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.TabAcciones.ResumeLayout(False)
        Me.TabAcciones.PerformLayout()
        Me.PanelHipotesis.ResumeLayout(False)
        Me.PanelHipotesis.PerformLayout()
        Me.TSHipo.ResumeLayout(False)
        Me.TSHipo.PerformLayout()
        Me.TabCAcciones.ResumeLayout(False)
        Me.TabEstructura.ResumeLayout(False)
        Me.GrAccionesPilares.ResumeLayout(False)
        Me.GrAccionesMuro.ResumeLayout(False)
        Me.GrAccionesMuro.PerformLayout()
        Me.TabTierras.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GrLiquido.ResumeLayout(False)
        Me.GrLiquido.PerformLayout()
        Me.GrTierras.ResumeLayout(False)
        Me.GrTierras.PerformLayout()
        Me.TabResultados.ResumeLayout(False)
        Me.TabResultados.PerformLayout()
        Me.GrResCaliz.ResumeLayout(False)
        Me.GrResCaliz.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Punzonamiento.ResumeLayout(False)
        Me.Punzonamiento.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrDeslizamiento.ResumeLayout(False)
        Me.GrDeslizamiento.PerformLayout()
        Me.GrVuelco.ResumeLayout(False)
        Me.GrVuelco.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrResumenFzas.ResumeLayout(False)
        Me.GrResumenFzas.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        Me.SplitC.ResumeLayout(False)
        CType(Me.PictPlanta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.Pict3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
