Partial Class FHipo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FHipo))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabEstados = New System.Windows.Forms.TabPage()
        Me.SplitEstados = New System.Windows.Forms.SplitContainer()
        Me.LV = New System.Windows.Forms.ListView()
        Me._LV_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SplitCargas = New System.Windows.Forms.SplitContainer()
        Me.LVCargas = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TNumeroElemento = New System.Windows.Forms.TextBox()
        Me._p_nudos_1 = New System.Windows.Forms.GroupBox()
        Me.RaCargasNudoTodas = New System.Windows.Forms.RadioButton()
        Me._o_d_3 = New System.Windows.Forms.RadioButton()
        Me._o_d_1 = New System.Windows.Forms.RadioButton()
        Me._o_d_2 = New System.Windows.Forms.RadioButton()
        Me._o_d_4 = New System.Windows.Forms.RadioButton()
        Me._o_d_5 = New System.Windows.Forms.RadioButton()
        Me._o_d_6 = New System.Windows.Forms.RadioButton()
        Me._p_barras_1 = New System.Windows.Forms.GroupBox()
        Me._o_t_8 = New System.Windows.Forms.RadioButton()
        Me._o_t_6 = New System.Windows.Forms.RadioButton()
        Me._o_t_7 = New System.Windows.Forms.RadioButton()
        Me._o_t_5 = New System.Windows.Forms.RadioButton()
        Me._o_t_4 = New System.Windows.Forms.RadioButton()
        Me._o_t_3 = New System.Windows.Forms.RadioButton()
        Me._o_t_1 = New System.Windows.Forms.RadioButton()
        Me._o_t_2 = New System.Windows.Forms.RadioButton()
        Me.RaNudos = New System.Windows.Forms.RadioButton()
        Me.RaBarras = New System.Windows.Forms.RadioButton()
        Me._p_nudos_0 = New System.Windows.Forms.GroupBox()
        Me.CoCargaNudoDir = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._BBorrarCN_0 = New System.Windows.Forms.Button()
        Me.b_act_n = New System.Windows.Forms.Button()
        Me.t_nudo = New System.Windows.Forms.TextBox()
        Me.t_v = New System.Windows.Forms.TextBox()
        Me.P_Nudo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._p_barras_0 = New System.Windows.Forms.GroupBox()
        Me.t_l2 = New System.Windows.Forms.TextBox()
        Me.t_l1 = New System.Windows.Forms.TextBox()
        Me.t_dir = New System.Windows.Forms.TextBox()
        Me.t_v2 = New System.Windows.Forms.TextBox()
        Me.t_v1 = New System.Windows.Forms.TextBox()
        Me.t_barra = New System.Windows.Forms.TextBox()
        Me._B_Borrar_0 = New System.Windows.Forms.Button()
        Me.b_act = New System.Windows.Forms.Button()
        Me.p_ddb = New System.Windows.Forms.Label()
        Me.p_l2 = New System.Windows.Forms.Label()
        Me.p_l1 = New System.Windows.Forms.Label()
        Me.p_dir = New System.Windows.Forms.Label()
        Me.p_v2 = New System.Windows.Forms.Label()
        Me.p_v1 = New System.Windows.Forms.Label()
        Me.p_barra = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RellenaLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.LSeleccion = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_ActSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.LInfo = New System.Windows.Forms.ToolStripLabel()
        Me.TS_Estados = New System.Windows.Forms.ToolStrip()
        Me.TSB_EstadosNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EstadosEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EstadosBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Acciones = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstadosTipos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstadosCerrar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabEnvolEstados = New System.Windows.Forms.TabPage()
        Me.GrEnvolventes = New System.Windows.Forms.GroupBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_NuevaEnvolvente = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarEnvolvente = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EnvolventesCerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrEditarEnvol = New System.Windows.Forms.GroupBox()
        Me.FrHipotesis = New System.Windows.Forms.GroupBox()
        Me.BEnvolQuitar = New System.Windows.Forms.Button()
        Me.BEnvolAgregar = New System.Windows.Forms.Button()
        Me.LiSeleccionados = New System.Windows.Forms.ListBox()
        Me.LiExistentes = New System.Windows.Forms.ListBox()
        Me.LSeleccionados = New System.Windows.Forms.Label()
        Me.LExistentes = New System.Windows.Forms.Label()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.LInfoEnvol = New System.Windows.Forms.Label()
        Me._OTipo_1 = New System.Windows.Forms.RadioButton()
        Me._OTipo_0 = New System.Windows.Forms.RadioButton()
        Me.TNombreEnvol = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LvEnvol = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabCombinaciones = New System.Windows.Forms.TabPage()
        Me.SplitCombinaciones = New System.Windows.Forms.SplitContainer()
        Me.LvCombi = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_CombiRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CombinacionesNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CombinacionesBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CombinacionesCerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrCombinacion = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ChZapatas = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TNombreCombi = New System.Windows.Forms.TextBox()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.BComQuitarEstado = New System.Windows.Forms.Button()
        Me.ChDimPilares = New System.Windows.Forms.CheckBox()
        Me.LVEst = New System.Windows.Forms.ListView()
        Me._LVEst_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEst_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEst_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEst_ColumnHeader_4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEst_ColumnHeader_5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEst_ColumnHeader_6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BComAgregarEstado = New System.Windows.Forms.Button()
        Me.CoTipoCombi = New System.Windows.Forms.ComboBox()
        Me._l_l_2 = New System.Windows.Forms.Label()
        Me.ChSegundoOrden = New System.Windows.Forms.CheckBox()
        Me._l_l_0 = New System.Windows.Forms.Label()
        Me.ListEstados = New System.Windows.Forms.ListBox()
        Me._l_l_1 = New System.Windows.Forms.Label()
        Me.LVEnv = New System.Windows.Forms.ListView()
        Me._LVEnv_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEnv_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEnv_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEnv_ColumnHeader_4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEnv_ColumnHeader_5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LVEnv_ColumnHeader_6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BComQuitarEnvol = New System.Windows.Forms.Button()
        Me._l_l_3 = New System.Windows.Forms.Label()
        Me.ListEnvol = New System.Windows.Forms.ListBox()
        Me.BComAgregarEnvol = New System.Windows.Forms.Button()
        Me.TabEnvolCombinaciones = New System.Windows.Forms.TabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabC.SuspendLayout()
        Me.TabEstados.SuspendLayout()
        Me.SplitEstados.Panel1.SuspendLayout()
        Me.SplitEstados.Panel2.SuspendLayout()
        Me.SplitEstados.SuspendLayout()
        Me.SplitCargas.Panel1.SuspendLayout()
        Me.SplitCargas.Panel2.SuspendLayout()
        Me.SplitCargas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me._p_nudos_1.SuspendLayout()
        Me._p_barras_1.SuspendLayout()
        Me._p_nudos_0.SuspendLayout()
        Me._p_barras_0.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TS_Estados.SuspendLayout()
        Me.TabEnvolEstados.SuspendLayout()
        Me.GrEnvolventes.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.GrEditarEnvol.SuspendLayout()
        Me.FrHipotesis.SuspendLayout()
        Me.FrTipo.SuspendLayout()
        Me.TabCombinaciones.SuspendLayout()
        Me.SplitCombinaciones.Panel1.SuspendLayout()
        Me.SplitCombinaciones.Panel2.SuspendLayout()
        Me.SplitCombinaciones.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GrCombinacion.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabEstados)
        Me.TabC.Controls.Add(Me.TabEnvolEstados)
        Me.TabC.Controls.Add(Me.TabCombinaciones)
        Me.TabC.Controls.Add(Me.TabEnvolCombinaciones)
        Me.TabC.Location = New System.Drawing.Point(12, 14)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(992, 738)
        Me.TabC.TabIndex = 1
        '
        'TabEstados
        '
        Me.TabEstados.Controls.Add(Me.SplitEstados)
        Me.TabEstados.Controls.Add(Me.TS_Estados)
        Me.TabEstados.Controls.Add(Me.Label1)
        Me.TabEstados.Location = New System.Drawing.Point(4, 22)
        Me.TabEstados.Name = "TabEstados"
        Me.TabEstados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEstados.Size = New System.Drawing.Size(984, 712)
        Me.TabEstados.TabIndex = 0
        Me.TabEstados.Text = "Estados de carga"
        Me.TabEstados.UseVisualStyleBackColor = True
        '
        'SplitEstados
        '
        Me.SplitEstados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitEstados.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitEstados.Location = New System.Drawing.Point(6, 31)
        Me.SplitEstados.Name = "SplitEstados"
        '
        'SplitEstados.Panel1
        '
        Me.SplitEstados.Panel1.Controls.Add(Me.LV)
        '
        'SplitEstados.Panel2
        '
        Me.SplitEstados.Panel2.Controls.Add(Me.SplitCargas)
        Me.SplitEstados.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitEstados.Size = New System.Drawing.Size(972, 662)
        Me.SplitEstados.SplitterDistance = 318
        Me.SplitEstados.TabIndex = 18
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LV_ColumnHeader_1, Me._LV_ColumnHeader_2, Me._LV_ColumnHeader_3})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(318, 662)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        '_LV_ColumnHeader_1
        '
        Me._LV_ColumnHeader_1.Text = "Número"
        Me._LV_ColumnHeader_1.Width = 68
        '
        '_LV_ColumnHeader_2
        '
        Me._LV_ColumnHeader_2.Text = "Nombre"
        Me._LV_ColumnHeader_2.Width = 162
        '
        '_LV_ColumnHeader_3
        '
        Me._LV_ColumnHeader_3.Text = "Tipo"
        Me._LV_ColumnHeader_3.Width = 62
        '
        'SplitCargas
        '
        Me.SplitCargas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCargas.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitCargas.Location = New System.Drawing.Point(0, 25)
        Me.SplitCargas.Name = "SplitCargas"
        Me.SplitCargas.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitCargas.Panel1
        '
        Me.SplitCargas.Panel1.Controls.Add(Me.LVCargas)
        Me.SplitCargas.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitCargas.Panel2
        '
        Me.SplitCargas.Panel2.Controls.Add(Me._p_nudos_0)
        Me.SplitCargas.Panel2.Controls.Add(Me._p_barras_0)
        Me.SplitCargas.Size = New System.Drawing.Size(650, 637)
        Me.SplitCargas.SplitterDistance = 497
        Me.SplitCargas.TabIndex = 1
        '
        'LVCargas
        '
        Me.LVCargas.BackColor = System.Drawing.SystemColors.Window
        Me.LVCargas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVCargas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVCargas.FullRowSelect = True
        Me.LVCargas.GridLines = True
        Me.LVCargas.HideSelection = False
        Me.LVCargas.Location = New System.Drawing.Point(0, 87)
        Me.LVCargas.Name = "LVCargas"
        Me.LVCargas.Size = New System.Drawing.Size(650, 410)
        Me.LVCargas.TabIndex = 55
        Me.LVCargas.UseCompatibleStateImageBehavior = False
        Me.LVCargas.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TNumeroElemento)
        Me.Panel1.Controls.Add(Me._p_nudos_1)
        Me.Panel1.Controls.Add(Me._p_barras_1)
        Me.Panel1.Controls.Add(Me.RaNudos)
        Me.Panel1.Controls.Add(Me.RaBarras)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 87)
        Me.Panel1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Nº"
        '
        'TNumeroElemento
        '
        Me.TNumeroElemento.Location = New System.Drawing.Point(34, 52)
        Me.TNumeroElemento.Name = "TNumeroElemento"
        Me.TNumeroElemento.Size = New System.Drawing.Size(56, 20)
        Me.TNumeroElemento.TabIndex = 2
        '
        '_p_nudos_1
        '
        Me._p_nudos_1.BackColor = System.Drawing.Color.Transparent
        Me._p_nudos_1.Controls.Add(Me.RaCargasNudoTodas)
        Me._p_nudos_1.Controls.Add(Me._o_d_3)
        Me._p_nudos_1.Controls.Add(Me._o_d_1)
        Me._p_nudos_1.Controls.Add(Me._o_d_2)
        Me._p_nudos_1.Controls.Add(Me._o_d_4)
        Me._p_nudos_1.Controls.Add(Me._o_d_5)
        Me._p_nudos_1.Controls.Add(Me._o_d_6)
        Me._p_nudos_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_nudos_1.Location = New System.Drawing.Point(131, 3)
        Me._p_nudos_1.Name = "_p_nudos_1"
        Me._p_nudos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_nudos_1.Size = New System.Drawing.Size(215, 75)
        Me._p_nudos_1.TabIndex = 12
        Me._p_nudos_1.TabStop = False
        '
        'RaCargasNudoTodas
        '
        Me.RaCargasNudoTodas.AutoSize = True
        Me.RaCargasNudoTodas.BackColor = System.Drawing.Color.Transparent
        Me.RaCargasNudoTodas.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaCargasNudoTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaCargasNudoTodas.Location = New System.Drawing.Point(149, 32)
        Me.RaCargasNudoTodas.Name = "RaCargasNudoTodas"
        Me.RaCargasNudoTodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaCargasNudoTodas.Size = New System.Drawing.Size(55, 17)
        Me.RaCargasNudoTodas.TabIndex = 10
        Me.RaCargasNudoTodas.Text = "Todas"
        Me.RaCargasNudoTodas.UseVisualStyleBackColor = False
        '
        '_o_d_3
        '
        Me._o_d_3.AutoSize = True
        Me._o_d_3.BackColor = System.Drawing.Color.Transparent
        Me._o_d_3.Checked = True
        Me._o_d_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_3.Location = New System.Drawing.Point(8, 52)
        Me._o_d_3.Name = "_o_d_3"
        Me._o_d_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_3.Size = New System.Drawing.Size(39, 17)
        Me._o_d_3.TabIndex = 6
        Me._o_d_3.TabStop = True
        Me._o_d_3.Text = "PZ"
        Me._o_d_3.UseVisualStyleBackColor = False
        '
        '_o_d_1
        '
        Me._o_d_1.AutoSize = True
        Me._o_d_1.BackColor = System.Drawing.Color.Transparent
        Me._o_d_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_1.Location = New System.Drawing.Point(8, 12)
        Me._o_d_1.Name = "_o_d_1"
        Me._o_d_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_1.Size = New System.Drawing.Size(39, 17)
        Me._o_d_1.TabIndex = 4
        Me._o_d_1.Text = "PX"
        Me._o_d_1.UseVisualStyleBackColor = False
        '
        '_o_d_2
        '
        Me._o_d_2.AutoSize = True
        Me._o_d_2.BackColor = System.Drawing.Color.Transparent
        Me._o_d_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_2.Location = New System.Drawing.Point(8, 32)
        Me._o_d_2.Name = "_o_d_2"
        Me._o_d_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_2.Size = New System.Drawing.Size(39, 17)
        Me._o_d_2.TabIndex = 5
        Me._o_d_2.Text = "PY"
        Me._o_d_2.UseVisualStyleBackColor = False
        '
        '_o_d_4
        '
        Me._o_d_4.AutoSize = True
        Me._o_d_4.BackColor = System.Drawing.Color.Transparent
        Me._o_d_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_4.Location = New System.Drawing.Point(68, 12)
        Me._o_d_4.Name = "_o_d_4"
        Me._o_d_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_4.Size = New System.Drawing.Size(41, 17)
        Me._o_d_4.TabIndex = 7
        Me._o_d_4.Text = "MX"
        Me._o_d_4.UseVisualStyleBackColor = False
        '
        '_o_d_5
        '
        Me._o_d_5.AutoSize = True
        Me._o_d_5.BackColor = System.Drawing.Color.Transparent
        Me._o_d_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_5.Location = New System.Drawing.Point(68, 32)
        Me._o_d_5.Name = "_o_d_5"
        Me._o_d_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_5.Size = New System.Drawing.Size(41, 17)
        Me._o_d_5.TabIndex = 8
        Me._o_d_5.Text = "MY"
        Me._o_d_5.UseVisualStyleBackColor = False
        '
        '_o_d_6
        '
        Me._o_d_6.AutoSize = True
        Me._o_d_6.BackColor = System.Drawing.Color.Transparent
        Me._o_d_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_d_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_d_6.Location = New System.Drawing.Point(68, 52)
        Me._o_d_6.Name = "_o_d_6"
        Me._o_d_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_d_6.Size = New System.Drawing.Size(41, 17)
        Me._o_d_6.TabIndex = 9
        Me._o_d_6.Text = "MZ"
        Me._o_d_6.UseVisualStyleBackColor = False
        '
        '_p_barras_1
        '
        Me._p_barras_1.BackColor = System.Drawing.Color.Transparent
        Me._p_barras_1.Controls.Add(Me._o_t_8)
        Me._p_barras_1.Controls.Add(Me._o_t_6)
        Me._p_barras_1.Controls.Add(Me._o_t_7)
        Me._p_barras_1.Controls.Add(Me._o_t_5)
        Me._p_barras_1.Controls.Add(Me._o_t_4)
        Me._p_barras_1.Controls.Add(Me._o_t_3)
        Me._p_barras_1.Controls.Add(Me._o_t_1)
        Me._p_barras_1.Controls.Add(Me._o_t_2)
        Me._p_barras_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_barras_1.Location = New System.Drawing.Point(114, 3)
        Me._p_barras_1.Name = "_p_barras_1"
        Me._p_barras_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_barras_1.Size = New System.Drawing.Size(294, 78)
        Me._p_barras_1.TabIndex = 11
        Me._p_barras_1.TabStop = False
        Me._p_barras_1.Visible = False
        '
        '_o_t_8
        '
        Me._o_t_8.AutoSize = True
        Me._o_t_8.BackColor = System.Drawing.Color.Transparent
        Me._o_t_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_8.Location = New System.Drawing.Point(187, 31)
        Me._o_t_8.Name = "_o_t_8"
        Me._o_t_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_8.Size = New System.Drawing.Size(89, 17)
        Me._o_t_8.TabIndex = 53
        Me._o_t_8.Tag = "Temperature"
        Me._o_t_8.Text = "Sup. en parte"
        Me._o_t_8.UseVisualStyleBackColor = False
        '
        '_o_t_6
        '
        Me._o_t_6.AutoSize = True
        Me._o_t_6.BackColor = System.Drawing.Color.Transparent
        Me._o_t_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_6.Location = New System.Drawing.Point(97, 53)
        Me._o_t_6.Name = "_o_t_6"
        Me._o_t_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_6.Size = New System.Drawing.Size(79, 17)
        Me._o_t_6.TabIndex = 47
        Me._o_t_6.Tag = "Temperature"
        Me._o_t_6.Text = "Pretensado"
        Me._o_t_6.UseVisualStyleBackColor = False
        Me._o_t_6.Visible = False
        '
        '_o_t_7
        '
        Me._o_t_7.AutoSize = True
        Me._o_t_7.BackColor = System.Drawing.Color.Transparent
        Me._o_t_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_7.Location = New System.Drawing.Point(97, 31)
        Me._o_t_7.Name = "_o_t_7"
        Me._o_t_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_7.Size = New System.Drawing.Size(85, 17)
        Me._o_t_7.TabIndex = 16
        Me._o_t_7.Tag = "Temperature"
        Me._o_t_7.Text = "Superficiales"
        Me._o_t_7.UseVisualStyleBackColor = False
        '
        '_o_t_5
        '
        Me._o_t_5.AutoSize = True
        Me._o_t_5.BackColor = System.Drawing.Color.Transparent
        Me._o_t_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_5.Location = New System.Drawing.Point(6, 53)
        Me._o_t_5.Name = "_o_t_5"
        Me._o_t_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_5.Size = New System.Drawing.Size(85, 17)
        Me._o_t_5.TabIndex = 15
        Me._o_t_5.Tag = "Temperature"
        Me._o_t_5.Text = "Temperatura"
        Me._o_t_5.UseVisualStyleBackColor = False
        '
        '_o_t_4
        '
        Me._o_t_4.AutoSize = True
        Me._o_t_4.BackColor = System.Drawing.Color.Transparent
        Me._o_t_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_4.Location = New System.Drawing.Point(6, 31)
        Me._o_t_4.Name = "_o_t_4"
        Me._o_t_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_4.Size = New System.Drawing.Size(80, 17)
        Me._o_t_4.TabIndex = 14
        Me._o_t_4.Tag = "Trapezoidal"
        Me._o_t_4.Text = "Trapeciales"
        Me._o_t_4.UseVisualStyleBackColor = False
        '
        '_o_t_3
        '
        Me._o_t_3.AutoSize = True
        Me._o_t_3.BackColor = System.Drawing.Color.Transparent
        Me._o_t_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_3.Location = New System.Drawing.Point(187, 8)
        Me._o_t_3.Name = "_o_t_3"
        Me._o_t_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_3.Size = New System.Drawing.Size(89, 17)
        Me._o_t_3.TabIndex = 13
        Me._o_t_3.Tag = "Uniform in part"
        Me._o_t_3.Text = "Unif. en parte"
        Me._o_t_3.UseVisualStyleBackColor = False
        '
        '_o_t_1
        '
        Me._o_t_1.AutoSize = True
        Me._o_t_1.BackColor = System.Drawing.Color.Transparent
        Me._o_t_1.Checked = True
        Me._o_t_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_1.Location = New System.Drawing.Point(6, 8)
        Me._o_t_1.Name = "_o_t_1"
        Me._o_t_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_1.Size = New System.Drawing.Size(72, 17)
        Me._o_t_1.TabIndex = 11
        Me._o_t_1.TabStop = True
        Me._o_t_1.Tag = "point load"
        Me._o_t_1.Text = "Puntuales"
        Me._o_t_1.UseVisualStyleBackColor = False
        '
        '_o_t_2
        '
        Me._o_t_2.AutoSize = True
        Me._o_t_2.BackColor = System.Drawing.Color.Transparent
        Me._o_t_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_t_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_t_2.Location = New System.Drawing.Point(97, 8)
        Me._o_t_2.Name = "_o_t_2"
        Me._o_t_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_t_2.Size = New System.Drawing.Size(72, 17)
        Me._o_t_2.TabIndex = 12
        Me._o_t_2.Tag = "Uniform load"
        Me._o_t_2.Text = "Uniformes"
        Me._o_t_2.UseVisualStyleBackColor = False
        '
        'RaNudos
        '
        Me.RaNudos.AutoSize = True
        Me.RaNudos.BackColor = System.Drawing.Color.Transparent
        Me.RaNudos.Checked = True
        Me.RaNudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaNudos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaNudos.Location = New System.Drawing.Point(4, 3)
        Me.RaNudos.Name = "RaNudos"
        Me.RaNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaNudos.Size = New System.Drawing.Size(105, 17)
        Me.RaNudos.TabIndex = 0
        Me.RaNudos.TabStop = True
        Me.RaNudos.Tag = "Loads on nodes"
        Me.RaNudos.Text = "Cargas en &nudos"
        Me.RaNudos.UseVisualStyleBackColor = False
        '
        'RaBarras
        '
        Me.RaBarras.AutoSize = True
        Me.RaBarras.BackColor = System.Drawing.Color.Transparent
        Me.RaBarras.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaBarras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaBarras.Location = New System.Drawing.Point(4, 23)
        Me.RaBarras.Name = "RaBarras"
        Me.RaBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaBarras.Size = New System.Drawing.Size(105, 17)
        Me.RaBarras.TabIndex = 1
        Me.RaBarras.Tag = "Loads on members"
        Me.RaBarras.Text = "Cargas en &barras"
        Me.RaBarras.UseVisualStyleBackColor = False
        '
        '_p_nudos_0
        '
        Me._p_nudos_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._p_nudos_0.BackColor = System.Drawing.Color.Transparent
        Me._p_nudos_0.Controls.Add(Me.CoCargaNudoDir)
        Me._p_nudos_0.Controls.Add(Me.Label7)
        Me._p_nudos_0.Controls.Add(Me._BBorrarCN_0)
        Me._p_nudos_0.Controls.Add(Me.b_act_n)
        Me._p_nudos_0.Controls.Add(Me.t_nudo)
        Me._p_nudos_0.Controls.Add(Me.t_v)
        Me._p_nudos_0.Controls.Add(Me.P_Nudo)
        Me._p_nudos_0.Controls.Add(Me.Label5)
        Me._p_nudos_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_nudos_0.Location = New System.Drawing.Point(57, 18)
        Me._p_nudos_0.Name = "_p_nudos_0"
        Me._p_nudos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_nudos_0.Size = New System.Drawing.Size(313, 101)
        Me._p_nudos_0.TabIndex = 62
        Me._p_nudos_0.TabStop = False
        '
        'CoCargaNudoDir
        '
        Me.CoCargaNudoDir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCargaNudoDir.FormattingEnabled = True
        Me.CoCargaNudoDir.Location = New System.Drawing.Point(149, 32)
        Me.CoCargaNudoDir.Name = "CoCargaNudoDir"
        Me.CoCargaNudoDir.Size = New System.Drawing.Size(63, 21)
        Me.CoCargaNudoDir.TabIndex = 47
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(151, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Tag = "Value:"
        Me.Label7.Text = "Dirección"
        '
        '_BBorrarCN_0
        '
        Me._BBorrarCN_0.BackColor = System.Drawing.SystemColors.Control
        Me._BBorrarCN_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BBorrarCN_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BBorrarCN_0.Image = My.Resources.Resources.DeleteHS
        Me._BBorrarCN_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._BBorrarCN_0.Location = New System.Drawing.Point(8, 68)
        Me._BBorrarCN_0.Name = "_BBorrarCN_0"
        Me._BBorrarCN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BBorrarCN_0.Size = New System.Drawing.Size(101, 25)
        Me._BBorrarCN_0.TabIndex = 45
        Me._BBorrarCN_0.TabStop = False
        Me._BBorrarCN_0.Tag = "Delete"
        Me._BBorrarCN_0.Text = "Borrar actual"
        Me._BBorrarCN_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._BBorrarCN_0.UseVisualStyleBackColor = False
        '
        'b_act_n
        '
        Me.b_act_n.BackColor = System.Drawing.SystemColors.Control
        Me.b_act_n.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_act_n.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_act_n.Location = New System.Drawing.Point(218, 27)
        Me.b_act_n.Name = "b_act_n"
        Me.b_act_n.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_act_n.Size = New System.Drawing.Size(89, 29)
        Me.b_act_n.TabIndex = 22
        Me.b_act_n.Tag = "Update"
        Me.b_act_n.Text = "Actualizar"
        Me.b_act_n.UseVisualStyleBackColor = False
        '
        't_nudo
        '
        Me.t_nudo.AcceptsReturn = True
        Me.t_nudo.BackColor = System.Drawing.Color.White
        Me.t_nudo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nudo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nudo.Location = New System.Drawing.Point(12, 32)
        Me.t_nudo.MaxLength = 0
        Me.t_nudo.Name = "t_nudo"
        Me.t_nudo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nudo.Size = New System.Drawing.Size(57, 20)
        Me.t_nudo.TabIndex = 20
        '
        't_v
        '
        Me.t_v.AcceptsReturn = True
        Me.t_v.BackColor = System.Drawing.Color.White
        Me.t_v.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_v.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_v.Location = New System.Drawing.Point(72, 32)
        Me.t_v.MaxLength = 0
        Me.t_v.Name = "t_v"
        Me.t_v.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_v.Size = New System.Drawing.Size(76, 20)
        Me.t_v.TabIndex = 21
        '
        'P_Nudo
        '
        Me.P_Nudo.AutoSize = True
        Me.P_Nudo.BackColor = System.Drawing.Color.Transparent
        Me.P_Nudo.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Nudo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Nudo.Location = New System.Drawing.Point(12, 12)
        Me.P_Nudo.Name = "P_Nudo"
        Me.P_Nudo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Nudo.Size = New System.Drawing.Size(36, 13)
        Me.P_Nudo.TabIndex = 44
        Me.P_Nudo.Tag = "Node:"
        Me.P_Nudo.Text = "Nudo:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(72, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Tag = "Value:"
        Me.Label5.Text = "Valor:"
        '
        '_p_barras_0
        '
        Me._p_barras_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._p_barras_0.BackColor = System.Drawing.Color.Transparent
        Me._p_barras_0.Controls.Add(Me.t_l2)
        Me._p_barras_0.Controls.Add(Me.t_l1)
        Me._p_barras_0.Controls.Add(Me.t_dir)
        Me._p_barras_0.Controls.Add(Me.t_v2)
        Me._p_barras_0.Controls.Add(Me.t_v1)
        Me._p_barras_0.Controls.Add(Me.t_barra)
        Me._p_barras_0.Controls.Add(Me._B_Borrar_0)
        Me._p_barras_0.Controls.Add(Me.b_act)
        Me._p_barras_0.Controls.Add(Me.p_ddb)
        Me._p_barras_0.Controls.Add(Me.p_l2)
        Me._p_barras_0.Controls.Add(Me.p_l1)
        Me._p_barras_0.Controls.Add(Me.p_dir)
        Me._p_barras_0.Controls.Add(Me.p_v2)
        Me._p_barras_0.Controls.Add(Me.p_v1)
        Me._p_barras_0.Controls.Add(Me.p_barra)
        Me._p_barras_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_barras_0.Location = New System.Drawing.Point(4, 3)
        Me._p_barras_0.Name = "_p_barras_0"
        Me._p_barras_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_barras_0.Size = New System.Drawing.Size(417, 101)
        Me._p_barras_0.TabIndex = 56
        Me._p_barras_0.TabStop = False
        Me._p_barras_0.Visible = False
        '
        't_l2
        '
        Me.t_l2.AcceptsReturn = True
        Me.t_l2.BackColor = System.Drawing.Color.White
        Me.t_l2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_l2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_l2.Location = New System.Drawing.Point(324, 32)
        Me.t_l2.MaxLength = 0
        Me.t_l2.Name = "t_l2"
        Me.t_l2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_l2.Size = New System.Drawing.Size(81, 20)
        Me.t_l2.TabIndex = 29
        '
        't_l1
        '
        Me.t_l1.AcceptsReturn = True
        Me.t_l1.BackColor = System.Drawing.Color.White
        Me.t_l1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_l1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_l1.Location = New System.Drawing.Point(260, 32)
        Me.t_l1.MaxLength = 0
        Me.t_l1.Name = "t_l1"
        Me.t_l1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_l1.Size = New System.Drawing.Size(61, 20)
        Me.t_l1.TabIndex = 28
        '
        't_dir
        '
        Me.t_dir.AcceptsReturn = True
        Me.t_dir.BackColor = System.Drawing.Color.White
        Me.t_dir.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_dir.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_dir.Location = New System.Drawing.Point(196, 32)
        Me.t_dir.MaxLength = 0
        Me.t_dir.Name = "t_dir"
        Me.t_dir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_dir.Size = New System.Drawing.Size(61, 20)
        Me.t_dir.TabIndex = 27
        '
        't_v2
        '
        Me.t_v2.AcceptsReturn = True
        Me.t_v2.BackColor = System.Drawing.Color.White
        Me.t_v2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_v2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_v2.Location = New System.Drawing.Point(132, 32)
        Me.t_v2.MaxLength = 0
        Me.t_v2.Name = "t_v2"
        Me.t_v2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_v2.Size = New System.Drawing.Size(61, 20)
        Me.t_v2.TabIndex = 26
        '
        't_v1
        '
        Me.t_v1.AcceptsReturn = True
        Me.t_v1.BackColor = System.Drawing.Color.White
        Me.t_v1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_v1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_v1.Location = New System.Drawing.Point(68, 32)
        Me.t_v1.MaxLength = 0
        Me.t_v1.Name = "t_v1"
        Me.t_v1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_v1.Size = New System.Drawing.Size(61, 20)
        Me.t_v1.TabIndex = 25
        '
        't_barra
        '
        Me.t_barra.AcceptsReturn = True
        Me.t_barra.BackColor = System.Drawing.Color.White
        Me.t_barra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_barra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_barra.Location = New System.Drawing.Point(8, 32)
        Me.t_barra.MaxLength = 0
        Me.t_barra.Name = "t_barra"
        Me.t_barra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_barra.Size = New System.Drawing.Size(57, 20)
        Me.t_barra.TabIndex = 24
        '
        '_B_Borrar_0
        '
        Me._B_Borrar_0.BackColor = System.Drawing.SystemColors.Control
        Me._B_Borrar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._B_Borrar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._B_Borrar_0.Image = My.Resources.Resources.DeleteHS
        Me._B_Borrar_0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._B_Borrar_0.Location = New System.Drawing.Point(8, 68)
        Me._B_Borrar_0.Name = "_B_Borrar_0"
        Me._B_Borrar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._B_Borrar_0.Size = New System.Drawing.Size(97, 25)
        Me._B_Borrar_0.TabIndex = 31
        Me._B_Borrar_0.TabStop = False
        Me._B_Borrar_0.Tag = "Delete load"
        Me._B_Borrar_0.Text = "Borrar actual"
        Me._B_Borrar_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._B_Borrar_0.UseVisualStyleBackColor = False
        '
        'b_act
        '
        Me.b_act.BackColor = System.Drawing.SystemColors.Control
        Me.b_act.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_act.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_act.Location = New System.Drawing.Point(324, 64)
        Me.b_act.Name = "b_act"
        Me.b_act.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_act.Size = New System.Drawing.Size(81, 29)
        Me.b_act.TabIndex = 30
        Me.b_act.Tag = "Update"
        Me.b_act.Text = "Actualizar"
        Me.b_act.UseVisualStyleBackColor = False
        '
        'p_ddb
        '
        Me.p_ddb.BackColor = System.Drawing.SystemColors.Control
        Me.p_ddb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_ddb.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_ddb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_ddb.Location = New System.Drawing.Point(196, 55)
        Me.p_ddb.Name = "p_ddb"
        Me.p_ddb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_ddb.Size = New System.Drawing.Size(61, 25)
        Me.p_ddb.TabIndex = 36
        '
        'p_l2
        '
        Me.p_l2.BackColor = System.Drawing.Color.Transparent
        Me.p_l2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_l2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_l2.Location = New System.Drawing.Point(324, 12)
        Me.p_l2.Name = "p_l2"
        Me.p_l2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_l2.Size = New System.Drawing.Size(81, 17)
        Me.p_l2.TabIndex = 42
        Me.p_l2.Text = "L2"
        '
        'p_l1
        '
        Me.p_l1.BackColor = System.Drawing.Color.Transparent
        Me.p_l1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_l1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_l1.Location = New System.Drawing.Point(260, 12)
        Me.p_l1.Name = "p_l1"
        Me.p_l1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_l1.Size = New System.Drawing.Size(61, 17)
        Me.p_l1.TabIndex = 41
        Me.p_l1.Text = "L1"
        '
        'p_dir
        '
        Me.p_dir.BackColor = System.Drawing.Color.Transparent
        Me.p_dir.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_dir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_dir.Location = New System.Drawing.Point(196, 12)
        Me.p_dir.Name = "p_dir"
        Me.p_dir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_dir.Size = New System.Drawing.Size(61, 17)
        Me.p_dir.TabIndex = 40
        Me.p_dir.Tag = "Direction"
        Me.p_dir.Text = "Dirección"
        '
        'p_v2
        '
        Me.p_v2.BackColor = System.Drawing.Color.Transparent
        Me.p_v2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_v2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_v2.Location = New System.Drawing.Point(132, 12)
        Me.p_v2.Name = "p_v2"
        Me.p_v2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_v2.Size = New System.Drawing.Size(61, 17)
        Me.p_v2.TabIndex = 39
        Me.p_v2.Tag = "Value 2:"
        Me.p_v2.Text = "Valor 2"
        '
        'p_v1
        '
        Me.p_v1.BackColor = System.Drawing.Color.Transparent
        Me.p_v1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_v1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_v1.Location = New System.Drawing.Point(68, 12)
        Me.p_v1.Name = "p_v1"
        Me.p_v1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_v1.Size = New System.Drawing.Size(61, 17)
        Me.p_v1.TabIndex = 38
        Me.p_v1.Tag = "Value 1:"
        Me.p_v1.Text = "Valor 1"
        '
        'p_barra
        '
        Me.p_barra.BackColor = System.Drawing.Color.Transparent
        Me.p_barra.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_barra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_barra.Location = New System.Drawing.Point(8, 12)
        Me.p_barra.Name = "p_barra"
        Me.p_barra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_barra.Size = New System.Drawing.Size(57, 17)
        Me.p_barra.TabIndex = 37
        Me.p_barra.Tag = "Member:"
        Me.p_barra.Text = "Barra"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RellenaLista, Me.TSB_Copiar, Me.ToolStripSeparator6, Me.TSB_Editar, Me.ToolStripSeparator7, Me.LSeleccion, Me.TSB_ActSeleccion, Me.TSB_BorrarSeleccion, Me.ToolStripSeparator8, Me.ToolStripLabel1, Me.LInfo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(650, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_RellenaLista
        '
        Me.TSB_RellenaLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_RellenaLista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_RellenaLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RellenaLista.Name = "TSB_RellenaLista"
        Me.TSB_RellenaLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_RellenaLista.Text = "Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Checked = True
        Me.TSB_Editar.CheckOnClick = True
        Me.TSB_Editar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_Editar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Editar.Image = My.Resources.Resources.lock_open
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Editar.Text = "Editar datos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'LSeleccion
        '
        Me.LSeleccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LSeleccion.Name = "LSeleccion"
        Me.LSeleccion.Size = New System.Drawing.Size(55, 22)
        Me.LSeleccion.Text = "Selección:"
        '
        'TSB_ActSeleccion
        '
        Me.TSB_ActSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ActSeleccion.Name = "TSB_ActSeleccion"
        Me.TSB_ActSeleccion.Size = New System.Drawing.Size(58, 22)
        Me.TSB_ActSeleccion.Text = "Actualizar"
        '
        'TSB_BorrarSeleccion
        '
        Me.TSB_BorrarSeleccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_BorrarSeleccion.Image = My.Resources.Resources.DeleteHS
        Me.TSB_BorrarSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BorrarSeleccion.Name = "TSB_BorrarSeleccion"
        Me.TSB_BorrarSeleccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_BorrarSeleccion.Text = "Borrar selección"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel1.Text = "Líneas"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(15, 22)
        Me.LInfo.Text = ".."
        '
        'TS_Estados
        '
        Me.TS_Estados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_EstadosNuevo, Me.TSB_EstadosEditar, Me.TSB_EstadosBorrar, Me.ToolStripSeparator2, Me.TSB_Acciones, Me.ToolStripSeparator5, Me.TSB_EstadosTipos, Me.ToolStripSeparator1, Me.TSB_EstadosCerrar})
        Me.TS_Estados.Location = New System.Drawing.Point(3, 3)
        Me.TS_Estados.Name = "TS_Estados"
        Me.TS_Estados.Size = New System.Drawing.Size(978, 25)
        Me.TS_Estados.TabIndex = 0
        Me.TS_Estados.Text = "ToolStrip1"
        '
        'TSB_EstadosNuevo
        '
        Me.TSB_EstadosNuevo.Image = My.Resources.Resources.NewDocumentHS
        Me.TSB_EstadosNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstadosNuevo.Name = "TSB_EstadosNuevo"
        Me.TSB_EstadosNuevo.Size = New System.Drawing.Size(94, 22)
        Me.TSB_EstadosNuevo.Text = "Nuevo estado"
        '
        'TSB_EstadosEditar
        '
        Me.TSB_EstadosEditar.Image = My.Resources.Resources.openfolderHS
        Me.TSB_EstadosEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstadosEditar.Name = "TSB_EstadosEditar"
        Me.TSB_EstadosEditar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_EstadosEditar.Text = "Editar estado"
        '
        'TSB_EstadosBorrar
        '
        Me.TSB_EstadosBorrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_EstadosBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstadosBorrar.Name = "TSB_EstadosBorrar"
        Me.TSB_EstadosBorrar.Size = New System.Drawing.Size(93, 22)
        Me.TSB_EstadosBorrar.Text = "Borrar estado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Acciones
        '
        Me.TSB_Acciones.Checked = True
        Me.TSB_Acciones.CheckOnClick = True
        Me.TSB_Acciones.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_Acciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Acciones.Image = CType(resources.GetObject("TSB_Acciones.Image"), System.Drawing.Image)
        Me.TSB_Acciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Acciones.Name = "TSB_Acciones"
        Me.TSB_Acciones.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Acciones.Text = "Ver cargas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstadosTipos
        '
        Me.TSB_EstadosTipos.Image = My.Resources.Resources.BringToFrontHS
        Me.TSB_EstadosTipos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstadosTipos.Name = "TSB_EstadosTipos"
        Me.TSB_EstadosTipos.Size = New System.Drawing.Size(108, 22)
        Me.TSB_EstadosTipos.Text = "Tipos de estados"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstadosCerrar
        '
        Me.TSB_EstadosCerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_EstadosCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstadosCerrar.Name = "TSB_EstadosCerrar"
        Me.TSB_EstadosCerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_EstadosCerrar.Text = "Cerrar"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(491, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cada estado contiene unas acciones concretas y por tanto los resultados del cálcu" & _
    "lo lineal son únicos."
        '
        'TabEnvolEstados
        '
        Me.TabEnvolEstados.Controls.Add(Me.GrEnvolventes)
        Me.TabEnvolEstados.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvolEstados.Name = "TabEnvolEstados"
        Me.TabEnvolEstados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEnvolEstados.Size = New System.Drawing.Size(984, 712)
        Me.TabEnvolEstados.TabIndex = 1
        Me.TabEnvolEstados.Text = "Envolventes de estados"
        Me.TabEnvolEstados.UseVisualStyleBackColor = True
        '
        'GrEnvolventes
        '
        Me.GrEnvolventes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEnvolventes.Controls.Add(Me.ToolStrip3)
        Me.GrEnvolventes.Controls.Add(Me.GrEditarEnvol)
        Me.GrEnvolventes.Controls.Add(Me.Label2)
        Me.GrEnvolventes.Controls.Add(Me.LvEnvol)
        Me.GrEnvolventes.Location = New System.Drawing.Point(6, 3)
        Me.GrEnvolventes.Name = "GrEnvolventes"
        Me.GrEnvolventes.Size = New System.Drawing.Size(972, 703)
        Me.GrEnvolventes.TabIndex = 18
        Me.GrEnvolventes.TabStop = False
        Me.GrEnvolventes.Text = "ENVOLVENTES DE ESTADOS"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NuevaEnvolvente, Me.TSB_BorrarEnvolvente, Me.ToolStripSeparator4, Me.TSB_EnvolventesCerrar})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(966, 25)
        Me.ToolStrip3.TabIndex = 38
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'TSB_NuevaEnvolvente
        '
        Me.TSB_NuevaEnvolvente.Image = My.Resources.Resources.NewDocumentHS
        Me.TSB_NuevaEnvolvente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NuevaEnvolvente.Name = "TSB_NuevaEnvolvente"
        Me.TSB_NuevaEnvolvente.Size = New System.Drawing.Size(115, 22)
        Me.TSB_NuevaEnvolvente.Text = "Nueva envolvente"
        '
        'TSB_BorrarEnvolvente
        '
        Me.TSB_BorrarEnvolvente.Image = My.Resources.Resources.DeleteHS
        Me.TSB_BorrarEnvolvente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BorrarEnvolvente.Name = "TSB_BorrarEnvolvente"
        Me.TSB_BorrarEnvolvente.Size = New System.Drawing.Size(114, 22)
        Me.TSB_BorrarEnvolvente.Text = "Borrar envolvente"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EnvolventesCerrar
        '
        Me.TSB_EnvolventesCerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_EnvolventesCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EnvolventesCerrar.Name = "TSB_EnvolventesCerrar"
        Me.TSB_EnvolventesCerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_EnvolventesCerrar.Text = "Cerrar"
        '
        'GrEditarEnvol
        '
        Me.GrEditarEnvol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEditarEnvol.Controls.Add(Me.FrHipotesis)
        Me.GrEditarEnvol.Controls.Add(Me.FrTipo)
        Me.GrEditarEnvol.Controls.Add(Me.TNombreEnvol)
        Me.GrEditarEnvol.Controls.Add(Me.Label3)
        Me.GrEditarEnvol.Location = New System.Drawing.Point(6, 191)
        Me.GrEditarEnvol.Name = "GrEditarEnvol"
        Me.GrEditarEnvol.Size = New System.Drawing.Size(960, 490)
        Me.GrEditarEnvol.TabIndex = 18
        Me.GrEditarEnvol.TabStop = False
        Me.GrEditarEnvol.Text = "DEFINICION DE LA ENVOLVENTE ACTUAL"
        Me.GrEditarEnvol.Visible = False
        '
        'FrHipotesis
        '
        Me.FrHipotesis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrHipotesis.BackColor = System.Drawing.Color.Transparent
        Me.FrHipotesis.Controls.Add(Me.BEnvolQuitar)
        Me.FrHipotesis.Controls.Add(Me.BEnvolAgregar)
        Me.FrHipotesis.Controls.Add(Me.LiSeleccionados)
        Me.FrHipotesis.Controls.Add(Me.LiExistentes)
        Me.FrHipotesis.Controls.Add(Me.LSeleccionados)
        Me.FrHipotesis.Controls.Add(Me.LExistentes)
        Me.FrHipotesis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrHipotesis.Location = New System.Drawing.Point(208, 48)
        Me.FrHipotesis.Name = "FrHipotesis"
        Me.FrHipotesis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrHipotesis.Size = New System.Drawing.Size(746, 435)
        Me.FrHipotesis.TabIndex = 19
        Me.FrHipotesis.TabStop = False
        '
        'BEnvolQuitar
        '
        Me.BEnvolQuitar.Image = My.Resources.Resources.GoToPrevious
        Me.BEnvolQuitar.Location = New System.Drawing.Point(250, 114)
        Me.BEnvolQuitar.Name = "BEnvolQuitar"
        Me.BEnvolQuitar.Size = New System.Drawing.Size(25, 37)
        Me.BEnvolQuitar.TabIndex = 10
        Me.BEnvolQuitar.UseVisualStyleBackColor = True
        '
        'BEnvolAgregar
        '
        Me.BEnvolAgregar.Image = My.Resources.Resources.GoToNextHS
        Me.BEnvolAgregar.Location = New System.Drawing.Point(250, 71)
        Me.BEnvolAgregar.Name = "BEnvolAgregar"
        Me.BEnvolAgregar.Size = New System.Drawing.Size(25, 37)
        Me.BEnvolAgregar.TabIndex = 9
        Me.BEnvolAgregar.UseVisualStyleBackColor = True
        '
        'LiSeleccionados
        '
        Me.LiSeleccionados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiSeleccionados.BackColor = System.Drawing.Color.White
        Me.LiSeleccionados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LiSeleccionados.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiSeleccionados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LiSeleccionados.ItemHeight = 14
        Me.LiSeleccionados.Location = New System.Drawing.Point(281, 32)
        Me.LiSeleccionados.Name = "LiSeleccionados"
        Me.LiSeleccionados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LiSeleccionados.Size = New System.Drawing.Size(459, 382)
        Me.LiSeleccionados.Sorted = True
        Me.LiSeleccionados.TabIndex = 8
        '
        'LiExistentes
        '
        Me.LiExistentes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LiExistentes.BackColor = System.Drawing.Color.White
        Me.LiExistentes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LiExistentes.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiExistentes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LiExistentes.ItemHeight = 14
        Me.LiExistentes.Location = New System.Drawing.Point(4, 32)
        Me.LiExistentes.Name = "LiExistentes"
        Me.LiExistentes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LiExistentes.Size = New System.Drawing.Size(240, 382)
        Me.LiExistentes.Sorted = True
        Me.LiExistentes.TabIndex = 6
        '
        'LSeleccionados
        '
        Me.LSeleccionados.AutoSize = True
        Me.LSeleccionados.BackColor = System.Drawing.Color.Transparent
        Me.LSeleccionados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSeleccionados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSeleccionados.Location = New System.Drawing.Point(278, 12)
        Me.LSeleccionados.Name = "LSeleccionados"
        Me.LSeleccionados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSeleccionados.Size = New System.Drawing.Size(77, 13)
        Me.LSeleccionados.TabIndex = 9
        Me.LSeleccionados.Text = "Seleccionados"
        '
        'LExistentes
        '
        Me.LExistentes.AutoSize = True
        Me.LExistentes.BackColor = System.Drawing.Color.Transparent
        Me.LExistentes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExistentes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExistentes.Location = New System.Drawing.Point(4, 12)
        Me.LExistentes.Name = "LExistentes"
        Me.LExistentes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExistentes.Size = New System.Drawing.Size(55, 13)
        Me.LExistentes.TabIndex = 7
        Me.LExistentes.Text = "Existentes"
        '
        'FrTipo
        '
        Me.FrTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FrTipo.BackColor = System.Drawing.Color.Transparent
        Me.FrTipo.Controls.Add(Me.LInfoEnvol)
        Me.FrTipo.Controls.Add(Me._OTipo_1)
        Me.FrTipo.Controls.Add(Me._OTipo_0)
        Me.FrTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipo.Location = New System.Drawing.Point(9, 48)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(193, 435)
        Me.FrTipo.TabIndex = 18
        Me.FrTipo.TabStop = False
        Me.FrTipo.Text = "Tipo de envolvente"
        '
        'LInfoEnvol
        '
        Me.LInfoEnvol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoEnvol.Location = New System.Drawing.Point(6, 76)
        Me.LInfoEnvol.Name = "LInfoEnvol"
        Me.LInfoEnvol.Size = New System.Drawing.Size(181, 350)
        Me.LInfoEnvol.TabIndex = 13
        Me.LInfoEnvol.Text = "......."
        '
        '_OTipo_1
        '
        Me._OTipo_1.AutoSize = True
        Me._OTipo_1.BackColor = System.Drawing.Color.Transparent
        Me._OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_1.Location = New System.Drawing.Point(4, 43)
        Me._OTipo_1.Name = "_OTipo_1"
        Me._OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_1.Size = New System.Drawing.Size(183, 17)
        Me._OTipo_1.TabIndex = 12
        Me._OTipo_1.TabStop = True
        Me._OTipo_1.Text = "Los estados NO son excluyentes."
        Me._OTipo_1.UseVisualStyleBackColor = False
        '
        '_OTipo_0
        '
        Me._OTipo_0.AutoSize = True
        Me._OTipo_0.BackColor = System.Drawing.Color.Transparent
        Me._OTipo_0.Checked = True
        Me._OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_0.Location = New System.Drawing.Point(4, 20)
        Me._OTipo_0.Name = "_OTipo_0"
        Me._OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_0.Size = New System.Drawing.Size(164, 17)
        Me._OTipo_0.TabIndex = 11
        Me._OTipo_0.TabStop = True
        Me._OTipo_0.Text = "Los estados son excluyentes."
        Me._OTipo_0.UseVisualStyleBackColor = False
        '
        'TNombreEnvol
        '
        Me.TNombreEnvol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreEnvol.Location = New System.Drawing.Point(138, 22)
        Me.TNombreEnvol.Name = "TNombreEnvol"
        Me.TNombreEnvol.Size = New System.Drawing.Size(816, 20)
        Me.TNombreEnvol.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nombre de la envolvente"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(3, 687)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(449, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "En una envolvente, cada punto de la estructura tiene dos valores pésimos (máximo " & _
    "y mínimo)."
        '
        'LvEnvol
        '
        Me.LvEnvol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvEnvol.BackColor = System.Drawing.SystemColors.Window
        Me.LvEnvol.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvEnvol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LvEnvol.FullRowSelect = True
        Me.LvEnvol.GridLines = True
        Me.LvEnvol.HideSelection = False
        Me.LvEnvol.Location = New System.Drawing.Point(6, 44)
        Me.LvEnvol.MultiSelect = False
        Me.LvEnvol.Name = "LvEnvol"
        Me.LvEnvol.Size = New System.Drawing.Size(960, 141)
        Me.LvEnvol.TabIndex = 13
        Me.LvEnvol.UseCompatibleStateImageBehavior = False
        Me.LvEnvol.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Número"
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nombre"
        Me.ColumnHeader2.Width = 360
        '
        'TabCombinaciones
        '
        Me.TabCombinaciones.Controls.Add(Me.SplitCombinaciones)
        Me.TabCombinaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabCombinaciones.Name = "TabCombinaciones"
        Me.TabCombinaciones.Size = New System.Drawing.Size(984, 712)
        Me.TabCombinaciones.TabIndex = 2
        Me.TabCombinaciones.Text = "Combinaciones"
        Me.TabCombinaciones.UseVisualStyleBackColor = True
        '
        'SplitCombinaciones
        '
        Me.SplitCombinaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCombinaciones.Location = New System.Drawing.Point(0, 0)
        Me.SplitCombinaciones.Name = "SplitCombinaciones"
        Me.SplitCombinaciones.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitCombinaciones.Panel1
        '
        Me.SplitCombinaciones.Panel1.Controls.Add(Me.LvCombi)
        Me.SplitCombinaciones.Panel1.Controls.Add(Me.ToolStrip2)
        '
        'SplitCombinaciones.Panel2
        '
        Me.SplitCombinaciones.Panel2.Controls.Add(Me.GrCombinacion)
        Me.SplitCombinaciones.Size = New System.Drawing.Size(984, 712)
        Me.SplitCombinaciones.SplitterDistance = 212
        Me.SplitCombinaciones.TabIndex = 1
        '
        'LvCombi
        '
        Me.LvCombi.BackColor = System.Drawing.SystemColors.Window
        Me.LvCombi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LvCombi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvCombi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LvCombi.FullRowSelect = True
        Me.LvCombi.GridLines = True
        Me.LvCombi.HideSelection = False
        Me.LvCombi.Location = New System.Drawing.Point(0, 25)
        Me.LvCombi.MultiSelect = False
        Me.LvCombi.Name = "LvCombi"
        Me.LvCombi.Size = New System.Drawing.Size(984, 187)
        Me.LvCombi.TabIndex = 35
        Me.LvCombi.UseCompatibleStateImageBehavior = False
        Me.LvCombi.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Número"
        Me.ColumnHeader3.Width = 96
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Nombre"
        Me.ColumnHeader4.Width = 360
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Tipo"
        Me.ColumnHeader5.Width = 137
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_CombiRehacerLista, Me.ToolStripSeparator9, Me.TSB_CombinacionesNueva, Me.TSB_CombinacionesBorrar, Me.ToolStripSeparator3, Me.TSB_CombinacionesCerrar})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip2.TabIndex = 37
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_CombiRehacerLista
        '
        Me.TSB_CombiRehacerLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CombiRehacerLista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_CombiRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CombiRehacerLista.Name = "TSB_CombiRehacerLista"
        Me.TSB_CombiRehacerLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CombiRehacerLista.Text = "Rehacer lista de combinaciones"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_CombinacionesNueva
        '
        Me.TSB_CombinacionesNueva.Image = My.Resources.Resources.NewDocumentHS
        Me.TSB_CombinacionesNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CombinacionesNueva.Name = "TSB_CombinacionesNueva"
        Me.TSB_CombinacionesNueva.Size = New System.Drawing.Size(119, 22)
        Me.TSB_CombinacionesNueva.Text = "Nueva combinación"
        '
        'TSB_CombinacionesBorrar
        '
        Me.TSB_CombinacionesBorrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_CombinacionesBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CombinacionesBorrar.Name = "TSB_CombinacionesBorrar"
        Me.TSB_CombinacionesBorrar.Size = New System.Drawing.Size(118, 22)
        Me.TSB_CombinacionesBorrar.Text = "Borrar combinación"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_CombinacionesCerrar
        '
        Me.TSB_CombinacionesCerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_CombinacionesCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CombinacionesCerrar.Name = "TSB_CombinacionesCerrar"
        Me.TSB_CombinacionesCerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_CombinacionesCerrar.Text = "Cerrar"
        '
        'GrCombinacion
        '
        Me.GrCombinacion.Controls.Add(Me.SplitContainer1)
        Me.GrCombinacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrCombinacion.Location = New System.Drawing.Point(0, 0)
        Me.GrCombinacion.Name = "GrCombinacion"
        Me.GrCombinacion.Size = New System.Drawing.Size(984, 496)
        Me.GrCombinacion.TabIndex = 36
        Me.GrCombinacion.TabStop = False
        Me.GrCombinacion.Text = "Datos de la COMBINACION ACTUAL"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChZapatas)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TNombreCombi)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LTipo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BComQuitarEstado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChDimPilares)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LVEst)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BComAgregarEstado)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CoTipoCombi)
        Me.SplitContainer1.Panel1.Controls.Add(Me._l_l_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChSegundoOrden)
        Me.SplitContainer1.Panel1.Controls.Add(Me._l_l_0)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListEstados)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me._l_l_1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LVEnv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BComQuitarEnvol)
        Me.SplitContainer1.Panel2.Controls.Add(Me._l_l_3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListEnvol)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BComAgregarEnvol)
        Me.SplitContainer1.Size = New System.Drawing.Size(978, 477)
        Me.SplitContainer1.SplitterDistance = 238
        Me.SplitContainer1.TabIndex = 51
        '
        'ChZapatas
        '
        Me.ChZapatas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChZapatas.AutoSize = True
        Me.ChZapatas.BackColor = System.Drawing.Color.Transparent
        Me.ChZapatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChZapatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChZapatas.Location = New System.Drawing.Point(517, 27)
        Me.ChZapatas.Name = "ChZapatas"
        Me.ChZapatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChZapatas.Size = New System.Drawing.Size(257, 17)
        Me.ChZapatas.TabIndex = 49
        Me.ChZapatas.Text = "Usar esta combinación para dimensionar zapatas"
        Me.ChZapatas.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Nombre"
        '
        'TNombreCombi
        '
        Me.TNombreCombi.Location = New System.Drawing.Point(62, 6)
        Me.TNombreCombi.Name = "TNombreCombi"
        Me.TNombreCombi.Size = New System.Drawing.Size(172, 20)
        Me.TNombreCombi.TabIndex = 3
        '
        'LTipo
        '
        Me.LTipo.AutoSize = True
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipo.Location = New System.Drawing.Point(12, 31)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(28, 13)
        Me.LTipo.TabIndex = 37
        Me.LTipo.Text = "Tipo"
        '
        'BComQuitarEstado
        '
        Me.BComQuitarEstado.Image = My.Resources.Resources.GoToPrevious
        Me.BComQuitarEstado.Location = New System.Drawing.Point(197, 119)
        Me.BComQuitarEstado.Name = "BComQuitarEstado"
        Me.BComQuitarEstado.Size = New System.Drawing.Size(25, 37)
        Me.BComQuitarEstado.TabIndex = 48
        Me.BComQuitarEstado.UseVisualStyleBackColor = True
        '
        'ChDimPilares
        '
        Me.ChDimPilares.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChDimPilares.AutoSize = True
        Me.ChDimPilares.BackColor = System.Drawing.Color.Transparent
        Me.ChDimPilares.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDimPilares.Enabled = False
        Me.ChDimPilares.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDimPilares.Location = New System.Drawing.Point(517, 9)
        Me.ChDimPilares.Name = "ChDimPilares"
        Me.ChDimPilares.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDimPilares.Size = New System.Drawing.Size(220, 17)
        Me.ChDimPilares.TabIndex = 35
        Me.ChDimPilares.Text = "Usar esta combinación para armar pilares"
        Me.ChDimPilares.UseVisualStyleBackColor = False
        '
        'LVEst
        '
        Me.LVEst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVEst.BackColor = System.Drawing.SystemColors.Window
        Me.LVEst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LVEst_ColumnHeader_1, Me._LVEst_ColumnHeader_2, Me._LVEst_ColumnHeader_3, Me._LVEst_ColumnHeader_4, Me._LVEst_ColumnHeader_5, Me._LVEst_ColumnHeader_6})
        Me.LVEst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVEst.FullRowSelect = True
        Me.LVEst.GridLines = True
        Me.LVEst.HideSelection = False
        Me.LVEst.Location = New System.Drawing.Point(228, 76)
        Me.LVEst.Name = "LVEst"
        Me.LVEst.Size = New System.Drawing.Size(745, 159)
        Me.LVEst.TabIndex = 45
        Me.LVEst.UseCompatibleStateImageBehavior = False
        Me.LVEst.View = System.Windows.Forms.View.Details
        '
        '_LVEst_ColumnHeader_1
        '
        Me._LVEst_ColumnHeader_1.Text = "Número"
        Me._LVEst_ColumnHeader_1.Width = 64
        '
        '_LVEst_ColumnHeader_2
        '
        Me._LVEst_ColumnHeader_2.Text = "Nombre"
        Me._LVEst_ColumnHeader_2.Width = 109
        '
        '_LVEst_ColumnHeader_3
        '
        Me._LVEst_ColumnHeader_3.Text = "Determinante"
        Me._LVEst_ColumnHeader_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEst_ColumnHeader_3.Width = 81
        '
        '_LVEst_ColumnHeader_4
        '
        Me._LVEst_ColumnHeader_4.Text = "Coef.Mayoración"
        Me._LVEst_ColumnHeader_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEst_ColumnHeader_4.Width = 100
        '
        '_LVEst_ColumnHeader_5
        '
        Me._LVEst_ColumnHeader_5.Text = "Chi"
        Me._LVEst_ColumnHeader_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEst_ColumnHeader_5.Width = 33
        '
        '_LVEst_ColumnHeader_6
        '
        Me._LVEst_ColumnHeader_6.Text = "Coef.Combinación"
        Me._LVEst_ColumnHeader_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEst_ColumnHeader_6.Width = 105
        '
        'BComAgregarEstado
        '
        Me.BComAgregarEstado.Image = My.Resources.Resources.GoToNextHS
        Me.BComAgregarEstado.Location = New System.Drawing.Point(197, 76)
        Me.BComAgregarEstado.Name = "BComAgregarEstado"
        Me.BComAgregarEstado.Size = New System.Drawing.Size(25, 37)
        Me.BComAgregarEstado.TabIndex = 47
        Me.BComAgregarEstado.UseVisualStyleBackColor = True
        '
        'CoTipoCombi
        '
        Me.CoTipoCombi.BackColor = System.Drawing.Color.White
        Me.CoTipoCombi.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoCombi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoCombi.DropDownWidth = 150
        Me.CoTipoCombi.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoCombi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoCombi.Location = New System.Drawing.Point(62, 28)
        Me.CoTipoCombi.Name = "CoTipoCombi"
        Me.CoTipoCombi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoCombi.Size = New System.Drawing.Size(172, 22)
        Me.CoTipoCombi.TabIndex = 36
        '
        '_l_l_2
        '
        Me._l_l_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._l_l_2.BackColor = System.Drawing.Color.Transparent
        Me._l_l_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me._l_l_2.Location = New System.Drawing.Point(228, 56)
        Me._l_l_2.Name = "_l_l_2"
        Me._l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_2.Size = New System.Drawing.Size(743, 17)
        Me._l_l_2.TabIndex = 43
        Me._l_l_2.Tag = "Cases included"
        Me._l_l_2.Text = "Estados incluidos en la Combinación actual"
        '
        'ChSegundoOrden
        '
        Me.ChSegundoOrden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChSegundoOrden.AutoSize = True
        Me.ChSegundoOrden.BackColor = System.Drawing.Color.Transparent
        Me.ChSegundoOrden.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSegundoOrden.Enabled = False
        Me.ChSegundoOrden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSegundoOrden.Location = New System.Drawing.Point(262, 8)
        Me.ChSegundoOrden.Name = "ChSegundoOrden"
        Me.ChSegundoOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSegundoOrden.Size = New System.Drawing.Size(226, 17)
        Me.ChSegundoOrden.TabIndex = 38
        Me.ChSegundoOrden.Text = "Calcular esta combinación usando P-Delta"
        Me.ChSegundoOrden.UseVisualStyleBackColor = False
        '
        '_l_l_0
        '
        Me._l_l_0.BackColor = System.Drawing.Color.Transparent
        Me._l_l_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me._l_l_0.Location = New System.Drawing.Point(6, 56)
        Me._l_l_0.Name = "_l_l_0"
        Me._l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_0.Size = New System.Drawing.Size(185, 17)
        Me._l_l_0.TabIndex = 41
        Me._l_l_0.Tag = "Loading cases:"
        Me._l_l_0.Text = "Estados definidos"
        '
        'ListEstados
        '
        Me.ListEstados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListEstados.BackColor = System.Drawing.Color.White
        Me.ListEstados.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListEstados.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListEstados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListEstados.ItemHeight = 14
        Me.ListEstados.Location = New System.Drawing.Point(6, 77)
        Me.ListEstados.Name = "ListEstados"
        Me.ListEstados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListEstados.Size = New System.Drawing.Size(185, 158)
        Me.ListEstados.TabIndex = 39
        '
        '_l_l_1
        '
        Me._l_l_1.BackColor = System.Drawing.Color.Transparent
        Me._l_l_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me._l_l_1.Location = New System.Drawing.Point(6, 0)
        Me._l_l_1.Name = "_l_l_1"
        Me._l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_1.Size = New System.Drawing.Size(185, 17)
        Me._l_l_1.TabIndex = 42
        Me._l_l_1.Tag = "Cases envelopes"
        Me._l_l_1.Text = "Envolventes de estados definidas"
        '
        'LVEnv
        '
        Me.LVEnv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVEnv.BackColor = System.Drawing.SystemColors.Window
        Me.LVEnv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LVEnv_ColumnHeader_1, Me._LVEnv_ColumnHeader_2, Me._LVEnv_ColumnHeader_3, Me._LVEnv_ColumnHeader_4, Me._LVEnv_ColumnHeader_5, Me._LVEnv_ColumnHeader_6})
        Me.LVEnv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVEnv.FullRowSelect = True
        Me.LVEnv.GridLines = True
        Me.LVEnv.HideSelection = False
        Me.LVEnv.Location = New System.Drawing.Point(228, 20)
        Me.LVEnv.Name = "LVEnv"
        Me.LVEnv.Size = New System.Drawing.Size(745, 215)
        Me.LVEnv.TabIndex = 46
        Me.LVEnv.UseCompatibleStateImageBehavior = False
        Me.LVEnv.View = System.Windows.Forms.View.Details
        '
        '_LVEnv_ColumnHeader_1
        '
        Me._LVEnv_ColumnHeader_1.Text = "Número"
        Me._LVEnv_ColumnHeader_1.Width = 63
        '
        '_LVEnv_ColumnHeader_2
        '
        Me._LVEnv_ColumnHeader_2.Text = "Nombre"
        Me._LVEnv_ColumnHeader_2.Width = 113
        '
        '_LVEnv_ColumnHeader_3
        '
        Me._LVEnv_ColumnHeader_3.Text = "Determinante"
        Me._LVEnv_ColumnHeader_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEnv_ColumnHeader_3.Width = 79
        '
        '_LVEnv_ColumnHeader_4
        '
        Me._LVEnv_ColumnHeader_4.Text = "Coef.Mayoración"
        Me._LVEnv_ColumnHeader_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEnv_ColumnHeader_4.Width = 99
        '
        '_LVEnv_ColumnHeader_5
        '
        Me._LVEnv_ColumnHeader_5.Text = "Chi"
        Me._LVEnv_ColumnHeader_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEnv_ColumnHeader_5.Width = 36
        '
        '_LVEnv_ColumnHeader_6
        '
        Me._LVEnv_ColumnHeader_6.Text = "Coef.Combinación"
        Me._LVEnv_ColumnHeader_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LVEnv_ColumnHeader_6.Width = 103
        '
        'BComQuitarEnvol
        '
        Me.BComQuitarEnvol.Image = My.Resources.Resources.GoToPrevious
        Me.BComQuitarEnvol.Location = New System.Drawing.Point(197, 63)
        Me.BComQuitarEnvol.Name = "BComQuitarEnvol"
        Me.BComQuitarEnvol.Size = New System.Drawing.Size(25, 37)
        Me.BComQuitarEnvol.TabIndex = 50
        Me.BComQuitarEnvol.UseVisualStyleBackColor = True
        '
        '_l_l_3
        '
        Me._l_l_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._l_l_3.BackColor = System.Drawing.Color.Transparent
        Me._l_l_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me._l_l_3.Location = New System.Drawing.Point(228, 0)
        Me._l_l_3.Name = "_l_l_3"
        Me._l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_3.Size = New System.Drawing.Size(745, 17)
        Me._l_l_3.TabIndex = 44
        Me._l_l_3.Tag = "Envelopes included"
        Me._l_l_3.Text = "Envolventes de estados incluidos en la Combinación actual"
        '
        'ListEnvol
        '
        Me.ListEnvol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListEnvol.BackColor = System.Drawing.Color.White
        Me.ListEnvol.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListEnvol.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListEnvol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListEnvol.ItemHeight = 14
        Me.ListEnvol.Location = New System.Drawing.Point(6, 20)
        Me.ListEnvol.Name = "ListEnvol"
        Me.ListEnvol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListEnvol.Size = New System.Drawing.Size(185, 214)
        Me.ListEnvol.TabIndex = 40
        '
        'BComAgregarEnvol
        '
        Me.BComAgregarEnvol.Image = My.Resources.Resources.GoToNextHS
        Me.BComAgregarEnvol.Location = New System.Drawing.Point(197, 20)
        Me.BComAgregarEnvol.Name = "BComAgregarEnvol"
        Me.BComAgregarEnvol.Size = New System.Drawing.Size(25, 37)
        Me.BComAgregarEnvol.TabIndex = 49
        Me.BComAgregarEnvol.UseVisualStyleBackColor = True
        '
        'TabEnvolCombinaciones
        '
        Me.TabEnvolCombinaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabEnvolCombinaciones.Name = "TabEnvolCombinaciones"
        Me.TabEnvolCombinaciones.Size = New System.Drawing.Size(984, 712)
        Me.TabEnvolCombinaciones.TabIndex = 3
        Me.TabEnvolCombinaciones.Text = "Envolventes de combinaciones"
        Me.TabEnvolCombinaciones.UseVisualStyleBackColor = True
        '
        'FHipo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 766)
        Me.Controls.Add(Me.TabC)
        Me.MaximizeBox = False
        Me.Name = "FHipo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hipótesis de carga"
        Me.TabC.ResumeLayout(False)
        Me.TabEstados.ResumeLayout(False)
        Me.TabEstados.PerformLayout()
        Me.SplitEstados.Panel1.ResumeLayout(False)
        Me.SplitEstados.Panel2.ResumeLayout(False)
        Me.SplitEstados.Panel2.PerformLayout()
        Me.SplitEstados.ResumeLayout(False)
        Me.SplitCargas.Panel1.ResumeLayout(False)
        Me.SplitCargas.Panel2.ResumeLayout(False)
        Me.SplitCargas.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me._p_nudos_1.ResumeLayout(False)
        Me._p_nudos_1.PerformLayout()
        Me._p_barras_1.ResumeLayout(False)
        Me._p_barras_1.PerformLayout()
        Me._p_nudos_0.ResumeLayout(False)
        Me._p_nudos_0.PerformLayout()
        Me._p_barras_0.ResumeLayout(False)
        Me._p_barras_0.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TS_Estados.ResumeLayout(False)
        Me.TS_Estados.PerformLayout()
        Me.TabEnvolEstados.ResumeLayout(False)
        Me.GrEnvolventes.ResumeLayout(False)
        Me.GrEnvolventes.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GrEditarEnvol.ResumeLayout(False)
        Me.GrEditarEnvol.PerformLayout()
        Me.FrHipotesis.ResumeLayout(False)
        Me.FrHipotesis.PerformLayout()
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        Me.TabCombinaciones.ResumeLayout(False)
        Me.SplitCombinaciones.Panel1.ResumeLayout(False)
        Me.SplitCombinaciones.Panel1.PerformLayout()
        Me.SplitCombinaciones.Panel2.ResumeLayout(False)
        Me.SplitCombinaciones.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GrCombinacion.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
