Partial Class FSolicitacionesNormales
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSolicitacionesNormales))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabSeccion = New System.Windows.Forms.TabPage()
        Me.PanelSeccion = New System.Windows.Forms.Panel()
        Me.PictSeccion = New System.Windows.Forms.PictureBox()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.TSB_SeccionMano = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionCentrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.PictSeccionCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_SeccionVerG = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionVerFN = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionVerCurvatura = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionCurvaturaMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionCurvaturaMenos = New System.Windows.Forms.ToolStripButton()
        Me.LSeparacion = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_SeccionCurvSeparacionMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SeccionCurvSeparacionMenos = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BAsMinima = New System.Windows.Forms.Button()
        Me.LLLCoefMax = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.LCoefMax = New System.Windows.Forms.Label()
        Me.P_As_Total = New System.Windows.Forms.Label()
        Me.LLCoefMax = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.LLCuentia = New System.Windows.Forms.Label()
        Me.LLLd = New System.Windows.Forms.Label()
        Me.LCuantia = New System.Windows.Forms.Label()
        Me.Ld = New System.Windows.Forms.Label()
        Me.l_m_22 = New System.Windows.Forms.Label()
        Me.LCantoTotal = New System.Windows.Forms.Label()
        Me.LTipoElemento = New System.Windows.Forms.Label()
        Me.l_m_30 = New System.Windows.Forms.Label()
        Me.LLd = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Armado = New System.Windows.Forms.ToolStripButton()
        Me.CoSubseccion = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Girar = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_GirarMas = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_GirarMenos = New System.Windows.Forms.ToolStripMenuItem()
        Me.TST_Giro = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabAcciones = New System.Windows.Forms.TabPage()
        Me.StrGr = New TelreVia.StrGrid()
        Me.PanelAcciones = New System.Windows.Forms.Panel()
        Me.BPandeo = New System.Windows.Forms.Button()
        Me.LU_3 = New System.Windows.Forms.Label()
        Me.LU_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LNdEn = New System.Windows.Forms.Label()
        Me.LMdEn = New System.Windows.Forms.Label()
        Me.TabMateriales = New System.Windows.Forms.TabPage()
        Me.LDefTraccionHormigon = New System.Windows.Forms.Label()
        Me.TDefTraccionHormigon = New System.Windows.Forms.TextBox()
        Me.ChLimitarDefTraccionHormigon = New System.Windows.Forms.CheckBox()
        Me.ChResistenciasCaracteristicas = New System.Windows.Forms.CheckBox()
        Me.LvMateriales = New System.Windows.Forms.ListView()
        Me.ColNumero = New System.Windows.Forms.ColumnHeader()
        Me.ColTipo = New System.Windows.Forms.ColumnHeader()
        Me.ColNombre = New System.Windows.Forms.ColumnHeader()
        Me.LMateriales = New System.Windows.Forms.Label()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.LSituacion = New System.Windows.Forms.Label()
        Me.BMaterial = New System.Windows.Forms.Button()
        Me.TabPresolicitaciones = New System.Windows.Forms.TabPage()
        Me.GrPresolicitacionAcciones = New System.Windows.Forms.GroupBox()
        Me.BDefinirAcciones = New System.Windows.Forms.Button()
        Me.CoSecuencias = New System.Windows.Forms.ComboBox()
        Me.LPresolicitacionSeccionAfectadaNumero = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LPresolicitacionSeccionAfectada = New System.Windows.Forms.Label()
        Me.BCalcularPresolicitacion = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LPresolicitacionEpsG = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LPresolicitacionCurvatura = New System.Windows.Forms.Label()
        Me.GrPresolicitacionPretensado = New System.Windows.Forms.GroupBox()
        Me.LPresolicitacionPretensadoPorcentajeEpsy = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LPretensadoEpsilonY = New System.Windows.Forms.Label()
        Me.TDefPretensado = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.GrMomentosCurvatura = New System.Windows.Forms.GroupBox()
        Me.TCurvaturaMaxima = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelDiagrama = New System.Windows.Forms.Panel()
        Me.HS1 = New System.Windows.Forms.HScrollBar()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Mano = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Centrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ImprimirDiagrama = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_DiagramaImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_DiagramaVistaPrevia = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_DiagramaImpresora = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.OmitirImpresionDeLaFechaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CopiarDibujo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_EscalaVMax = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EscalaVMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_EscalaHMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EscalaHMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_PuntoRaton = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Seguimiento = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Log = New System.Windows.Forms.ToolStripButton()
        Me.P_I = New System.Windows.Forms.PictureBox()
        Me.PictSignoTraccionMenos = New System.Windows.Forms.PictureBox()
        Me.FrResultados = New System.Windows.Forms.GroupBox()
        Me.BPuntosPrincipales = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LProfG = New System.Windows.Forms.Label()
        Me.LLProfG = New System.Windows.Forms.Label()
        Me.GrCurvatura = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TEpsG = New System.Windows.Forms.TextBox()
        Me.ChCurvaturaUltima = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TCurvatura = New System.Windows.Forms.TextBox()
        Me.LDominio = New System.Windows.Forms.Label()
        Me.LDefG = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LDefFibraInf = New System.Windows.Forms.Label()
        Me.LDefFibraSup = New System.Windows.Forms.Label()
        Me.GrAci = New System.Windows.Forms.GroupBox()
        Me.LAciPhi = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LPorContorno = New System.Windows.Forms.Label()
        Me.LvContorno = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.LDefMaxAcero = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LRo = New System.Windows.Forms.Label()
        Me.LLRo = New System.Windows.Forms.Label()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.TTeta = New System.Windows.Forms.TextBox()
        Me.SC_DGF = New System.Windows.Forms.HScrollBar()
        Me.LTeta2 = New System.Windows.Forms.Label()
        Me.LTeta1 = New System.Windows.Forms.Label()
        Me.RaDGfn = New System.Windows.Forms.RadioButton()
        Me.RaXfn = New System.Windows.Forms.RadioButton()
        Me.TDistGFN = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.P_Muz = New System.Windows.Forms.Label()
        Me.LMuz = New System.Windows.Forms.Label()
        Me.LP_Muz = New System.Windows.Forms.Label()
        Me.SC_Xfn = New System.Windows.Forms.HScrollBar()
        Me.P_DOM_1 = New System.Windows.Forms.Label()
        Me.P_Muy = New System.Windows.Forms.Label()
        Me.P_Nu = New System.Windows.Forms.Label()
        Me.t_x = New System.Windows.Forms.TextBox()
        Me.LMu = New System.Windows.Forms.Label()
        Me.LNu = New System.Windows.Forms.Label()
        Me.LP_Muy = New System.Windows.Forms.Label()
        Me.LP_Nu = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.LLDefMaxAcero = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictSignoTraccionMas = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CoTipoDibujo = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.ContinuarCalculandoRoturaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DivisionesDeCalculoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNumDivisiones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ElimininarHormigonTraccionadoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MuyValorAbsolutoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MuzValorAbsolutoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.UdFuerzaTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalcularInerciaFisuradaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerDiagramaAciConPhiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerDiagramaSinPhiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.TraccionesPositivasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerLogPuntoActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Mu = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Mu = New System.Windows.Forms.ToolStripTextBox()
        Me.TSL_Mu1 = New System.Windows.Forms.ToolStripLabel()
        Me.LNd = New System.Windows.Forms.ToolStripLabel()
        Me.TNd = New System.Windows.Forms.ToolStripTextBox()
        Me.LLNd = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PuntosPrincipalesMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PP_TraccionSimpleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PP_CompresionSimpleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.PP_FlexionSimpleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PP_FlexionSimpleNegMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.PP_MaximaFlexionPositivaMyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PP_MaximaFlexionNegativaMyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.PP_MaximaFlexionPositivaMzMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PP_MaximaFlexionNegativaMzMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.BalanceoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.TablaDePuntosPrincipalesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabSeccion.SuspendLayout()
        Me.PanelSeccion.SuspendLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabAcciones.SuspendLayout()
        Me.PanelAcciones.SuspendLayout()
        Me.TabMateriales.SuspendLayout()
        Me.TabPresolicitaciones.SuspendLayout()
        Me.GrPresolicitacionAcciones.SuspendLayout()
        Me.GrPresolicitacionPretensado.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.GrMomentosCurvatura.SuspendLayout()
        Me.PanelDiagrama.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictSignoTraccionMenos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrResultados.SuspendLayout()
        Me.GrCurvatura.SuspendLayout()
        Me.GrAci.SuspendLayout()
        CType(Me.PictSignoTraccionMas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PuntosPrincipalesMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GrDatos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GrResultados)
        '
        'GrDatos
        '
        resources.ApplyResources(Me.GrDatos, "GrDatos")
        Me.GrDatos.Controls.Add(Me.TTitulo)
        Me.GrDatos.Controls.Add(Me.Label19)
        Me.GrDatos.Controls.Add(Me.TabC)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.TabStop = False
        '
        'TTitulo
        '
        Me.TTitulo.AcceptsReturn = True
        resources.ApplyResources(Me.TTitulo, "TTitulo")
        Me.TTitulo.BackColor = System.Drawing.Color.White
        Me.TTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTitulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTitulo.Name = "TTitulo"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Name = "Label19"
        '
        'TabC
        '
        resources.ApplyResources(Me.TabC, "TabC")
        Me.TabC.Controls.Add(Me.TabSeccion)
        Me.TabC.Controls.Add(Me.TabAcciones)
        Me.TabC.Controls.Add(Me.TabMateriales)
        Me.TabC.Controls.Add(Me.TabPresolicitaciones)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        '
        'TabSeccion
        '
        Me.TabSeccion.Controls.Add(Me.PanelSeccion)
        Me.TabSeccion.Controls.Add(Me.ToolStrip3)
        resources.ApplyResources(Me.TabSeccion, "TabSeccion")
        Me.TabSeccion.Name = "TabSeccion"
        Me.TabSeccion.UseVisualStyleBackColor = True
        '
        'PanelSeccion
        '
        Me.PanelSeccion.Controls.Add(Me.PictSeccion)
        Me.PanelSeccion.Controls.Add(Me.ToolStrip4)
        Me.PanelSeccion.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.PanelSeccion, "PanelSeccion")
        Me.PanelSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PanelSeccion.Name = "PanelSeccion"
        '
        'PictSeccion
        '
        Me.PictSeccion.BackColor = System.Drawing.SystemColors.Window
        Me.PictSeccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictSeccion.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.PictSeccion, "PictSeccion")
        Me.PictSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictSeccion.Name = "PictSeccion"
        Me.PictSeccion.TabStop = False
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_SeccionMano, Me.TSB_SeccionCentrar, Me.TSB_SeccionZoomMas, Me.TSB_SeccionZoomMenos, Me.ToolStripSeparator21, Me.ToolStripSplitButton1, Me.ToolStripSeparator23, Me.PictSeccionCopiar, Me.ToolStripSeparator24, Me.TSB_SeccionVerG, Me.TSB_SeccionVerFN, Me.TSB_SeccionVerCurvatura, Me.TSB_SeccionCurvaturaMas, Me.TSB_SeccionCurvaturaMenos, Me.LSeparacion, Me.TSB_SeccionCurvSeparacionMas, Me.TSB_SeccionCurvSeparacionMenos})
        resources.ApplyResources(Me.ToolStrip4, "ToolStrip4")
        Me.ToolStrip4.Name = "ToolStrip4"
        '
        'TSB_SeccionMano
        '
        Me.TSB_SeccionMano.CheckOnClick = True
        Me.TSB_SeccionMano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeccionMano.Image = My.Resources.Resources.Desplazar
        resources.ApplyResources(Me.TSB_SeccionMano, "TSB_SeccionMano")
        Me.TSB_SeccionMano.Name = "TSB_SeccionMano"
        '
        'TSB_SeccionCentrar
        '
        Me.TSB_SeccionCentrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeccionCentrar.Image = My.Resources.Resources.ZoomTodo
        resources.ApplyResources(Me.TSB_SeccionCentrar, "TSB_SeccionCentrar")
        Me.TSB_SeccionCentrar.Name = "TSB_SeccionCentrar"
        '
        'TSB_SeccionZoomMas
        '
        Me.TSB_SeccionZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeccionZoomMas.Image = My.Resources.Resources.ZoomMas
        resources.ApplyResources(Me.TSB_SeccionZoomMas, "TSB_SeccionZoomMas")
        Me.TSB_SeccionZoomMas.Name = "TSB_SeccionZoomMas"
        '
        'TSB_SeccionZoomMenos
        '
        Me.TSB_SeccionZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_SeccionZoomMenos.Image = My.Resources.Resources.ZoomMenos
        resources.ApplyResources(Me.TSB_SeccionZoomMenos, "TSB_SeccionZoomMenos")
        Me.TSB_SeccionZoomMenos.Name = "TSB_SeccionZoomMenos"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator22, Me.ToolStripMenuItem3})
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        resources.ApplyResources(Me.ToolStripSeparator23, "ToolStripSeparator23")
        '
        'PictSeccionCopiar
        '
        Me.PictSeccionCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PictSeccionCopiar.Image = My.Resources.Resources.CopyHS
        resources.ApplyResources(Me.PictSeccionCopiar, "PictSeccionCopiar")
        Me.PictSeccionCopiar.Name = "PictSeccionCopiar"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        resources.ApplyResources(Me.ToolStripSeparator24, "ToolStripSeparator24")
        '
        'TSB_SeccionVerG
        '
        Me.TSB_SeccionVerG.Checked = True
        Me.TSB_SeccionVerG.CheckOnClick = True
        Me.TSB_SeccionVerG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_SeccionVerG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionVerG, "TSB_SeccionVerG")
        Me.TSB_SeccionVerG.Name = "TSB_SeccionVerG"
        '
        'TSB_SeccionVerFN
        '
        Me.TSB_SeccionVerFN.Checked = True
        Me.TSB_SeccionVerFN.CheckOnClick = True
        Me.TSB_SeccionVerFN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_SeccionVerFN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionVerFN, "TSB_SeccionVerFN")
        Me.TSB_SeccionVerFN.Name = "TSB_SeccionVerFN"
        '
        'TSB_SeccionVerCurvatura
        '
        Me.TSB_SeccionVerCurvatura.Checked = True
        Me.TSB_SeccionVerCurvatura.CheckOnClick = True
        Me.TSB_SeccionVerCurvatura.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_SeccionVerCurvatura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionVerCurvatura, "TSB_SeccionVerCurvatura")
        Me.TSB_SeccionVerCurvatura.Name = "TSB_SeccionVerCurvatura"
        '
        'TSB_SeccionCurvaturaMas
        '
        Me.TSB_SeccionCurvaturaMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionCurvaturaMas, "TSB_SeccionCurvaturaMas")
        Me.TSB_SeccionCurvaturaMas.Name = "TSB_SeccionCurvaturaMas"
        '
        'TSB_SeccionCurvaturaMenos
        '
        Me.TSB_SeccionCurvaturaMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionCurvaturaMenos, "TSB_SeccionCurvaturaMenos")
        Me.TSB_SeccionCurvaturaMenos.Name = "TSB_SeccionCurvaturaMenos"
        '
        'LSeparacion
        '
        Me.LSeparacion.Name = "LSeparacion"
        resources.ApplyResources(Me.LSeparacion, "LSeparacion")
        '
        'TSB_SeccionCurvSeparacionMas
        '
        Me.TSB_SeccionCurvSeparacionMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionCurvSeparacionMas, "TSB_SeccionCurvSeparacionMas")
        Me.TSB_SeccionCurvSeparacionMas.Name = "TSB_SeccionCurvSeparacionMas"
        '
        'TSB_SeccionCurvSeparacionMenos
        '
        Me.TSB_SeccionCurvSeparacionMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_SeccionCurvSeparacionMenos, "TSB_SeccionCurvSeparacionMenos")
        Me.TSB_SeccionCurvSeparacionMenos.Name = "TSB_SeccionCurvSeparacionMenos"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BAsMinima)
        Me.Panel1.Controls.Add(Me.LLLCoefMax)
        Me.Panel1.Controls.Add(Me.l_m_10)
        Me.Panel1.Controls.Add(Me.LCoefMax)
        Me.Panel1.Controls.Add(Me.P_As_Total)
        Me.Panel1.Controls.Add(Me.LLCoefMax)
        Me.Panel1.Controls.Add(Me.l_m_1)
        Me.Panel1.Controls.Add(Me.LLCuentia)
        Me.Panel1.Controls.Add(Me.LLLd)
        Me.Panel1.Controls.Add(Me.LCuantia)
        Me.Panel1.Controls.Add(Me.Ld)
        Me.Panel1.Controls.Add(Me.l_m_22)
        Me.Panel1.Controls.Add(Me.LCantoTotal)
        Me.Panel1.Controls.Add(Me.LTipoElemento)
        Me.Panel1.Controls.Add(Me.l_m_30)
        Me.Panel1.Controls.Add(Me.LLd)
        Me.Panel1.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'BAsMinima
        '
        resources.ApplyResources(Me.BAsMinima, "BAsMinima")
        Me.BAsMinima.BackColor = System.Drawing.SystemColors.Control
        Me.BAsMinima.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAsMinima.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAsMinima.Name = "BAsMinima"
        Me.BAsMinima.UseVisualStyleBackColor = False
        '
        'LLLCoefMax
        '
        resources.ApplyResources(Me.LLLCoefMax, "LLLCoefMax")
        Me.LLLCoefMax.BackColor = System.Drawing.Color.Transparent
        Me.LLLCoefMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLLCoefMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLLCoefMax.Name = "LLLCoefMax"
        '
        'l_m_10
        '
        resources.ApplyResources(Me.l_m_10, "l_m_10")
        Me.l_m_10.BackColor = System.Drawing.Color.Transparent
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Name = "l_m_10"
        '
        'LCoefMax
        '
        Me.LCoefMax.BackColor = System.Drawing.SystemColors.Control
        Me.LCoefMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCoefMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCoefMax.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LCoefMax, "LCoefMax")
        Me.LCoefMax.Name = "LCoefMax"
        Me.ToolTip1.SetToolTip(Me.LCoefMax, resources.GetString("LCoefMax.ToolTip"))
        '
        'P_As_Total
        '
        Me.P_As_Total.BackColor = System.Drawing.SystemColors.Control
        Me.P_As_Total.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_As_Total.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_As_Total.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.P_As_Total, "P_As_Total")
        Me.P_As_Total.Name = "P_As_Total"
        '
        'LLCoefMax
        '
        resources.ApplyResources(Me.LLCoefMax, "LLCoefMax")
        Me.LLCoefMax.BackColor = System.Drawing.Color.Transparent
        Me.LLCoefMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLCoefMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLCoefMax.Name = "LLCoefMax"
        '
        'l_m_1
        '
        resources.ApplyResources(Me.l_m_1, "l_m_1")
        Me.l_m_1.BackColor = System.Drawing.Color.Transparent
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Name = "l_m_1"
        '
        'LLCuentia
        '
        resources.ApplyResources(Me.LLCuentia, "LLCuentia")
        Me.LLCuentia.BackColor = System.Drawing.Color.Transparent
        Me.LLCuentia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLCuentia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLCuentia.Name = "LLCuentia"
        '
        'LLLd
        '
        resources.ApplyResources(Me.LLLd, "LLLd")
        Me.LLLd.BackColor = System.Drawing.Color.Transparent
        Me.LLLd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLLd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLLd.Name = "LLLd"
        '
        'LCuantia
        '
        Me.LCuantia.BackColor = System.Drawing.SystemColors.Control
        Me.LCuantia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCuantia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCuantia.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LCuantia, "LCuantia")
        Me.LCuantia.Name = "LCuantia"
        '
        'Ld
        '
        Me.Ld.BackColor = System.Drawing.SystemColors.Control
        Me.Ld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Ld.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ld.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.Ld, "Ld")
        Me.Ld.Name = "Ld"
        '
        'l_m_22
        '
        resources.ApplyResources(Me.l_m_22, "l_m_22")
        Me.l_m_22.BackColor = System.Drawing.Color.Transparent
        Me.l_m_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_22.Name = "l_m_22"
        '
        'LCantoTotal
        '
        Me.LCantoTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LCantoTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCantoTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCantoTotal.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LCantoTotal, "LCantoTotal")
        Me.LCantoTotal.Name = "LCantoTotal"
        '
        'LTipoElemento
        '
        resources.ApplyResources(Me.LTipoElemento, "LTipoElemento")
        Me.LTipoElemento.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoElemento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoElemento.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoElemento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTipoElemento.Name = "LTipoElemento"
        '
        'l_m_30
        '
        resources.ApplyResources(Me.l_m_30, "l_m_30")
        Me.l_m_30.BackColor = System.Drawing.Color.Transparent
        Me.l_m_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_30.Name = "l_m_30"
        '
        'LLd
        '
        resources.ApplyResources(Me.LLd, "LLd")
        Me.LLd.BackColor = System.Drawing.Color.Transparent
        Me.LLd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLd.Name = "LLd"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Seccion, Me.TSB_Armado, Me.CoSubseccion, Me.ToolStripSeparator6, Me.TSB_Girar, Me.TST_Giro, Me.ToolStripSeparator18})
        resources.ApplyResources(Me.ToolStrip3, "ToolStrip3")
        Me.ToolStrip3.Name = "ToolStrip3"
        '
        'TSB_Seccion
        '
        Me.TSB_Seccion.Image = My.Resources.Resources.Seccion_16
        resources.ApplyResources(Me.TSB_Seccion, "TSB_Seccion")
        Me.TSB_Seccion.Name = "TSB_Seccion"
        '
        'TSB_Armado
        '
        Me.TSB_Armado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Armado.Image = My.Resources.Resources.Armadura
        resources.ApplyResources(Me.TSB_Armado, "TSB_Armado")
        Me.TSB_Armado.Name = "TSB_Armado"
        '
        'CoSubseccion
        '
        Me.CoSubseccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSubseccion.Name = "CoSubseccion"
        resources.ApplyResources(Me.CoSubseccion, "CoSubseccion")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'TSB_Girar
        '
        Me.TSB_Girar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Girar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_GirarMas, Me.TSB_GirarMenos})
        Me.TSB_Girar.Image = My.Resources.Resources.RepeatHS
        resources.ApplyResources(Me.TSB_Girar, "TSB_Girar")
        Me.TSB_Girar.Name = "TSB_Girar"
        '
        'TSB_GirarMas
        '
        Me.TSB_GirarMas.Name = "TSB_GirarMas"
        resources.ApplyResources(Me.TSB_GirarMas, "TSB_GirarMas")
        '
        'TSB_GirarMenos
        '
        Me.TSB_GirarMenos.Name = "TSB_GirarMenos"
        resources.ApplyResources(Me.TSB_GirarMenos, "TSB_GirarMenos")
        '
        'TST_Giro
        '
        Me.TST_Giro.Name = "TST_Giro"
        resources.ApplyResources(Me.TST_Giro, "TST_Giro")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'TabAcciones
        '
        Me.TabAcciones.Controls.Add(Me.StrGr)
        Me.TabAcciones.Controls.Add(Me.PanelAcciones)
        resources.ApplyResources(Me.TabAcciones, "TabAcciones")
        Me.TabAcciones.Name = "TabAcciones"
        Me.TabAcciones.UseVisualStyleBackColor = True
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        resources.ApplyResources(Me.StrGr, "StrGr")
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        '
        'PanelAcciones
        '
        Me.PanelAcciones.Controls.Add(Me.BPandeo)
        Me.PanelAcciones.Controls.Add(Me.LU_3)
        Me.PanelAcciones.Controls.Add(Me.LU_2)
        Me.PanelAcciones.Controls.Add(Me.Label1)
        Me.PanelAcciones.Controls.Add(Me.LNdEn)
        Me.PanelAcciones.Controls.Add(Me.LMdEn)
        resources.ApplyResources(Me.PanelAcciones, "PanelAcciones")
        Me.PanelAcciones.Name = "PanelAcciones"
        '
        'BPandeo
        '
        Me.BPandeo.BackColor = System.Drawing.SystemColors.Control
        Me.BPandeo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.BPandeo, "BPandeo")
        Me.BPandeo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPandeo.Name = "BPandeo"
        Me.BPandeo.UseVisualStyleBackColor = False
        '
        'LU_3
        '
        resources.ApplyResources(Me.LU_3, "LU_3")
        Me.LU_3.BackColor = System.Drawing.Color.Transparent
        Me.LU_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LU_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LU_3.Name = "LU_3"
        '
        'LU_2
        '
        resources.ApplyResources(Me.LU_2, "LU_2")
        Me.LU_2.BackColor = System.Drawing.Color.Transparent
        Me.LU_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LU_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LU_2.Name = "LU_2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Name = "Label1"
        '
        'LNdEn
        '
        resources.ApplyResources(Me.LNdEn, "LNdEn")
        Me.LNdEn.BackColor = System.Drawing.Color.Transparent
        Me.LNdEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNdEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LNdEn.Name = "LNdEn"
        '
        'LMdEn
        '
        resources.ApplyResources(Me.LMdEn, "LMdEn")
        Me.LMdEn.BackColor = System.Drawing.Color.Transparent
        Me.LMdEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMdEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LMdEn.Name = "LMdEn"
        '
        'TabMateriales
        '
        Me.TabMateriales.Controls.Add(Me.LDefTraccionHormigon)
        Me.TabMateriales.Controls.Add(Me.TDefTraccionHormigon)
        Me.TabMateriales.Controls.Add(Me.ChLimitarDefTraccionHormigon)
        Me.TabMateriales.Controls.Add(Me.ChResistenciasCaracteristicas)
        Me.TabMateriales.Controls.Add(Me.LvMateriales)
        Me.TabMateriales.Controls.Add(Me.LMateriales)
        Me.TabMateriales.Controls.Add(Me.CoSituacion)
        Me.TabMateriales.Controls.Add(Me.LSituacion)
        Me.TabMateriales.Controls.Add(Me.BMaterial)
        resources.ApplyResources(Me.TabMateriales, "TabMateriales")
        Me.TabMateriales.Name = "TabMateriales"
        Me.TabMateriales.UseVisualStyleBackColor = True
        '
        'LDefTraccionHormigon
        '
        resources.ApplyResources(Me.LDefTraccionHormigon, "LDefTraccionHormigon")
        Me.LDefTraccionHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.LDefTraccionHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDefTraccionHormigon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDefTraccionHormigon.Name = "LDefTraccionHormigon"
        Me.ToolTip1.SetToolTip(Me.LDefTraccionHormigon, resources.GetString("LDefTraccionHormigon.ToolTip"))
        '
        'TDefTraccionHormigon
        '
        Me.TDefTraccionHormigon.AcceptsReturn = True
        Me.TDefTraccionHormigon.BackColor = System.Drawing.Color.White
        Me.TDefTraccionHormigon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDefTraccionHormigon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDefTraccionHormigon.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TDefTraccionHormigon, "TDefTraccionHormigon")
        Me.TDefTraccionHormigon.Name = "TDefTraccionHormigon"
        '
        'ChLimitarDefTraccionHormigon
        '
        resources.ApplyResources(Me.ChLimitarDefTraccionHormigon, "ChLimitarDefTraccionHormigon")
        Me.ChLimitarDefTraccionHormigon.Name = "ChLimitarDefTraccionHormigon"
        Me.ChLimitarDefTraccionHormigon.UseVisualStyleBackColor = True
        '
        'ChResistenciasCaracteristicas
        '
        resources.ApplyResources(Me.ChResistenciasCaracteristicas, "ChResistenciasCaracteristicas")
        Me.ChResistenciasCaracteristicas.Name = "ChResistenciasCaracteristicas"
        Me.ChResistenciasCaracteristicas.UseVisualStyleBackColor = True
        '
        'LvMateriales
        '
        resources.ApplyResources(Me.LvMateriales, "LvMateriales")
        Me.LvMateriales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNumero, Me.ColTipo, Me.ColNombre})
        Me.LvMateriales.FullRowSelect = True
        Me.LvMateriales.GridLines = True
        Me.LvMateriales.MultiSelect = False
        Me.LvMateriales.Name = "LvMateriales"
        Me.LvMateriales.UseCompatibleStateImageBehavior = False
        Me.LvMateriales.View = System.Windows.Forms.View.Details
        '
        'ColNumero
        '
        resources.ApplyResources(Me.ColNumero, "ColNumero")
        '
        'ColTipo
        '
        resources.ApplyResources(Me.ColTipo, "ColTipo")
        '
        'ColNombre
        '
        resources.ApplyResources(Me.ColNombre, "ColNombre")
        '
        'LMateriales
        '
        resources.ApplyResources(Me.LMateriales, "LMateriales")
        Me.LMateriales.BackColor = System.Drawing.Color.Transparent
        Me.LMateriales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMateriales.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LMateriales.Name = "LMateriales"
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        resources.ApplyResources(Me.CoSituacion, "CoSituacion")
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.TabStop = False
        '
        'LSituacion
        '
        resources.ApplyResources(Me.LSituacion, "LSituacion")
        Me.LSituacion.BackColor = System.Drawing.Color.Transparent
        Me.LSituacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSituacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LSituacion.Name = "LSituacion"
        '
        'BMaterial
        '
        Me.BMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMaterial.Image = My.Resources.Resources.Material
        resources.ApplyResources(Me.BMaterial, "BMaterial")
        Me.BMaterial.Name = "BMaterial"
        Me.ToolTip1.SetToolTip(Me.BMaterial, resources.GetString("BMaterial.ToolTip"))
        Me.BMaterial.UseVisualStyleBackColor = True
        '
        'TabPresolicitaciones
        '
        Me.TabPresolicitaciones.Controls.Add(Me.GrPresolicitacionAcciones)
        Me.TabPresolicitaciones.Controls.Add(Me.GrPresolicitacionPretensado)
        resources.ApplyResources(Me.TabPresolicitaciones, "TabPresolicitaciones")
        Me.TabPresolicitaciones.Name = "TabPresolicitaciones"
        Me.TabPresolicitaciones.UseVisualStyleBackColor = True
        '
        'GrPresolicitacionAcciones
        '
        resources.ApplyResources(Me.GrPresolicitacionAcciones, "GrPresolicitacionAcciones")
        Me.GrPresolicitacionAcciones.Controls.Add(Me.BDefinirAcciones)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.CoSecuencias)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.LPresolicitacionSeccionAfectadaNumero)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.Label10)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.LPresolicitacionSeccionAfectada)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.BCalcularPresolicitacion)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.Label22)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.Label6)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.LPresolicitacionEpsG)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.Label17)
        Me.GrPresolicitacionAcciones.Controls.Add(Me.LPresolicitacionCurvatura)
        Me.GrPresolicitacionAcciones.Name = "GrPresolicitacionAcciones"
        Me.GrPresolicitacionAcciones.TabStop = False
        '
        'BDefinirAcciones
        '
        resources.ApplyResources(Me.BDefinirAcciones, "BDefinirAcciones")
        Me.BDefinirAcciones.Name = "BDefinirAcciones"
        Me.BDefinirAcciones.UseVisualStyleBackColor = True
        '
        'CoSecuencias
        '
        Me.CoSecuencias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSecuencias.FormattingEnabled = True
        resources.ApplyResources(Me.CoSecuencias, "CoSecuencias")
        Me.CoSecuencias.Name = "CoSecuencias"
        '
        'LPresolicitacionSeccionAfectadaNumero
        '
        resources.ApplyResources(Me.LPresolicitacionSeccionAfectadaNumero, "LPresolicitacionSeccionAfectadaNumero")
        Me.LPresolicitacionSeccionAfectadaNumero.BackColor = System.Drawing.Color.Transparent
        Me.LPresolicitacionSeccionAfectadaNumero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPresolicitacionSeccionAfectadaNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPresolicitacionSeccionAfectadaNumero.Name = "LPresolicitacionSeccionAfectadaNumero"
        Me.ToolTip1.SetToolTip(Me.LPresolicitacionSeccionAfectadaNumero, resources.GetString("LPresolicitacionSeccionAfectadaNumero.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Name = "Label10"
        '
        'LPresolicitacionSeccionAfectada
        '
        resources.ApplyResources(Me.LPresolicitacionSeccionAfectada, "LPresolicitacionSeccionAfectada")
        Me.LPresolicitacionSeccionAfectada.BackColor = System.Drawing.Color.Transparent
        Me.LPresolicitacionSeccionAfectada.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPresolicitacionSeccionAfectada.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPresolicitacionSeccionAfectada.Name = "LPresolicitacionSeccionAfectada"
        Me.ToolTip1.SetToolTip(Me.LPresolicitacionSeccionAfectada, resources.GetString("LPresolicitacionSeccionAfectada.ToolTip"))
        '
        'BCalcularPresolicitacion
        '
        resources.ApplyResources(Me.BCalcularPresolicitacion, "BCalcularPresolicitacion")
        Me.BCalcularPresolicitacion.Name = "BCalcularPresolicitacion"
        Me.BCalcularPresolicitacion.UseVisualStyleBackColor = True
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Name = "Label22"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'LPresolicitacionEpsG
        '
        resources.ApplyResources(Me.LPresolicitacionEpsG, "LPresolicitacionEpsG")
        Me.LPresolicitacionEpsG.BackColor = System.Drawing.Color.Transparent
        Me.LPresolicitacionEpsG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPresolicitacionEpsG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPresolicitacionEpsG.Name = "LPresolicitacionEpsG"
        Me.ToolTip1.SetToolTip(Me.LPresolicitacionEpsG, resources.GetString("LPresolicitacionEpsG.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Name = "Label17"
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'LPresolicitacionCurvatura
        '
        resources.ApplyResources(Me.LPresolicitacionCurvatura, "LPresolicitacionCurvatura")
        Me.LPresolicitacionCurvatura.BackColor = System.Drawing.Color.Transparent
        Me.LPresolicitacionCurvatura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPresolicitacionCurvatura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPresolicitacionCurvatura.Name = "LPresolicitacionCurvatura"
        Me.ToolTip1.SetToolTip(Me.LPresolicitacionCurvatura, resources.GetString("LPresolicitacionCurvatura.ToolTip"))
        '
        'GrPresolicitacionPretensado
        '
        Me.GrPresolicitacionPretensado.Controls.Add(Me.LPresolicitacionPretensadoPorcentajeEpsy)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.Label24)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.Label23)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.LPretensadoEpsilonY)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.TDefPretensado)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.Label4)
        Me.GrPresolicitacionPretensado.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GrPresolicitacionPretensado, "GrPresolicitacionPretensado")
        Me.GrPresolicitacionPretensado.Name = "GrPresolicitacionPretensado"
        Me.GrPresolicitacionPretensado.TabStop = False
        '
        'LPresolicitacionPretensadoPorcentajeEpsy
        '
        resources.ApplyResources(Me.LPresolicitacionPretensadoPorcentajeEpsy, "LPresolicitacionPretensadoPorcentajeEpsy")
        Me.LPresolicitacionPretensadoPorcentajeEpsy.BackColor = System.Drawing.Color.Transparent
        Me.LPresolicitacionPretensadoPorcentajeEpsy.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPresolicitacionPretensadoPorcentajeEpsy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPresolicitacionPretensadoPorcentajeEpsy.Name = "LPresolicitacionPretensadoPorcentajeEpsy"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Name = "Label24"
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Name = "Label23"
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'LPretensadoEpsilonY
        '
        resources.ApplyResources(Me.LPretensadoEpsilonY, "LPretensadoEpsilonY")
        Me.LPretensadoEpsilonY.BackColor = System.Drawing.Color.Transparent
        Me.LPretensadoEpsilonY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPretensadoEpsilonY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPretensadoEpsilonY.Name = "LPretensadoEpsilonY"
        '
        'TDefPretensado
        '
        Me.TDefPretensado.AcceptsReturn = True
        Me.TDefPretensado.BackColor = System.Drawing.Color.White
        Me.TDefPretensado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDefPretensado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDefPretensado.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TDefPretensado, "TDefPretensado")
        Me.TDefPretensado.Name = "TDefPretensado"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Name = "Label4"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Name = "Label11"
        '
        'GrResultados
        '
        resources.ApplyResources(Me.GrResultados, "GrResultados")
        Me.GrResultados.Controls.Add(Me.GrMomentosCurvatura)
        Me.GrResultados.Controls.Add(Me.PanelDiagrama)
        Me.GrResultados.Controls.Add(Me.PictSignoTraccionMenos)
        Me.GrResultados.Controls.Add(Me.FrResultados)
        Me.GrResultados.Controls.Add(Me.PictSignoTraccionMas)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.TabStop = False
        '
        'GrMomentosCurvatura
        '
        resources.ApplyResources(Me.GrMomentosCurvatura, "GrMomentosCurvatura")
        Me.GrMomentosCurvatura.Controls.Add(Me.TCurvaturaMaxima)
        Me.GrMomentosCurvatura.Controls.Add(Me.Label13)
        Me.GrMomentosCurvatura.Controls.Add(Me.Label12)
        Me.GrMomentosCurvatura.Name = "GrMomentosCurvatura"
        Me.GrMomentosCurvatura.TabStop = False
        '
        'TCurvaturaMaxima
        '
        Me.TCurvaturaMaxima.AcceptsReturn = True
        Me.TCurvaturaMaxima.BackColor = System.Drawing.Color.White
        Me.TCurvaturaMaxima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCurvaturaMaxima.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCurvaturaMaxima.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TCurvaturaMaxima, "TCurvaturaMaxima")
        Me.TCurvaturaMaxima.Name = "TCurvaturaMaxima"
        Me.ToolTip1.SetToolTip(Me.TCurvaturaMaxima, resources.GetString("TCurvaturaMaxima.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'PanelDiagrama
        '
        resources.ApplyResources(Me.PanelDiagrama, "PanelDiagrama")
        Me.PanelDiagrama.Controls.Add(Me.HS1)
        Me.PanelDiagrama.Controls.Add(Me.VS1)
        Me.PanelDiagrama.Controls.Add(Me.ToolStrip2)
        Me.PanelDiagrama.Controls.Add(Me.P_I)
        Me.PanelDiagrama.Name = "PanelDiagrama"
        '
        'HS1
        '
        resources.ApplyResources(Me.HS1, "HS1")
        Me.HS1.Maximum = 369
        Me.HS1.Name = "HS1"
        Me.HS1.Value = 70
        '
        'VS1
        '
        resources.ApplyResources(Me.VS1, "VS1")
        Me.VS1.LargeChange = 5
        Me.VS1.Maximum = 94
        Me.VS1.Minimum = -90
        Me.VS1.Name = "VS1"
        Me.VS1.Value = 35
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Mano, Me.TSB_Centrar, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator4, Me.TSB_ImprimirDiagrama, Me.ToolStripSeparator5, Me.TSB_CopiarDibujo, Me.ToolStripSeparator9, Me.ToolStripLabel1, Me.TSB_EscalaVMax, Me.TSB_EscalaVMenos, Me.ToolStripSeparator11, Me.ToolStripLabel2, Me.TSB_EscalaHMas, Me.TSB_EscalaHMenos, Me.ToolStripSeparator14, Me.TSB_PuntoRaton, Me.TSB_Seguimiento, Me.TSB_Log})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'TSB_Mano
        '
        Me.TSB_Mano.CheckOnClick = True
        Me.TSB_Mano.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Mano.Image = My.Resources.Resources.Desplazar
        resources.ApplyResources(Me.TSB_Mano, "TSB_Mano")
        Me.TSB_Mano.Name = "TSB_Mano"
        '
        'TSB_Centrar
        '
        Me.TSB_Centrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Centrar.Image = My.Resources.Resources.ZoomTodo
        resources.ApplyResources(Me.TSB_Centrar, "TSB_Centrar")
        Me.TSB_Centrar.Name = "TSB_Centrar"
        '
        'TSB_ZoomMas
        '
        Me.TSB_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMas.Image = My.Resources.Resources.ZoomMas
        resources.ApplyResources(Me.TSB_ZoomMas, "TSB_ZoomMas")
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        resources.ApplyResources(Me.TSB_ZoomMenos, "TSB_ZoomMenos")
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'TSB_ImprimirDiagrama
        '
        Me.TSB_ImprimirDiagrama.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirDiagrama.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_DiagramaImprimir, Me.TSB_DiagramaVistaPrevia, Me.ToolStripSeparator8, Me.TSB_DiagramaImpresora, Me.ToolStripSeparator25, Me.OmitirImpresionDeLaFechaMenuItem})
        Me.TSB_ImprimirDiagrama.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.TSB_ImprimirDiagrama, "TSB_ImprimirDiagrama")
        Me.TSB_ImprimirDiagrama.Name = "TSB_ImprimirDiagrama"
        '
        'TSB_DiagramaImprimir
        '
        Me.TSB_DiagramaImprimir.Name = "TSB_DiagramaImprimir"
        resources.ApplyResources(Me.TSB_DiagramaImprimir, "TSB_DiagramaImprimir")
        '
        'TSB_DiagramaVistaPrevia
        '
        Me.TSB_DiagramaVistaPrevia.Name = "TSB_DiagramaVistaPrevia"
        resources.ApplyResources(Me.TSB_DiagramaVistaPrevia, "TSB_DiagramaVistaPrevia")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'TSB_DiagramaImpresora
        '
        Me.TSB_DiagramaImpresora.Name = "TSB_DiagramaImpresora"
        resources.ApplyResources(Me.TSB_DiagramaImpresora, "TSB_DiagramaImpresora")
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        resources.ApplyResources(Me.ToolStripSeparator25, "ToolStripSeparator25")
        '
        'OmitirImpresionDeLaFechaMenuItem
        '
        Me.OmitirImpresionDeLaFechaMenuItem.CheckOnClick = True
        Me.OmitirImpresionDeLaFechaMenuItem.Name = "OmitirImpresionDeLaFechaMenuItem"
        resources.ApplyResources(Me.OmitirImpresionDeLaFechaMenuItem, "OmitirImpresionDeLaFechaMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'TSB_CopiarDibujo
        '
        Me.TSB_CopiarDibujo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CopiarDibujo.Image = My.Resources.Resources.CopyHS
        resources.ApplyResources(Me.TSB_CopiarDibujo, "TSB_CopiarDibujo")
        Me.TSB_CopiarDibujo.Name = "TSB_CopiarDibujo"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        '
        'TSB_EscalaVMax
        '
        Me.TSB_EscalaVMax.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaVMax.Image = My.Resources.Resources.FormaAlargar
        resources.ApplyResources(Me.TSB_EscalaVMax, "TSB_EscalaVMax")
        Me.TSB_EscalaVMax.Name = "TSB_EscalaVMax"
        '
        'TSB_EscalaVMenos
        '
        Me.TSB_EscalaVMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaVMenos.Image = My.Resources.Resources.FormaContraer
        resources.ApplyResources(Me.TSB_EscalaVMenos, "TSB_EscalaVMenos")
        Me.TSB_EscalaVMenos.Name = "TSB_EscalaVMenos"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'TSB_EscalaHMas
        '
        Me.TSB_EscalaHMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaHMas.Image = My.Resources.Resources.FormaEngordar
        resources.ApplyResources(Me.TSB_EscalaHMas, "TSB_EscalaHMas")
        Me.TSB_EscalaHMas.Name = "TSB_EscalaHMas"
        '
        'TSB_EscalaHMenos
        '
        Me.TSB_EscalaHMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaHMenos.Image = My.Resources.Resources.FormaAdelgazar
        resources.ApplyResources(Me.TSB_EscalaHMenos, "TSB_EscalaHMenos")
        Me.TSB_EscalaHMenos.Name = "TSB_EscalaHMenos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'TSB_PuntoRaton
        '
        Me.TSB_PuntoRaton.Checked = True
        Me.TSB_PuntoRaton.CheckOnClick = True
        Me.TSB_PuntoRaton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_PuntoRaton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_PuntoRaton.Image = My.Resources.Resources.LedVerde
        resources.ApplyResources(Me.TSB_PuntoRaton, "TSB_PuntoRaton")
        Me.TSB_PuntoRaton.Name = "TSB_PuntoRaton"
        '
        'TSB_Seguimiento
        '
        Me.TSB_Seguimiento.Checked = True
        Me.TSB_Seguimiento.CheckOnClick = True
        Me.TSB_Seguimiento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_Seguimiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Seguimiento.Image = My.Resources.Resources.services
        resources.ApplyResources(Me.TSB_Seguimiento, "TSB_Seguimiento")
        Me.TSB_Seguimiento.Name = "TSB_Seguimiento"
        '
        'TSB_Log
        '
        Me.TSB_Log.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_Log, "TSB_Log")
        Me.TSB_Log.Name = "TSB_Log"
        '
        'P_I
        '
        resources.ApplyResources(Me.P_I, "P_I")
        Me.P_I.BackColor = System.Drawing.SystemColors.Window
        Me.P_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_I.Name = "P_I"
        Me.P_I.TabStop = False
        '
        'PictSignoTraccionMenos
        '
        resources.ApplyResources(Me.PictSignoTraccionMenos, "PictSignoTraccionMenos")
        Me.PictSignoTraccionMenos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictSignoTraccionMenos.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictSignoTraccionMenos.Name = "PictSignoTraccionMenos"
        Me.PictSignoTraccionMenos.TabStop = False
        '
        'FrResultados
        '
        resources.ApplyResources(Me.FrResultados, "FrResultados")
        Me.FrResultados.BackColor = System.Drawing.SystemColors.Control
        Me.FrResultados.Controls.Add(Me.BPuntosPrincipales)
        Me.FrResultados.Controls.Add(Me.Label25)
        Me.FrResultados.Controls.Add(Me.LProfG)
        Me.FrResultados.Controls.Add(Me.LLProfG)
        Me.FrResultados.Controls.Add(Me.GrCurvatura)
        Me.FrResultados.Controls.Add(Me.LDominio)
        Me.FrResultados.Controls.Add(Me.LDefG)
        Me.FrResultados.Controls.Add(Me.Label20)
        Me.FrResultados.Controls.Add(Me.LDefFibraInf)
        Me.FrResultados.Controls.Add(Me.LDefFibraSup)
        Me.FrResultados.Controls.Add(Me.GrAci)
        Me.FrResultados.Controls.Add(Me.LPorContorno)
        Me.FrResultados.Controls.Add(Me.LvContorno)
        Me.FrResultados.Controls.Add(Me.LDefMaxAcero)
        Me.FrResultados.Controls.Add(Me.Label5)
        Me.FrResultados.Controls.Add(Me.LRo)
        Me.FrResultados.Controls.Add(Me.LLRo)
        Me.FrResultados.Controls.Add(Me.HScrollBar1)
        Me.FrResultados.Controls.Add(Me.TTeta)
        Me.FrResultados.Controls.Add(Me.SC_DGF)
        Me.FrResultados.Controls.Add(Me.LTeta2)
        Me.FrResultados.Controls.Add(Me.LTeta1)
        Me.FrResultados.Controls.Add(Me.RaDGfn)
        Me.FrResultados.Controls.Add(Me.RaXfn)
        Me.FrResultados.Controls.Add(Me.TDistGFN)
        Me.FrResultados.Controls.Add(Me.Label7)
        Me.FrResultados.Controls.Add(Me.P_Muz)
        Me.FrResultados.Controls.Add(Me.LMuz)
        Me.FrResultados.Controls.Add(Me.LP_Muz)
        Me.FrResultados.Controls.Add(Me.SC_Xfn)
        Me.FrResultados.Controls.Add(Me.P_DOM_1)
        Me.FrResultados.Controls.Add(Me.P_Muy)
        Me.FrResultados.Controls.Add(Me.P_Nu)
        Me.FrResultados.Controls.Add(Me.t_x)
        Me.FrResultados.Controls.Add(Me.LMu)
        Me.FrResultados.Controls.Add(Me.LNu)
        Me.FrResultados.Controls.Add(Me.LP_Muy)
        Me.FrResultados.Controls.Add(Me.LP_Nu)
        Me.FrResultados.Controls.Add(Me.l_m_16)
        Me.FrResultados.Controls.Add(Me.LLDefMaxAcero)
        Me.FrResultados.Controls.Add(Me.Label18)
        Me.FrResultados.Controls.Add(Me.Label21)
        Me.FrResultados.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrResultados.Name = "FrResultados"
        Me.FrResultados.TabStop = False
        '
        'BPuntosPrincipales
        '
        Me.BPuntosPrincipales.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.BPuntosPrincipales, "BPuntosPrincipales")
        Me.BPuntosPrincipales.Name = "BPuntosPrincipales"
        Me.BPuntosPrincipales.UseVisualStyleBackColor = True
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Name = "Label25"
        '
        'LProfG
        '
        Me.LProfG.BackColor = System.Drawing.SystemColors.Control
        Me.LProfG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LProfG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LProfG.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LProfG, "LProfG")
        Me.LProfG.Name = "LProfG"
        '
        'LLProfG
        '
        resources.ApplyResources(Me.LLProfG, "LLProfG")
        Me.LLProfG.BackColor = System.Drawing.SystemColors.Control
        Me.LLProfG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLProfG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLProfG.Name = "LLProfG"
        '
        'GrCurvatura
        '
        Me.GrCurvatura.Controls.Add(Me.Label16)
        Me.GrCurvatura.Controls.Add(Me.Label15)
        Me.GrCurvatura.Controls.Add(Me.TEpsG)
        Me.GrCurvatura.Controls.Add(Me.ChCurvaturaUltima)
        Me.GrCurvatura.Controls.Add(Me.Label14)
        Me.GrCurvatura.Controls.Add(Me.Label8)
        Me.GrCurvatura.Controls.Add(Me.TCurvatura)
        resources.ApplyResources(Me.GrCurvatura, "GrCurvatura")
        Me.GrCurvatura.Name = "GrCurvatura"
        Me.GrCurvatura.TabStop = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TEpsG
        '
        Me.TEpsG.AcceptsReturn = True
        Me.TEpsG.BackColor = System.Drawing.Color.White
        Me.TEpsG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TEpsG.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TEpsG, "TEpsG")
        Me.TEpsG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEpsG.Name = "TEpsG"
        '
        'ChCurvaturaUltima
        '
        resources.ApplyResources(Me.ChCurvaturaUltima, "ChCurvaturaUltima")
        Me.ChCurvaturaUltima.Checked = True
        Me.ChCurvaturaUltima.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCurvaturaUltima.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCurvaturaUltima.Name = "ChCurvaturaUltima"
        Me.ChCurvaturaUltima.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Name = "Label8"
        '
        'TCurvatura
        '
        Me.TCurvatura.AcceptsReturn = True
        Me.TCurvatura.BackColor = System.Drawing.Color.White
        Me.TCurvatura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCurvatura.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.TCurvatura, "TCurvatura")
        Me.TCurvatura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCurvatura.Name = "TCurvatura"
        '
        'LDominio
        '
        Me.LDominio.BackColor = System.Drawing.SystemColors.Control
        Me.LDominio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDominio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDominio.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LDominio, "LDominio")
        Me.LDominio.Name = "LDominio"
        '
        'LDefG
        '
        Me.LDefG.BackColor = System.Drawing.SystemColors.Control
        Me.LDefG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDefG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDefG.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LDefG, "LDefG")
        Me.LDefG.Name = "LDefG"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Name = "Label20"
        Me.ToolTip1.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'LDefFibraInf
        '
        Me.LDefFibraInf.BackColor = System.Drawing.SystemColors.Control
        Me.LDefFibraInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDefFibraInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDefFibraInf.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LDefFibraInf, "LDefFibraInf")
        Me.LDefFibraInf.Name = "LDefFibraInf"
        '
        'LDefFibraSup
        '
        Me.LDefFibraSup.BackColor = System.Drawing.SystemColors.Control
        Me.LDefFibraSup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDefFibraSup.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDefFibraSup.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LDefFibraSup, "LDefFibraSup")
        Me.LDefFibraSup.Name = "LDefFibraSup"
        '
        'GrAci
        '
        Me.GrAci.Controls.Add(Me.LAciPhi)
        Me.GrAci.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.GrAci, "GrAci")
        Me.GrAci.Name = "GrAci"
        Me.GrAci.TabStop = False
        '
        'LAciPhi
        '
        Me.LAciPhi.BackColor = System.Drawing.SystemColors.Control
        Me.LAciPhi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAciPhi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAciPhi.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LAciPhi, "LAciPhi")
        Me.LAciPhi.Name = "LAciPhi"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Name = "Label9"
        '
        'LPorContorno
        '
        resources.ApplyResources(Me.LPorContorno, "LPorContorno")
        Me.LPorContorno.BackColor = System.Drawing.SystemColors.Control
        Me.LPorContorno.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPorContorno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LPorContorno.Name = "LPorContorno"
        '
        'LvContorno
        '
        resources.ApplyResources(Me.LvContorno, "LvContorno")
        Me.LvContorno.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvContorno.FullRowSelect = True
        Me.LvContorno.GridLines = True
        Me.LvContorno.MultiSelect = False
        Me.LvContorno.Name = "LvContorno"
        Me.LvContorno.UseCompatibleStateImageBehavior = False
        Me.LvContorno.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'LDefMaxAcero
        '
        Me.LDefMaxAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LDefMaxAcero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDefMaxAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDefMaxAcero.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LDefMaxAcero, "LDefMaxAcero")
        Me.LDefMaxAcero.Name = "LDefMaxAcero"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        '
        'LRo
        '
        Me.LRo.BackColor = System.Drawing.SystemColors.Control
        Me.LRo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRo.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.LRo, "LRo")
        Me.LRo.Name = "LRo"
        '
        'LLRo
        '
        resources.ApplyResources(Me.LLRo, "LLRo")
        Me.LLRo.BackColor = System.Drawing.SystemColors.Control
        Me.LLRo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLRo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLRo.Name = "LLRo"
        Me.ToolTip1.SetToolTip(Me.LLRo, resources.GetString("LLRo.ToolTip"))
        '
        'HScrollBar1
        '
        resources.ApplyResources(Me.HScrollBar1, "HScrollBar1")
        Me.HScrollBar1.Minimum = -90
        Me.HScrollBar1.Name = "HScrollBar1"
        '
        'TTeta
        '
        Me.TTeta.AcceptsReturn = True
        Me.TTeta.BackColor = System.Drawing.Color.White
        Me.TTeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTeta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTeta.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TTeta, "TTeta")
        Me.TTeta.Name = "TTeta"
        Me.ToolTip1.SetToolTip(Me.TTeta, resources.GetString("TTeta.ToolTip"))
        '
        'SC_DGF
        '
        resources.ApplyResources(Me.SC_DGF, "SC_DGF")
        Me.SC_DGF.Name = "SC_DGF"
        '
        'LTeta2
        '
        resources.ApplyResources(Me.LTeta2, "LTeta2")
        Me.LTeta2.BackColor = System.Drawing.SystemColors.Control
        Me.LTeta2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTeta2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTeta2.Name = "LTeta2"
        '
        'LTeta1
        '
        resources.ApplyResources(Me.LTeta1, "LTeta1")
        Me.LTeta1.BackColor = System.Drawing.SystemColors.Control
        Me.LTeta1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTeta1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LTeta1.Name = "LTeta1"
        Me.ToolTip1.SetToolTip(Me.LTeta1, resources.GetString("LTeta1.ToolTip"))
        '
        'RaDGfn
        '
        resources.ApplyResources(Me.RaDGfn, "RaDGfn")
        Me.RaDGfn.Checked = True
        Me.RaDGfn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaDGfn.Name = "RaDGfn"
        Me.RaDGfn.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RaDGfn, resources.GetString("RaDGfn.ToolTip"))
        Me.RaDGfn.UseVisualStyleBackColor = True
        '
        'RaXfn
        '
        resources.ApplyResources(Me.RaXfn, "RaXfn")
        Me.RaXfn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaXfn.Name = "RaXfn"
        Me.ToolTip1.SetToolTip(Me.RaXfn, resources.GetString("RaXfn.ToolTip"))
        Me.RaXfn.UseVisualStyleBackColor = True
        '
        'TDistGFN
        '
        Me.TDistGFN.AcceptsReturn = True
        Me.TDistGFN.BackColor = System.Drawing.Color.White
        Me.TDistGFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDistGFN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDistGFN.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TDistGFN, "TDistGFN")
        Me.TDistGFN.Name = "TDistGFN"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Name = "Label7"
        '
        'P_Muz
        '
        Me.P_Muz.BackColor = System.Drawing.SystemColors.Control
        Me.P_Muz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Muz.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Muz.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.P_Muz, "P_Muz")
        Me.P_Muz.Name = "P_Muz"
        '
        'LMuz
        '
        resources.ApplyResources(Me.LMuz, "LMuz")
        Me.LMuz.BackColor = System.Drawing.SystemColors.Control
        Me.LMuz.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMuz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LMuz.Name = "LMuz"
        '
        'LP_Muz
        '
        resources.ApplyResources(Me.LP_Muz, "LP_Muz")
        Me.LP_Muz.BackColor = System.Drawing.SystemColors.Control
        Me.LP_Muz.Cursor = System.Windows.Forms.Cursors.Default
        Me.LP_Muz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LP_Muz.Name = "LP_Muz"
        '
        'SC_Xfn
        '
        resources.ApplyResources(Me.SC_Xfn, "SC_Xfn")
        Me.SC_Xfn.Name = "SC_Xfn"
        '
        'P_DOM_1
        '
        Me.P_DOM_1.BackColor = System.Drawing.SystemColors.Control
        Me.P_DOM_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_DOM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_DOM_1.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.P_DOM_1, "P_DOM_1")
        Me.P_DOM_1.Name = "P_DOM_1"
        '
        'P_Muy
        '
        Me.P_Muy.BackColor = System.Drawing.SystemColors.Control
        Me.P_Muy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Muy.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Muy.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.P_Muy, "P_Muy")
        Me.P_Muy.Name = "P_Muy"
        '
        'P_Nu
        '
        Me.P_Nu.BackColor = System.Drawing.SystemColors.Control
        Me.P_Nu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Nu.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Nu.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.P_Nu, "P_Nu")
        Me.P_Nu.Name = "P_Nu"
        '
        't_x
        '
        Me.t_x.AcceptsReturn = True
        Me.t_x.BackColor = System.Drawing.Color.White
        Me.t_x.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_x.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.t_x, "t_x")
        Me.t_x.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_x.Name = "t_x"
        '
        'LMu
        '
        resources.ApplyResources(Me.LMu, "LMu")
        Me.LMu.BackColor = System.Drawing.SystemColors.Control
        Me.LMu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LMu.Name = "LMu"
        '
        'LNu
        '
        resources.ApplyResources(Me.LNu, "LNu")
        Me.LNu.BackColor = System.Drawing.SystemColors.Control
        Me.LNu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LNu.Name = "LNu"
        '
        'LP_Muy
        '
        resources.ApplyResources(Me.LP_Muy, "LP_Muy")
        Me.LP_Muy.BackColor = System.Drawing.SystemColors.Control
        Me.LP_Muy.Cursor = System.Windows.Forms.Cursors.Default
        Me.LP_Muy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LP_Muy.Name = "LP_Muy"
        '
        'LP_Nu
        '
        resources.ApplyResources(Me.LP_Nu, "LP_Nu")
        Me.LP_Nu.BackColor = System.Drawing.SystemColors.Control
        Me.LP_Nu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LP_Nu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LP_Nu.Name = "LP_Nu"
        '
        'l_m_16
        '
        resources.ApplyResources(Me.l_m_16, "l_m_16")
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Name = "l_m_16"
        '
        'LLDefMaxAcero
        '
        resources.ApplyResources(Me.LLDefMaxAcero, "LLDefMaxAcero")
        Me.LLDefMaxAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LLDefMaxAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLDefMaxAcero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LLDefMaxAcero.Name = "LLDefMaxAcero"
        Me.ToolTip1.SetToolTip(Me.LLDefMaxAcero, resources.GetString("LLDefMaxAcero.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Name = "Label18"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Name = "Label21"
        '
        'PictSignoTraccionMas
        '
        resources.ApplyResources(Me.PictSignoTraccionMas, "PictSignoTraccionMas")
        Me.PictSignoTraccionMas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictSignoTraccionMas.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictSignoTraccionMas.Name = "PictSignoTraccionMas"
        Me.PictSignoTraccionMas.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator3, Me.CoTipoDibujo, Me.TSB_Opciones, Me.ToolStripSeparator29, Me.TSL_Mu, Me.TST_Mu, Me.TSL_Mu1, Me.LNd, Me.TNd, Me.LLNd, Me.ToolStripSeparator10, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        resources.ApplyResources(Me.TSB_Calcular, "TSB_Calcular")
        Me.TSB_Calcular.Name = "TSB_Calcular"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'CoTipoDibujo
        '
        Me.CoTipoDibujo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoDibujo.Name = "CoTipoDibujo"
        resources.ApplyResources(Me.CoTipoDibujo, "CoTipoDibujo")
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinuarCalculandoRoturaMenuItem, Me.DivisionesDeCalculoMenuItem, Me.MenuNumDivisiones, Me.ToolStripSeparator27, Me.ElimininarHormigonTraccionadoMenuItem, Me.ToolStripSeparator13, Me.MuyValorAbsolutoMenuItem, Me.MuzValorAbsolutoMenuItem, Me.ToolStripSeparator12, Me.UdFuerzaTMenuItem, Me.ToolStripSeparator7, Me.CalcularInerciaFisuradaMenuItem, Me.ToolStripSeparator19, Me.VerDiagramaAciConPhiMenuItem, Me.VerDiagramaSinPhiMenuItem, Me.ToolStripSeparator26, Me.TraccionesPositivasMenuItem, Me.ToolStripSeparator28, Me.VerLogPuntoActualMenuItem})
        resources.ApplyResources(Me.TSB_Opciones, "TSB_Opciones")
        Me.TSB_Opciones.Name = "TSB_Opciones"
        '
        'ContinuarCalculandoRoturaMenuItem
        '
        Me.ContinuarCalculandoRoturaMenuItem.CheckOnClick = True
        Me.ContinuarCalculandoRoturaMenuItem.Name = "ContinuarCalculandoRoturaMenuItem"
        resources.ApplyResources(Me.ContinuarCalculandoRoturaMenuItem, "ContinuarCalculandoRoturaMenuItem")
        '
        'DivisionesDeCalculoMenuItem
        '
        Me.DivisionesDeCalculoMenuItem.Name = "DivisionesDeCalculoMenuItem"
        resources.ApplyResources(Me.DivisionesDeCalculoMenuItem, "DivisionesDeCalculoMenuItem")
        '
        'MenuNumDivisiones
        '
        Me.MenuNumDivisiones.Name = "MenuNumDivisiones"
        resources.ApplyResources(Me.MenuNumDivisiones, "MenuNumDivisiones")
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        resources.ApplyResources(Me.ToolStripSeparator27, "ToolStripSeparator27")
        '
        'ElimininarHormigonTraccionadoMenuItem
        '
        Me.ElimininarHormigonTraccionadoMenuItem.CheckOnClick = True
        Me.ElimininarHormigonTraccionadoMenuItem.Name = "ElimininarHormigonTraccionadoMenuItem"
        resources.ApplyResources(Me.ElimininarHormigonTraccionadoMenuItem, "ElimininarHormigonTraccionadoMenuItem")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'MuyValorAbsolutoMenuItem
        '
        Me.MuyValorAbsolutoMenuItem.Checked = True
        Me.MuyValorAbsolutoMenuItem.CheckOnClick = True
        Me.MuyValorAbsolutoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MuyValorAbsolutoMenuItem.Name = "MuyValorAbsolutoMenuItem"
        resources.ApplyResources(Me.MuyValorAbsolutoMenuItem, "MuyValorAbsolutoMenuItem")
        '
        'MuzValorAbsolutoMenuItem
        '
        Me.MuzValorAbsolutoMenuItem.Checked = True
        Me.MuzValorAbsolutoMenuItem.CheckOnClick = True
        Me.MuzValorAbsolutoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MuzValorAbsolutoMenuItem.Name = "MuzValorAbsolutoMenuItem"
        resources.ApplyResources(Me.MuzValorAbsolutoMenuItem, "MuzValorAbsolutoMenuItem")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'UdFuerzaTMenuItem
        '
        Me.UdFuerzaTMenuItem.CheckOnClick = True
        Me.UdFuerzaTMenuItem.Name = "UdFuerzaTMenuItem"
        resources.ApplyResources(Me.UdFuerzaTMenuItem, "UdFuerzaTMenuItem")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'CalcularInerciaFisuradaMenuItem
        '
        Me.CalcularInerciaFisuradaMenuItem.Name = "CalcularInerciaFisuradaMenuItem"
        resources.ApplyResources(Me.CalcularInerciaFisuradaMenuItem, "CalcularInerciaFisuradaMenuItem")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'VerDiagramaAciConPhiMenuItem
        '
        Me.VerDiagramaAciConPhiMenuItem.Checked = True
        Me.VerDiagramaAciConPhiMenuItem.CheckOnClick = True
        Me.VerDiagramaAciConPhiMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerDiagramaAciConPhiMenuItem.Name = "VerDiagramaAciConPhiMenuItem"
        resources.ApplyResources(Me.VerDiagramaAciConPhiMenuItem, "VerDiagramaAciConPhiMenuItem")
        '
        'VerDiagramaSinPhiMenuItem
        '
        Me.VerDiagramaSinPhiMenuItem.Checked = True
        Me.VerDiagramaSinPhiMenuItem.CheckOnClick = True
        Me.VerDiagramaSinPhiMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerDiagramaSinPhiMenuItem.Name = "VerDiagramaSinPhiMenuItem"
        resources.ApplyResources(Me.VerDiagramaSinPhiMenuItem, "VerDiagramaSinPhiMenuItem")
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        resources.ApplyResources(Me.ToolStripSeparator26, "ToolStripSeparator26")
        '
        'TraccionesPositivasMenuItem
        '
        Me.TraccionesPositivasMenuItem.CheckOnClick = True
        Me.TraccionesPositivasMenuItem.Name = "TraccionesPositivasMenuItem"
        resources.ApplyResources(Me.TraccionesPositivasMenuItem, "TraccionesPositivasMenuItem")
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        resources.ApplyResources(Me.ToolStripSeparator28, "ToolStripSeparator28")
        '
        'VerLogPuntoActualMenuItem
        '
        Me.VerLogPuntoActualMenuItem.Name = "VerLogPuntoActualMenuItem"
        resources.ApplyResources(Me.VerLogPuntoActualMenuItem, "VerLogPuntoActualMenuItem")
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        resources.ApplyResources(Me.ToolStripSeparator29, "ToolStripSeparator29")
        '
        'TSL_Mu
        '
        Me.TSL_Mu.Name = "TSL_Mu"
        resources.ApplyResources(Me.TSL_Mu, "TSL_Mu")
        '
        'TST_Mu
        '
        Me.TST_Mu.Name = "TST_Mu"
        resources.ApplyResources(Me.TST_Mu, "TST_Mu")
        '
        'TSL_Mu1
        '
        Me.TSL_Mu1.Name = "TSL_Mu1"
        resources.ApplyResources(Me.TSL_Mu1, "TSL_Mu1")
        '
        'LNd
        '
        Me.LNd.Name = "LNd"
        resources.ApplyResources(Me.LNd, "LNd")
        '
        'TNd
        '
        Me.TNd.Name = "TNd"
        resources.ApplyResources(Me.TNd, "TNd")
        '
        'LLNd
        '
        Me.LLNd.Name = "LLNd"
        resources.ApplyResources(Me.LLNd, "LLNd")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.TSB_Imprimir, "TSB_Imprimir")
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        resources.ApplyResources(Me.TSB_Cerrar, "TSB_Cerrar")
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        '
        'PuntosPrincipalesMenu
        '
        Me.PuntosPrincipalesMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PP_TraccionSimpleMenuItem, Me.PP_CompresionSimpleMenuItem, Me.ToolStripSeparator15, Me.PP_FlexionSimpleMenuItem, Me.PP_FlexionSimpleNegMenuItem, Me.ToolStripSeparator16, Me.PP_MaximaFlexionPositivaMyMenuItem, Me.PP_MaximaFlexionNegativaMyMenuItem, Me.ToolStripSeparator17, Me.PP_MaximaFlexionPositivaMzMenuItem, Me.PP_MaximaFlexionNegativaMzMenuItem, Me.ToolStripSeparator20, Me.BalanceoMenuItem, Me.ToolStripSeparator30, Me.TablaDePuntosPrincipalesMenuItem})
        Me.PuntosPrincipalesMenu.Name = "PuntosPrincipalesMenu"
        resources.ApplyResources(Me.PuntosPrincipalesMenu, "PuntosPrincipalesMenu")
        '
        'PP_TraccionSimpleMenuItem
        '
        Me.PP_TraccionSimpleMenuItem.Name = "PP_TraccionSimpleMenuItem"
        resources.ApplyResources(Me.PP_TraccionSimpleMenuItem, "PP_TraccionSimpleMenuItem")
        '
        'PP_CompresionSimpleMenuItem
        '
        Me.PP_CompresionSimpleMenuItem.Name = "PP_CompresionSimpleMenuItem"
        resources.ApplyResources(Me.PP_CompresionSimpleMenuItem, "PP_CompresionSimpleMenuItem")
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'PP_FlexionSimpleMenuItem
        '
        Me.PP_FlexionSimpleMenuItem.Name = "PP_FlexionSimpleMenuItem"
        resources.ApplyResources(Me.PP_FlexionSimpleMenuItem, "PP_FlexionSimpleMenuItem")
        '
        'PP_FlexionSimpleNegMenuItem
        '
        Me.PP_FlexionSimpleNegMenuItem.Name = "PP_FlexionSimpleNegMenuItem"
        resources.ApplyResources(Me.PP_FlexionSimpleNegMenuItem, "PP_FlexionSimpleNegMenuItem")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'PP_MaximaFlexionPositivaMyMenuItem
        '
        Me.PP_MaximaFlexionPositivaMyMenuItem.Name = "PP_MaximaFlexionPositivaMyMenuItem"
        resources.ApplyResources(Me.PP_MaximaFlexionPositivaMyMenuItem, "PP_MaximaFlexionPositivaMyMenuItem")
        '
        'PP_MaximaFlexionNegativaMyMenuItem
        '
        Me.PP_MaximaFlexionNegativaMyMenuItem.Name = "PP_MaximaFlexionNegativaMyMenuItem"
        resources.ApplyResources(Me.PP_MaximaFlexionNegativaMyMenuItem, "PP_MaximaFlexionNegativaMyMenuItem")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'PP_MaximaFlexionPositivaMzMenuItem
        '
        Me.PP_MaximaFlexionPositivaMzMenuItem.Name = "PP_MaximaFlexionPositivaMzMenuItem"
        resources.ApplyResources(Me.PP_MaximaFlexionPositivaMzMenuItem, "PP_MaximaFlexionPositivaMzMenuItem")
        '
        'PP_MaximaFlexionNegativaMzMenuItem
        '
        Me.PP_MaximaFlexionNegativaMzMenuItem.Name = "PP_MaximaFlexionNegativaMzMenuItem"
        resources.ApplyResources(Me.PP_MaximaFlexionNegativaMzMenuItem, "PP_MaximaFlexionNegativaMzMenuItem")
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'BalanceoMenuItem
        '
        Me.BalanceoMenuItem.Name = "BalanceoMenuItem"
        resources.ApplyResources(Me.BalanceoMenuItem, "BalanceoMenuItem")
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        resources.ApplyResources(Me.ToolStripSeparator30, "ToolStripSeparator30")
        '
        'TablaDePuntosPrincipalesMenuItem
        '
        Me.TablaDePuntosPrincipalesMenuItem.Name = "TablaDePuntosPrincipalesMenuItem"
        resources.ApplyResources(Me.TablaDePuntosPrincipalesMenuItem, "TablaDePuntosPrincipalesMenuItem")
        '
        'FSolicitacionesNormales
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FSolicitacionesNormales"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabSeccion.ResumeLayout(False)
        Me.TabSeccion.PerformLayout()
        Me.PanelSeccion.ResumeLayout(False)
        Me.PanelSeccion.PerformLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabAcciones.ResumeLayout(False)
        Me.PanelAcciones.ResumeLayout(False)
        Me.PanelAcciones.PerformLayout()
        Me.TabMateriales.ResumeLayout(False)
        Me.TabMateriales.PerformLayout()
        Me.TabPresolicitaciones.ResumeLayout(False)
        Me.GrPresolicitacionAcciones.ResumeLayout(False)
        Me.GrPresolicitacionAcciones.PerformLayout()
        Me.GrPresolicitacionPretensado.ResumeLayout(False)
        Me.GrPresolicitacionPretensado.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.GrMomentosCurvatura.ResumeLayout(False)
        Me.GrMomentosCurvatura.PerformLayout()
        Me.PanelDiagrama.ResumeLayout(False)
        Me.PanelDiagrama.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictSignoTraccionMenos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrResultados.ResumeLayout(False)
        Me.FrResultados.PerformLayout()
        Me.GrCurvatura.ResumeLayout(False)
        Me.GrCurvatura.PerformLayout()
        Me.GrAci.ResumeLayout(False)
        Me.GrAci.PerformLayout()
        CType(Me.PictSignoTraccionMas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PuntosPrincipalesMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
