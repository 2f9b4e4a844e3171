Partial Class FImprimir
	Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabDatos = New System.Windows.Forms.TabPage()
		Me.FrDatos = New System.Windows.Forms.GroupBox()
		Me.BMarcar = New System.Windows.Forms.Button()
		Me.ChTiposEstados = New System.Windows.Forms.CheckBox()
		Me.ChNudosAgrupados = New System.Windows.Forms.CheckBox()
		Me.ChCoordenadasNudos = New System.Windows.Forms.CheckBox()
		Me.ChPropiedadesBarras = New System.Windows.Forms.CheckBox()
		Me.ChSecciones = New System.Windows.Forms.CheckBox()
		Me.ChEstados = New System.Windows.Forms.CheckBox()
		Me.ChMateriales = New System.Windows.Forms.CheckBox()
		Me.ChCombinaciones = New System.Windows.Forms.CheckBox()
		Me.ChLAV = New System.Windows.Forms.CheckBox()
		Me.ChEnvolventes = New System.Windows.Forms.CheckBox()
		Me.ChEnvolCombinaciones = New System.Windows.Forms.CheckBox()
		Me.ChApoyos = New System.Windows.Forms.CheckBox()
		Me.TabResultados = New System.Windows.Forms.TabPage()
		Me.GrLey = New System.Windows.Forms.GroupBox()
		Me.ChNombre = New System.Windows.Forms.CheckBox()
		Me._f_ff_3 = New System.Windows.Forms.GroupBox()
		Me.CTensiones = New System.Windows.Forms.CheckBox()
		Me._o_diagram_1 = New System.Windows.Forms.CheckBox()
		Me._o_diagram_2 = New System.Windows.Forms.CheckBox()
		Me._o_diagram_3 = New System.Windows.Forms.CheckBox()
		Me._o_diagram_4 = New System.Windows.Forms.CheckBox()
		Me._o_diagram_5 = New System.Windows.Forms.CheckBox()
		Me._o_diagram_6 = New System.Windows.Forms.CheckBox()
		Me._o_movim_3 = New System.Windows.Forms.CheckBox()
		Me._o_movim_2 = New System.Windows.Forms.CheckBox()
		Me._o_movim_1 = New System.Windows.Forms.CheckBox()
		Me.b_todos = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me._f_ff_1 = New System.Windows.Forms.GroupBox()
		Me.t_x = New System.Windows.Forms.TextBox()
		Me.o_y = New System.Windows.Forms.RadioButton()
		Me.o_x = New System.Windows.Forms.RadioButton()
		Me.t_y = New System.Windows.Forms.TextBox()
		Me.LConco = New System.Windows.Forms.Label()
		Me._chequeo_14 = New System.Windows.Forms.CheckBox()
		Me.p_cargas = New System.Windows.Forms.GroupBox()
		Me.FrMaxMin = New System.Windows.Forms.GroupBox()
		Me._ChMaxMin_0 = New System.Windows.Forms.CheckBox()
		Me._ChMaxMin_1 = New System.Windows.Forms.CheckBox()
		Me._chequeo_18 = New System.Windows.Forms.CheckBox()
		Me.FrFlecha = New System.Windows.Forms.GroupBox()
		Me._ChF_3 = New System.Windows.Forms.CheckBox()
		Me._ChF_2 = New System.Windows.Forms.CheckBox()
		Me._ChF_1 = New System.Windows.Forms.CheckBox()
		Me._chequeo_17 = New System.Windows.Forms.CheckBox()
		Me._chequeo_15 = New System.Windows.Forms.CheckBox()
		Me.FrHipo = New System.Windows.Forms.GroupBox()
		Me._ChTodos_3 = New System.Windows.Forms.CheckBox()
		Me._TNumeroHipo_3 = New System.Windows.Forms.TextBox()
		Me._ChTodos_2 = New System.Windows.Forms.CheckBox()
		Me._TNumeroHipo_2 = New System.Windows.Forms.TextBox()
		Me._ChTodos_1 = New System.Windows.Forms.CheckBox()
		Me._TNumeroHipo_1 = New System.Windows.Forms.TextBox()
		Me._ChTodos_0 = New System.Windows.Forms.CheckBox()
		Me._TNumeroHipo_0 = New System.Windows.Forms.TextBox()
		Me._ChHipo_3 = New System.Windows.Forms.CheckBox()
		Me._ChHipo_2 = New System.Windows.Forms.CheckBox()
		Me._ChHipo_1 = New System.Windows.Forms.CheckBox()
		Me._ChHipo_0 = New System.Windows.Forms.CheckBox()
		Me.FrExtremos = New System.Windows.Forms.GroupBox()
		Me._chequeo_4 = New System.Windows.Forms.CheckBox()
		Me._chequeo_5 = New System.Windows.Forms.CheckBox()
		Me._chequeo_10 = New System.Windows.Forms.CheckBox()
		Me._chequeo_16 = New System.Windows.Forms.CheckBox()
		Me.TabFormatos = New System.Windows.Forms.TabPage()
		Me.p_opc = New System.Windows.Forms.GroupBox()
		Me._c_var_0 = New System.Windows.Forms.CheckBox()
		Me.T_NLP = New System.Windows.Forms.TextBox()
		Me.f_formatos = New System.Windows.Forms.GroupBox()
		Me._Frame3D1_2 = New System.Windows.Forms.GroupBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.CoAltoLetraNormal = New System.Windows.Forms.ComboBox()
		Me.ChNegritaNormal = New System.Windows.Forms.CheckBox()
		Me.ChCursivaNormal = New System.Windows.Forms.CheckBox()
		Me.ChSubrayadoNormal = New System.Windows.Forms.CheckBox()
		Me._Frame3D1_1 = New System.Windows.Forms.GroupBox()
		Me.ChNegritaSubt = New System.Windows.Forms.CheckBox()
		Me.ChCursivaSubt = New System.Windows.Forms.CheckBox()
		Me.ChSubrayadoSubt = New System.Windows.Forms.CheckBox()
		Me._Frame3D1_0 = New System.Windows.Forms.GroupBox()
		Me.ChSubrayadoTit = New System.Windows.Forms.CheckBox()
		Me.ChCursivaTit = New System.Windows.Forms.CheckBox()
		Me.ChNegritaTit = New System.Windows.Forms.CheckBox()
		Me.CoAltoLetraTitulo = New System.Windows.Forms.ComboBox()
		Me.CoFuenteTitulo = New System.Windows.Forms.ComboBox()
		Me.t_sep = New System.Windows.Forms.TextBox()
		Me.Panel3D6 = New System.Windows.Forms.Label()
		Me.Panel3D2 = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.FrEncabezamiento = New System.Windows.Forms.GroupBox()
		Me.TTitulo = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.LInfo = New System.Windows.Forms.Label()
		Me.ChEncabezamiento = New System.Windows.Forms.CheckBox()
		Me.t_header = New System.Windows.Forms.TextBox()
		Me.ChSoloSeleccion = New System.Windows.Forms.CheckBox()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
		Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
		Me.TSB_Editor = New System.Windows.Forms.ToolStripButton()
		Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.TSB_Impresora = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
		Me.TabControl1.SuspendLayout
		Me.TabDatos.SuspendLayout
		Me.FrDatos.SuspendLayout
		Me.TabResultados.SuspendLayout
		Me.GrLey.SuspendLayout
		Me._f_ff_3.SuspendLayout
		Me._f_ff_1.SuspendLayout
		Me.p_cargas.SuspendLayout
		Me.FrMaxMin.SuspendLayout
		Me.FrFlecha.SuspendLayout
		Me.FrHipo.SuspendLayout
		Me.FrExtremos.SuspendLayout
		Me.TabFormatos.SuspendLayout
		Me.p_opc.SuspendLayout
		Me.f_formatos.SuspendLayout
		Me._Frame3D1_2.SuspendLayout
		Me._Frame3D1_1.SuspendLayout
		Me._Frame3D1_0.SuspendLayout
		Me.FrEncabezamiento.SuspendLayout
		Me.ToolStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'TabControl1
		'
		Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.TabDatos)
		Me.TabControl1.Controls.Add(Me.TabResultados)
		Me.TabControl1.Controls.Add(Me.TabFormatos)
		Me.TabControl1.Location = New System.Drawing.Point(3, 201)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(675, 345)
		Me.TabControl1.TabIndex = 0
		'
		'TabDatos
		'
		Me.TabDatos.Controls.Add(Me.FrDatos)
		Me.TabDatos.Location = New System.Drawing.Point(4, 22)
		Me.TabDatos.Name = "TabDatos"
		Me.TabDatos.Padding = New System.Windows.Forms.Padding(3)
		Me.TabDatos.Size = New System.Drawing.Size(667, 319)
		Me.TabDatos.TabIndex = 0
		Me.TabDatos.Text = "Datos"
		Me.TabDatos.UseVisualStyleBackColor = true
		'
		'FrDatos
		'
		Me.FrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.FrDatos.BackColor = System.Drawing.Color.Transparent
		Me.FrDatos.Controls.Add(Me.BMarcar)
		Me.FrDatos.Controls.Add(Me.ChTiposEstados)
		Me.FrDatos.Controls.Add(Me.ChNudosAgrupados)
		Me.FrDatos.Controls.Add(Me.ChCoordenadasNudos)
		Me.FrDatos.Controls.Add(Me.ChPropiedadesBarras)
		Me.FrDatos.Controls.Add(Me.ChSecciones)
		Me.FrDatos.Controls.Add(Me.ChEstados)
		Me.FrDatos.Controls.Add(Me.ChMateriales)
		Me.FrDatos.Controls.Add(Me.ChCombinaciones)
		Me.FrDatos.Controls.Add(Me.ChLAV)
		Me.FrDatos.Controls.Add(Me.ChEnvolventes)
		Me.FrDatos.Controls.Add(Me.ChEnvolCombinaciones)
		Me.FrDatos.Controls.Add(Me.ChApoyos)
		Me.FrDatos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrDatos.Location = New System.Drawing.Point(6, 6)
		Me.FrDatos.Name = "FrDatos"
		Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrDatos.Size = New System.Drawing.Size(655, 307)
		Me.FrDatos.TabIndex = 6
		Me.FrDatos.TabStop = false
		'
		'BMarcar
		'
		Me.BMarcar.Location = New System.Drawing.Point(555, 14)
		Me.BMarcar.Name = "BMarcar"
		Me.BMarcar.Size = New System.Drawing.Size(94, 23)
		Me.BMarcar.TabIndex = 85
		Me.BMarcar.Text = "Marcar todos"
		Me.BMarcar.UseVisualStyleBackColor = true
		'
		'ChTiposEstados
		'
		Me.ChTiposEstados.AutoSize = true
		Me.ChTiposEstados.BackColor = System.Drawing.Color.Transparent
		Me.ChTiposEstados.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChTiposEstados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChTiposEstados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChTiposEstados.Location = New System.Drawing.Point(12, 140)
		Me.ChTiposEstados.Name = "ChTiposEstados"
		Me.ChTiposEstados.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChTiposEstados.Size = New System.Drawing.Size(122, 17)
		Me.ChTiposEstados.TabIndex = 12
		Me.ChTiposEstados.Tag = "Supports"
		Me.ChTiposEstados.Text = "Tipos de estados"
		Me.ChTiposEstados.UseVisualStyleBackColor = false
		'
		'ChNudosAgrupados
		'
		Me.ChNudosAgrupados.AutoSize = true
		Me.ChNudosAgrupados.BackColor = System.Drawing.Color.Transparent
		Me.ChNudosAgrupados.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChNudosAgrupados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChNudosAgrupados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChNudosAgrupados.Location = New System.Drawing.Point(12, 240)
		Me.ChNudosAgrupados.Name = "ChNudosAgrupados"
		Me.ChNudosAgrupados.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChNudosAgrupados.Size = New System.Drawing.Size(186, 17)
		Me.ChNudosAgrupados.TabIndex = 17
		Me.ChNudosAgrupados.Tag = "Loading cases"
		Me.ChNudosAgrupados.Text = "Listado de nudos agrupados"
		Me.ChNudosAgrupados.UseVisualStyleBackColor = false
		'
		'ChCoordenadasNudos
		'
		Me.ChCoordenadasNudos.AutoSize = true
		Me.ChCoordenadasNudos.BackColor = System.Drawing.Color.Transparent
		Me.ChCoordenadasNudos.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChCoordenadasNudos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChCoordenadasNudos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChCoordenadasNudos.Location = New System.Drawing.Point(12, 20)
		Me.ChCoordenadasNudos.Name = "ChCoordenadasNudos"
		Me.ChCoordenadasNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChCoordenadasNudos.Size = New System.Drawing.Size(148, 17)
		Me.ChCoordenadasNudos.TabIndex = 6
		Me.ChCoordenadasNudos.Tag = "Nodes"
		Me.ChCoordenadasNudos.Text = "Coordenadas NUDOS"
		Me.ChCoordenadasNudos.UseVisualStyleBackColor = false
		'
		'ChPropiedadesBarras
		'
		Me.ChPropiedadesBarras.AutoSize = true
		Me.ChPropiedadesBarras.BackColor = System.Drawing.Color.Transparent
		Me.ChPropiedadesBarras.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChPropiedadesBarras.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChPropiedadesBarras.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChPropiedadesBarras.Location = New System.Drawing.Point(12, 40)
		Me.ChPropiedadesBarras.Name = "ChPropiedadesBarras"
		Me.ChPropiedadesBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChPropiedadesBarras.Size = New System.Drawing.Size(186, 17)
		Me.ChPropiedadesBarras.TabIndex = 7
		Me.ChPropiedadesBarras.Tag = "Members"
		Me.ChPropiedadesBarras.Text = "Propiedades de las BARRAS"
		Me.ChPropiedadesBarras.UseVisualStyleBackColor = false
		'
		'ChSecciones
		'
		Me.ChSecciones.AutoSize = true
		Me.ChSecciones.BackColor = System.Drawing.Color.Transparent
		Me.ChSecciones.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChSecciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChSecciones.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChSecciones.Location = New System.Drawing.Point(12, 60)
		Me.ChSecciones.Name = "ChSecciones"
		Me.ChSecciones.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChSecciones.Size = New System.Drawing.Size(208, 17)
		Me.ChSecciones.TabIndex = 8
		Me.ChSecciones.Tag = "Sections"
		Me.ChSecciones.Text = "Propiedades de las SECCIONES"
		Me.ChSecciones.UseVisualStyleBackColor = false
		'
		'ChEstados
		'
		Me.ChEstados.AutoSize = true
		Me.ChEstados.BackColor = System.Drawing.Color.Transparent
		Me.ChEstados.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChEstados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChEstados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChEstados.Location = New System.Drawing.Point(12, 160)
		Me.ChEstados.Name = "ChEstados"
		Me.ChEstados.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChEstados.Size = New System.Drawing.Size(270, 17)
		Me.ChEstados.TabIndex = 13
		Me.ChEstados.Tag = "Loading cases"
		Me.ChEstados.Text = "Descripción de los ESTADOS y sus cargas."
		Me.ChEstados.UseVisualStyleBackColor = false
		'
		'ChMateriales
		'
		Me.ChMateriales.AutoSize = true
		Me.ChMateriales.BackColor = System.Drawing.Color.Transparent
		Me.ChMateriales.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChMateriales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChMateriales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChMateriales.Location = New System.Drawing.Point(12, 80)
		Me.ChMateriales.Name = "ChMateriales"
		Me.ChMateriales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChMateriales.Size = New System.Drawing.Size(211, 17)
		Me.ChMateriales.TabIndex = 9
		Me.ChMateriales.Tag = "Materials"
		Me.ChMateriales.Text = "Propiedades de los MATERIALES"
		Me.ChMateriales.UseVisualStyleBackColor = false
		'
		'ChCombinaciones
		'
		Me.ChCombinaciones.AutoSize = true
		Me.ChCombinaciones.BackColor = System.Drawing.Color.Transparent
		Me.ChCombinaciones.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChCombinaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChCombinaciones.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChCombinaciones.Location = New System.Drawing.Point(12, 200)
		Me.ChCombinaciones.Name = "ChCombinaciones"
		Me.ChCombinaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChCombinaciones.Size = New System.Drawing.Size(240, 17)
		Me.ChCombinaciones.TabIndex = 15
		Me.ChCombinaciones.Tag = "Combinations"
		Me.ChCombinaciones.Text = "Descripción de las COMBINACIONES."
		Me.ChCombinaciones.UseVisualStyleBackColor = false
		'
		'ChLAV
		'
		Me.ChLAV.AutoSize = true
		Me.ChLAV.BackColor = System.Drawing.Color.Transparent
		Me.ChLAV.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChLAV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChLAV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChLAV.Location = New System.Drawing.Point(12, 100)
		Me.ChLAV.Name = "ChLAV"
		Me.ChLAV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChLAV.Size = New System.Drawing.Size(248, 17)
		Me.ChLAV.TabIndex = 10
		Me.ChLAV.Tag = "Member Lenght, Area, Volume"
		Me.ChLAV.Text = "Longitud, area, volumen de las barras."
		Me.ChLAV.UseVisualStyleBackColor = false
		'
		'ChEnvolventes
		'
		Me.ChEnvolventes.AutoSize = true
		Me.ChEnvolventes.BackColor = System.Drawing.Color.Transparent
		Me.ChEnvolventes.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChEnvolventes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChEnvolventes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChEnvolventes.Location = New System.Drawing.Point(12, 180)
		Me.ChEnvolventes.Name = "ChEnvolventes"
		Me.ChEnvolventes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChEnvolventes.Size = New System.Drawing.Size(287, 17)
		Me.ChEnvolventes.TabIndex = 14
		Me.ChEnvolventes.Tag = "Cases envelopes"
		Me.ChEnvolventes.Text = "Descripción de las ENVOLVENTES de Estados."
		Me.ChEnvolventes.UseVisualStyleBackColor = false
		'
		'ChEnvolCombinaciones
		'
		Me.ChEnvolCombinaciones.AutoSize = true
		Me.ChEnvolCombinaciones.BackColor = System.Drawing.Color.Transparent
		Me.ChEnvolCombinaciones.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChEnvolCombinaciones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChEnvolCombinaciones.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChEnvolCombinaciones.Location = New System.Drawing.Point(12, 220)
		Me.ChEnvolCombinaciones.Name = "ChEnvolCombinaciones"
		Me.ChEnvolCombinaciones.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChEnvolCombinaciones.Size = New System.Drawing.Size(316, 17)
		Me.ChEnvolCombinaciones.TabIndex = 16
		Me.ChEnvolCombinaciones.Tag = "Combinations envelopes"
		Me.ChEnvolCombinaciones.Text = "Descripción de las Envolventes de Combinaciones."
		Me.ChEnvolCombinaciones.UseVisualStyleBackColor = false
		'
		'ChApoyos
		'
		Me.ChApoyos.AutoSize = true
		Me.ChApoyos.BackColor = System.Drawing.Color.Transparent
		Me.ChApoyos.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChApoyos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChApoyos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChApoyos.Location = New System.Drawing.Point(12, 120)
		Me.ChApoyos.Name = "ChApoyos"
		Me.ChApoyos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChApoyos.Size = New System.Drawing.Size(167, 17)
		Me.ChApoyos.TabIndex = 11
		Me.ChApoyos.Tag = "Supports"
		Me.ChApoyos.Text = "Condiciones de contorno"
		Me.ChApoyos.UseVisualStyleBackColor = false
		'
		'TabResultados
		'
		Me.TabResultados.Controls.Add(Me.GrLey)
		Me.TabResultados.Controls.Add(Me._chequeo_14)
		Me.TabResultados.Controls.Add(Me.p_cargas)
		Me.TabResultados.Location = New System.Drawing.Point(4, 22)
		Me.TabResultados.Name = "TabResultados"
		Me.TabResultados.Padding = New System.Windows.Forms.Padding(3)
		Me.TabResultados.Size = New System.Drawing.Size(667, 319)
		Me.TabResultados.TabIndex = 1
		Me.TabResultados.Text = "Resultados"
		Me.TabResultados.UseVisualStyleBackColor = true
		'
		'GrLey
		'
		Me.GrLey.Controls.Add(Me.ChNombre)
		Me.GrLey.Controls.Add(Me._f_ff_3)
		Me.GrLey.Controls.Add(Me._f_ff_1)
		Me.GrLey.Controls.Add(Me.LConco)
		Me.GrLey.Location = New System.Drawing.Point(385, 6)
		Me.GrLey.Name = "GrLey"
		Me.GrLey.Size = New System.Drawing.Size(273, 290)
		Me.GrLey.TabIndex = 83
		Me.GrLey.TabStop = false
		Me.GrLey.Text = "Ley a lo largo de las barras"
		Me.GrLey.Visible = false
		'
		'ChNombre
		'
		Me.ChNombre.AutoSize = true
		Me.ChNombre.BackColor = System.Drawing.Color.Transparent
		Me.ChNombre.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChNombre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChNombre.Location = New System.Drawing.Point(6, 265)
		Me.ChNombre.Name = "ChNombre"
		Me.ChNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChNombre.Size = New System.Drawing.Size(167, 17)
		Me.ChNombre.TabIndex = 26
		Me.ChNombre.Text = "Poner NOMBRE de las barras"
		Me.ChNombre.UseVisualStyleBackColor = false
		'
		'_f_ff_3
		'
		Me._f_ff_3.BackColor = System.Drawing.Color.Transparent
		Me._f_ff_3.Controls.Add(Me.CTensiones)
		Me._f_ff_3.Controls.Add(Me._o_diagram_1)
		Me._f_ff_3.Controls.Add(Me._o_diagram_2)
		Me._f_ff_3.Controls.Add(Me._o_diagram_3)
		Me._f_ff_3.Controls.Add(Me._o_diagram_4)
		Me._f_ff_3.Controls.Add(Me._o_diagram_5)
		Me._f_ff_3.Controls.Add(Me._o_diagram_6)
		Me._f_ff_3.Controls.Add(Me._o_movim_3)
		Me._f_ff_3.Controls.Add(Me._o_movim_2)
		Me._f_ff_3.Controls.Add(Me._o_movim_1)
		Me._f_ff_3.Controls.Add(Me.b_todos)
		Me._f_ff_3.Controls.Add(Me.Label1)
		Me._f_ff_3.Controls.Add(Me.Label2)
		Me._f_ff_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._f_ff_3.Location = New System.Drawing.Point(6, 84)
		Me._f_ff_3.Name = "_f_ff_3"
		Me._f_ff_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._f_ff_3.Size = New System.Drawing.Size(221, 144)
		Me._f_ff_3.TabIndex = 24
		Me._f_ff_3.TabStop = false
		'
		'CTensiones
		'
		Me.CTensiones.AutoSize = true
		Me.CTensiones.BackColor = System.Drawing.Color.Transparent
		Me.CTensiones.Cursor = System.Windows.Forms.Cursors.Default
		Me.CTensiones.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CTensiones.Location = New System.Drawing.Point(4, 127)
		Me.CTensiones.Name = "CTensiones"
		Me.CTensiones.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CTensiones.Size = New System.Drawing.Size(75, 17)
		Me.CTensiones.TabIndex = 21
		Me.CTensiones.Tag = "Stresses"
		Me.CTensiones.Text = "Tensiones"
		Me.CTensiones.UseVisualStyleBackColor = false
		'
		'_o_diagram_1
		'
		Me._o_diagram_1.AutoSize = true
		Me._o_diagram_1.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_1.Location = New System.Drawing.Point(4, 28)
		Me._o_diagram_1.Name = "_o_diagram_1"
		Me._o_diagram_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_1.Size = New System.Drawing.Size(64, 17)
		Me._o_diagram_1.TabIndex = 19
		Me._o_diagram_1.Tag = "Nx - Axial Force"
		Me._o_diagram_1.Text = "Nx   Axil"
		Me._o_diagram_1.UseVisualStyleBackColor = false
		'
		'_o_diagram_2
		'
		Me._o_diagram_2.AutoSize = true
		Me._o_diagram_2.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_2.Location = New System.Drawing.Point(4, 44)
		Me._o_diagram_2.Name = "_o_diagram_2"
		Me._o_diagram_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_2.Size = New System.Drawing.Size(88, 17)
		Me._o_diagram_2.TabIndex = 18
		Me._o_diagram_2.Tag = "Qy - Shear"
		Me._o_diagram_2.Text = "Qy   Cortante"
		Me._o_diagram_2.UseVisualStyleBackColor = false
		'
		'_o_diagram_3
		'
		Me._o_diagram_3.AutoSize = true
		Me._o_diagram_3.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_3.Location = New System.Drawing.Point(4, 60)
		Me._o_diagram_3.Name = "_o_diagram_3"
		Me._o_diagram_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_3.Size = New System.Drawing.Size(88, 17)
		Me._o_diagram_3.TabIndex = 17
		Me._o_diagram_3.Tag = "Qz - Shear"
		Me._o_diagram_3.Text = "Qz   Cortante"
		Me._o_diagram_3.UseVisualStyleBackColor = false
		'
		'_o_diagram_4
		'
		Me._o_diagram_4.AutoSize = true
		Me._o_diagram_4.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_4.Location = New System.Drawing.Point(4, 76)
		Me._o_diagram_4.Name = "_o_diagram_4"
		Me._o_diagram_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_4.Size = New System.Drawing.Size(77, 17)
		Me._o_diagram_4.TabIndex = 16
		Me._o_diagram_4.Tag = "Tx - Torsion"
		Me._o_diagram_4.Text = "Tx   Torsor"
		Me._o_diagram_4.UseVisualStyleBackColor = false
		'
		'_o_diagram_5
		'
		Me._o_diagram_5.AutoSize = true
		Me._o_diagram_5.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_5.Location = New System.Drawing.Point(4, 92)
		Me._o_diagram_5.Name = "_o_diagram_5"
		Me._o_diagram_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_5.Size = New System.Drawing.Size(93, 17)
		Me._o_diagram_5.TabIndex = 15
		Me._o_diagram_5.Tag = "My - Moment"
		Me._o_diagram_5.Text = "My   Momento"
		Me._o_diagram_5.UseVisualStyleBackColor = false
		'
		'_o_diagram_6
		'
		Me._o_diagram_6.AutoSize = true
		Me._o_diagram_6.BackColor = System.Drawing.Color.Transparent
		Me._o_diagram_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_diagram_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_diagram_6.Location = New System.Drawing.Point(4, 108)
		Me._o_diagram_6.Name = "_o_diagram_6"
		Me._o_diagram_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_diagram_6.Size = New System.Drawing.Size(93, 17)
		Me._o_diagram_6.TabIndex = 14
		Me._o_diagram_6.Tag = "Mz - Moment"
		Me._o_diagram_6.Text = "Mz   Momento"
		Me._o_diagram_6.UseVisualStyleBackColor = false
		'
		'_o_movim_3
		'
		Me._o_movim_3.AutoSize = true
		Me._o_movim_3.BackColor = System.Drawing.Color.Transparent
		Me._o_movim_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_movim_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_movim_3.Location = New System.Drawing.Point(112, 60)
		Me._o_movim_3.Name = "_o_movim_3"
		Me._o_movim_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_movim_3.Size = New System.Drawing.Size(90, 17)
		Me._o_movim_3.TabIndex = 13
		Me._o_movim_3.Tag = "Z displacement"
		Me._o_movim_3.Text = "Movimiento Z"
		Me._o_movim_3.UseVisualStyleBackColor = false
		'
		'_o_movim_2
		'
		Me._o_movim_2.AutoSize = true
		Me._o_movim_2.BackColor = System.Drawing.Color.Transparent
		Me._o_movim_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_movim_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_movim_2.Location = New System.Drawing.Point(112, 44)
		Me._o_movim_2.Name = "_o_movim_2"
		Me._o_movim_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_movim_2.Size = New System.Drawing.Size(90, 17)
		Me._o_movim_2.TabIndex = 12
		Me._o_movim_2.Tag = "Y displacement"
		Me._o_movim_2.Text = "Movimiento Y"
		Me._o_movim_2.UseVisualStyleBackColor = false
		'
		'_o_movim_1
		'
		Me._o_movim_1.AutoSize = true
		Me._o_movim_1.BackColor = System.Drawing.Color.Transparent
		Me._o_movim_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._o_movim_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._o_movim_1.Location = New System.Drawing.Point(112, 28)
		Me._o_movim_1.Name = "_o_movim_1"
		Me._o_movim_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._o_movim_1.Size = New System.Drawing.Size(90, 17)
		Me._o_movim_1.TabIndex = 11
		Me._o_movim_1.Tag = "X displacement"
		Me._o_movim_1.Text = "Movimiento X"
		Me._o_movim_1.UseVisualStyleBackColor = false
		'
		'b_todos
		'
		Me.b_todos.BackColor = System.Drawing.SystemColors.Control
		Me.b_todos.Cursor = System.Windows.Forms.Cursors.Default
		Me.b_todos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.b_todos.Location = New System.Drawing.Point(111, 105)
		Me.b_todos.Name = "b_todos"
		Me.b_todos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.b_todos.Size = New System.Drawing.Size(97, 21)
		Me.b_todos.TabIndex = 10
		Me.b_todos.Tag = "All"
		Me.b_todos.Text = "Todos"
		Me.b_todos.UseVisualStyleBackColor = false
		'
		'Label1
		'
		Me.Label1.AutoSize = true
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label1.Location = New System.Drawing.Point(4, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(104, 16)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Esfuerzos (Local)"
		'
		'Label2
		'
		Me.Label2.AutoSize = true
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
		Me.Label2.Location = New System.Drawing.Point(112, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(99, 16)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Movim. (Global)"
		'
		'_f_ff_1
		'
		Me._f_ff_1.BackColor = System.Drawing.Color.Transparent
		Me._f_ff_1.Controls.Add(Me.t_x)
		Me._f_ff_1.Controls.Add(Me.o_y)
		Me._f_ff_1.Controls.Add(Me.o_x)
		Me._f_ff_1.Controls.Add(Me.t_y)
		Me._f_ff_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._f_ff_1.Location = New System.Drawing.Point(6, 19)
		Me._f_ff_1.Name = "_f_ff_1"
		Me._f_ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._f_ff_1.Size = New System.Drawing.Size(260, 63)
		Me._f_ff_1.TabIndex = 23
		Me._f_ff_1.TabStop = false
		'
		't_x
		'
		Me.t_x.AcceptsReturn = true
		Me.t_x.BackColor = System.Drawing.Color.White
		Me.t_x.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_x.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_x.Location = New System.Drawing.Point(212, 12)
		Me.t_x.MaxLength = 0
		Me.t_x.Name = "t_x"
		Me.t_x.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_x.Size = New System.Drawing.Size(41, 20)
		Me.t_x.TabIndex = 8
		Me.t_x.Text = "5"
		'
		'o_y
		'
		Me.o_y.AutoSize = true
		Me.o_y.BackColor = System.Drawing.Color.Transparent
		Me.o_y.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_y.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_y.Location = New System.Drawing.Point(16, 34)
		Me.o_y.Name = "o_y"
		Me.o_y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_y.Size = New System.Drawing.Size(193, 17)
		Me.o_y.TabIndex = 7
		Me.o_y.Tag = "Value each M length units.  M="
		Me.o_y.Text = "Valores cada M unid. de long.    M="
		Me.o_y.UseVisualStyleBackColor = false
		'
		'o_x
		'
		Me.o_x.AutoSize = true
		Me.o_x.BackColor = System.Drawing.Color.Transparent
		Me.o_x.Checked = true
		Me.o_x.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_x.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_x.Location = New System.Drawing.Point(16, 12)
		Me.o_x.Name = "o_x"
		Me.o_x.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_x.Size = New System.Drawing.Size(192, 17)
		Me.o_x.TabIndex = 6
		Me.o_x.TabStop = true
		Me.o_x.Tag = "Value in N point per member.  N="
		Me.o_x.Text = "Valores en N puntos por barra.   N="
		Me.o_x.UseVisualStyleBackColor = false
		'
		't_y
		'
		Me.t_y.AcceptsReturn = true
		Me.t_y.BackColor = System.Drawing.Color.White
		Me.t_y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_y.Enabled = false
		Me.t_y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_y.Location = New System.Drawing.Point(212, 34)
		Me.t_y.MaxLength = 0
		Me.t_y.Name = "t_y"
		Me.t_y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_y.Size = New System.Drawing.Size(41, 20)
		Me.t_y.TabIndex = 5
		Me.t_y.Text = "2"
		'
		'LConco
		'
		Me.LConco.BackColor = System.Drawing.Color.Transparent
		Me.LConco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LConco.Cursor = System.Windows.Forms.Cursors.Default
		Me.LConco.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LConco.Location = New System.Drawing.Point(6, 231)
		Me.LConco.Name = "LConco"
		Me.LConco.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LConco.Size = New System.Drawing.Size(253, 31)
		Me.LConco.TabIndex = 25
		'
		'_chequeo_14
		'
		Me._chequeo_14.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_14.Enabled = false
		Me._chequeo_14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_14.Location = New System.Drawing.Point(14, 278)
		Me._chequeo_14.Name = "_chequeo_14"
		Me._chequeo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_14.Size = New System.Drawing.Size(269, 17)
		Me._chequeo_14.TabIndex = 81
		Me._chequeo_14.Tag = "Influenci lines. N# points:"
		Me._chequeo_14.Text = "Linea de Influencia. Puntos por barra : "
		Me._chequeo_14.UseVisualStyleBackColor = false
		'
		'p_cargas
		'
		Me.p_cargas.BackColor = System.Drawing.Color.Transparent
		Me.p_cargas.Controls.Add(Me.FrMaxMin)
		Me.p_cargas.Controls.Add(Me._chequeo_18)
		Me.p_cargas.Controls.Add(Me.FrFlecha)
		Me.p_cargas.Controls.Add(Me._chequeo_17)
		Me.p_cargas.Controls.Add(Me._chequeo_15)
		Me.p_cargas.Controls.Add(Me.FrHipo)
		Me.p_cargas.Controls.Add(Me.FrExtremos)
		Me.p_cargas.Controls.Add(Me._chequeo_10)
		Me.p_cargas.Controls.Add(Me._chequeo_16)
		Me.p_cargas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.p_cargas.Location = New System.Drawing.Point(6, 6)
		Me.p_cargas.Name = "p_cargas"
		Me.p_cargas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.p_cargas.Size = New System.Drawing.Size(373, 266)
		Me.p_cargas.TabIndex = 82
		Me.p_cargas.TabStop = false
		Me.p_cargas.Visible = false
		'
		'FrMaxMin
		'
		Me.FrMaxMin.BackColor = System.Drawing.Color.Transparent
		Me.FrMaxMin.Controls.Add(Me._ChMaxMin_0)
		Me.FrMaxMin.Controls.Add(Me._ChMaxMin_1)
		Me.FrMaxMin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrMaxMin.Location = New System.Drawing.Point(196, 168)
		Me.FrMaxMin.Name = "FrMaxMin"
		Me.FrMaxMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrMaxMin.Size = New System.Drawing.Size(137, 29)
		Me.FrMaxMin.TabIndex = 37
		Me.FrMaxMin.TabStop = false
		Me.FrMaxMin.Visible = false
		'
		'_ChMaxMin_0
		'
		Me._ChMaxMin_0.AutoSize = true
		Me._ChMaxMin_0.BackColor = System.Drawing.Color.Transparent
		Me._ChMaxMin_0.Checked = true
		Me._ChMaxMin_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._ChMaxMin_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChMaxMin_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChMaxMin_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChMaxMin_0.Location = New System.Drawing.Point(8, 8)
		Me._ChMaxMin_0.Name = "_ChMaxMin_0"
		Me._ChMaxMin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChMaxMin_0.Size = New System.Drawing.Size(49, 17)
		Me._ChMaxMin_0.TabIndex = 38
		Me._ChMaxMin_0.Text = "Max"
		Me._ChMaxMin_0.UseVisualStyleBackColor = false
		'
		'_ChMaxMin_1
		'
		Me._ChMaxMin_1.AutoSize = true
		Me._ChMaxMin_1.BackColor = System.Drawing.Color.Transparent
		Me._ChMaxMin_1.Checked = true
		Me._ChMaxMin_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._ChMaxMin_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChMaxMin_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChMaxMin_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChMaxMin_1.Location = New System.Drawing.Point(80, 8)
		Me._ChMaxMin_1.Name = "_ChMaxMin_1"
		Me._ChMaxMin_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChMaxMin_1.Size = New System.Drawing.Size(45, 17)
		Me._ChMaxMin_1.TabIndex = 39
		Me._ChMaxMin_1.Text = "Min"
		Me._ChMaxMin_1.UseVisualStyleBackColor = false
		'
		'_chequeo_18
		'
		Me._chequeo_18.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_18.Location = New System.Drawing.Point(228, 144)
		Me._chequeo_18.Name = "_chequeo_18"
		Me._chequeo_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_18.Size = New System.Drawing.Size(134, 17)
		Me._chequeo_18.TabIndex = 35
		Me._chequeo_18.Tag = "Reactions"
		Me._chequeo_18.Text = "Reacciones grupos"
		Me._chequeo_18.UseVisualStyleBackColor = false
		'
		'FrFlecha
		'
		Me.FrFlecha.BackColor = System.Drawing.Color.Transparent
		Me.FrFlecha.Controls.Add(Me._ChF_3)
		Me.FrFlecha.Controls.Add(Me._ChF_2)
		Me.FrFlecha.Controls.Add(Me._ChF_1)
		Me.FrFlecha.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrFlecha.Location = New System.Drawing.Point(186, 226)
		Me.FrFlecha.Name = "FrFlecha"
		Me.FrFlecha.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrFlecha.Size = New System.Drawing.Size(137, 29)
		Me.FrFlecha.TabIndex = 42
		Me.FrFlecha.TabStop = false
		Me.FrFlecha.Visible = false
		'
		'_ChF_3
		'
		Me._ChF_3.AutoSize = true
		Me._ChF_3.BackColor = System.Drawing.Color.Transparent
		Me._ChF_3.Checked = true
		Me._ChF_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._ChF_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChF_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChF_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChF_3.Location = New System.Drawing.Point(96, 8)
		Me._ChF_3.Name = "_ChF_3"
		Me._ChF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChF_3.Size = New System.Drawing.Size(34, 17)
		Me._ChF_3.TabIndex = 45
		Me._ChF_3.Text = "Z"
		Me._ChF_3.UseVisualStyleBackColor = false
		'
		'_ChF_2
		'
		Me._ChF_2.AutoSize = true
		Me._ChF_2.BackColor = System.Drawing.Color.Transparent
		Me._ChF_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChF_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChF_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChF_2.Location = New System.Drawing.Point(52, 8)
		Me._ChF_2.Name = "_ChF_2"
		Me._ChF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChF_2.Size = New System.Drawing.Size(33, 17)
		Me._ChF_2.TabIndex = 44
		Me._ChF_2.Text = "Y"
		Me._ChF_2.UseVisualStyleBackColor = false
		'
		'_ChF_1
		'
		Me._ChF_1.AutoSize = true
		Me._ChF_1.BackColor = System.Drawing.Color.Transparent
		Me._ChF_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChF_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChF_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChF_1.Location = New System.Drawing.Point(4, 8)
		Me._ChF_1.Name = "_ChF_1"
		Me._ChF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChF_1.Size = New System.Drawing.Size(34, 17)
		Me._ChF_1.TabIndex = 43
		Me._ChF_1.Text = "X"
		Me._ChF_1.UseVisualStyleBackColor = false
		'
		'_chequeo_17
		'
		Me._chequeo_17.AutoSize = true
		Me._chequeo_17.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_17.Location = New System.Drawing.Point(4, 238)
		Me._chequeo_17.Name = "_chequeo_17"
		Me._chequeo_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_17.Size = New System.Drawing.Size(176, 17)
		Me._chequeo_17.TabIndex = 41
		Me._chequeo_17.Tag = "Diagrams along members"
		Me._chequeo_17.Text = "Longitud / desplazamiento"
		Me._chequeo_17.UseVisualStyleBackColor = false
		'
		'_chequeo_15
		'
		Me._chequeo_15.AutoSize = true
		Me._chequeo_15.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_15.Location = New System.Drawing.Point(4, 215)
		Me._chequeo_15.Name = "_chequeo_15"
		Me._chequeo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_15.Size = New System.Drawing.Size(160, 17)
		Me._chequeo_15.TabIndex = 40
		Me._chequeo_15.Tag = "Diagrams along members"
		Me._chequeo_15.Text = "Valores de la ley actual"
		Me._chequeo_15.UseVisualStyleBackColor = false
		'
		'FrHipo
		'
		Me.FrHipo.BackColor = System.Drawing.Color.Transparent
		Me.FrHipo.Controls.Add(Me._ChTodos_3)
		Me.FrHipo.Controls.Add(Me._TNumeroHipo_3)
		Me.FrHipo.Controls.Add(Me._ChTodos_2)
		Me.FrHipo.Controls.Add(Me._TNumeroHipo_2)
		Me.FrHipo.Controls.Add(Me._ChTodos_1)
		Me.FrHipo.Controls.Add(Me._TNumeroHipo_1)
		Me.FrHipo.Controls.Add(Me._ChTodos_0)
		Me.FrHipo.Controls.Add(Me._TNumeroHipo_0)
		Me.FrHipo.Controls.Add(Me._ChHipo_3)
		Me.FrHipo.Controls.Add(Me._ChHipo_2)
		Me.FrHipo.Controls.Add(Me._ChHipo_1)
		Me.FrHipo.Controls.Add(Me._ChHipo_0)
		Me.FrHipo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FrHipo.ForeColor = System.Drawing.SystemColors.Highlight
		Me.FrHipo.Location = New System.Drawing.Point(4, 8)
		Me.FrHipo.Name = "FrHipo"
		Me.FrHipo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrHipo.Size = New System.Drawing.Size(361, 97)
		Me.FrHipo.TabIndex = 18
		Me.FrHipo.TabStop = false
		Me.FrHipo.Text = "Resultados a imprimir:"
		'
		'_ChTodos_3
		'
		Me._ChTodos_3.AutoSize = true
		Me._ChTodos_3.BackColor = System.Drawing.Color.Transparent
		Me._ChTodos_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChTodos_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChTodos_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChTodos_3.Location = New System.Drawing.Point(284, 76)
		Me._ChTodos_3.Name = "_ChTodos_3"
		Me._ChTodos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChTodos_3.Size = New System.Drawing.Size(60, 17)
		Me._ChTodos_3.TabIndex = 30
		Me._ChTodos_3.Text = "Todos"
		Me._ChTodos_3.UseVisualStyleBackColor = false
		Me._ChTodos_3.Visible = false
		'
		'_TNumeroHipo_3
		'
		Me._TNumeroHipo_3.AcceptsReturn = true
		Me._TNumeroHipo_3.BackColor = System.Drawing.SystemColors.Window
		Me._TNumeroHipo_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TNumeroHipo_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._TNumeroHipo_3.Location = New System.Drawing.Point(176, 72)
		Me._TNumeroHipo_3.MaxLength = 0
		Me._TNumeroHipo_3.Name = "_TNumeroHipo_3"
		Me._TNumeroHipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TNumeroHipo_3.Size = New System.Drawing.Size(105, 21)
		Me._TNumeroHipo_3.TabIndex = 29
		Me.ToolTip1.SetToolTip(Me._TNumeroHipo_3, "Introduzca los números separados por punto y coma")
		Me._TNumeroHipo_3.Visible = false
		'
		'_ChTodos_2
		'
		Me._ChTodos_2.AutoSize = true
		Me._ChTodos_2.BackColor = System.Drawing.Color.Transparent
		Me._ChTodos_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChTodos_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChTodos_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChTodos_2.Location = New System.Drawing.Point(284, 56)
		Me._ChTodos_2.Name = "_ChTodos_2"
		Me._ChTodos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChTodos_2.Size = New System.Drawing.Size(60, 17)
		Me._ChTodos_2.TabIndex = 27
		Me._ChTodos_2.Text = "Todos"
		Me._ChTodos_2.UseVisualStyleBackColor = false
		Me._ChTodos_2.Visible = false
		'
		'_TNumeroHipo_2
		'
		Me._TNumeroHipo_2.AcceptsReturn = true
		Me._TNumeroHipo_2.BackColor = System.Drawing.SystemColors.Window
		Me._TNumeroHipo_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TNumeroHipo_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._TNumeroHipo_2.Location = New System.Drawing.Point(176, 52)
		Me._TNumeroHipo_2.MaxLength = 0
		Me._TNumeroHipo_2.Name = "_TNumeroHipo_2"
		Me._TNumeroHipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TNumeroHipo_2.Size = New System.Drawing.Size(105, 21)
		Me._TNumeroHipo_2.TabIndex = 26
		Me.ToolTip1.SetToolTip(Me._TNumeroHipo_2, "Introduzca los números separados por punto y coma")
		Me._TNumeroHipo_2.Visible = false
		'
		'_ChTodos_1
		'
		Me._ChTodos_1.AutoSize = true
		Me._ChTodos_1.BackColor = System.Drawing.Color.Transparent
		Me._ChTodos_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChTodos_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChTodos_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChTodos_1.Location = New System.Drawing.Point(284, 36)
		Me._ChTodos_1.Name = "_ChTodos_1"
		Me._ChTodos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChTodos_1.Size = New System.Drawing.Size(60, 17)
		Me._ChTodos_1.TabIndex = 24
		Me._ChTodos_1.Text = "Todos"
		Me._ChTodos_1.UseVisualStyleBackColor = false
		Me._ChTodos_1.Visible = false
		'
		'_TNumeroHipo_1
		'
		Me._TNumeroHipo_1.AcceptsReturn = true
		Me._TNumeroHipo_1.BackColor = System.Drawing.SystemColors.Window
		Me._TNumeroHipo_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TNumeroHipo_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._TNumeroHipo_1.Location = New System.Drawing.Point(176, 32)
		Me._TNumeroHipo_1.MaxLength = 0
		Me._TNumeroHipo_1.Name = "_TNumeroHipo_1"
		Me._TNumeroHipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TNumeroHipo_1.Size = New System.Drawing.Size(105, 21)
		Me._TNumeroHipo_1.TabIndex = 23
		Me.ToolTip1.SetToolTip(Me._TNumeroHipo_1, "Introduzca los números separados por punto y coma")
		Me._TNumeroHipo_1.Visible = false
		'
		'_ChTodos_0
		'
		Me._ChTodos_0.AutoSize = true
		Me._ChTodos_0.BackColor = System.Drawing.Color.Transparent
		Me._ChTodos_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChTodos_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChTodos_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChTodos_0.Location = New System.Drawing.Point(284, 16)
		Me._ChTodos_0.Name = "_ChTodos_0"
		Me._ChTodos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChTodos_0.Size = New System.Drawing.Size(60, 17)
		Me._ChTodos_0.TabIndex = 21
		Me._ChTodos_0.Text = "Todos"
		Me._ChTodos_0.UseVisualStyleBackColor = false
		Me._ChTodos_0.Visible = false
		'
		'_TNumeroHipo_0
		'
		Me._TNumeroHipo_0.AcceptsReturn = true
		Me._TNumeroHipo_0.BackColor = System.Drawing.SystemColors.Window
		Me._TNumeroHipo_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._TNumeroHipo_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._TNumeroHipo_0.Location = New System.Drawing.Point(176, 12)
		Me._TNumeroHipo_0.MaxLength = 0
		Me._TNumeroHipo_0.Name = "_TNumeroHipo_0"
		Me._TNumeroHipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._TNumeroHipo_0.Size = New System.Drawing.Size(105, 21)
		Me._TNumeroHipo_0.TabIndex = 20
		Me.ToolTip1.SetToolTip(Me._TNumeroHipo_0, "Introduzca los números separados por punto y coma")
		Me._TNumeroHipo_0.Visible = false
		'
		'_ChHipo_3
		'
		Me._ChHipo_3.AutoSize = true
		Me._ChHipo_3.BackColor = System.Drawing.Color.Transparent
		Me._ChHipo_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChHipo_3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChHipo_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChHipo_3.Location = New System.Drawing.Point(8, 76)
		Me._ChHipo_3.Name = "_ChHipo_3"
		Me._ChHipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChHipo_3.Size = New System.Drawing.Size(156, 17)
		Me._ChHipo_3.TabIndex = 28
		Me._ChHipo_3.Tag = "Comb. envelops"
		Me._ChHipo_3.Text = "Envolv. combinaciones"
		Me._ChHipo_3.UseVisualStyleBackColor = false
		'
		'_ChHipo_2
		'
		Me._ChHipo_2.AutoSize = true
		Me._ChHipo_2.BackColor = System.Drawing.Color.Transparent
		Me._ChHipo_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChHipo_2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChHipo_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChHipo_2.Location = New System.Drawing.Point(8, 56)
		Me._ChHipo_2.Name = "_ChHipo_2"
		Me._ChHipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChHipo_2.Size = New System.Drawing.Size(113, 17)
		Me._ChHipo_2.TabIndex = 25
		Me._ChHipo_2.Tag = "Combinations"
		Me._ChHipo_2.Text = "Combinaciones"
		Me._ChHipo_2.UseVisualStyleBackColor = false
		'
		'_ChHipo_1
		'
		Me._ChHipo_1.AutoSize = true
		Me._ChHipo_1.BackColor = System.Drawing.Color.Transparent
		Me._ChHipo_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChHipo_1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChHipo_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChHipo_1.Location = New System.Drawing.Point(8, 36)
		Me._ChHipo_1.Name = "_ChHipo_1"
		Me._ChHipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChHipo_1.Size = New System.Drawing.Size(161, 17)
		Me._ChHipo_1.TabIndex = 22
		Me._ChHipo_1.Tag = "Cases env."
		Me._ChHipo_1.Text = "Envolventes de estados"
		Me._ChHipo_1.UseVisualStyleBackColor = false
		'
		'_ChHipo_0
		'
		Me._ChHipo_0.AutoSize = true
		Me._ChHipo_0.BackColor = System.Drawing.Color.Transparent
		Me._ChHipo_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChHipo_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._ChHipo_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._ChHipo_0.Location = New System.Drawing.Point(8, 16)
		Me._ChHipo_0.Name = "_ChHipo_0"
		Me._ChHipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChHipo_0.Size = New System.Drawing.Size(70, 17)
		Me._ChHipo_0.TabIndex = 19
		Me._ChHipo_0.Tag = "Cases"
		Me._ChHipo_0.Text = "Estados"
		Me._ChHipo_0.UseVisualStyleBackColor = false
		'
		'FrExtremos
		'
		Me.FrExtremos.BackColor = System.Drawing.Color.Transparent
		Me.FrExtremos.Controls.Add(Me._chequeo_4)
		Me.FrExtremos.Controls.Add(Me._chequeo_5)
		Me.FrExtremos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FrExtremos.ForeColor = System.Drawing.SystemColors.Highlight
		Me.FrExtremos.Location = New System.Drawing.Point(4, 112)
		Me.FrExtremos.Name = "FrExtremos"
		Me.FrExtremos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrExtremos.Size = New System.Drawing.Size(213, 53)
		Me.FrExtremos.TabIndex = 31
		Me.FrExtremos.TabStop = false
		Me.FrExtremos.Text = "Para los estados indicados:"
		Me.FrExtremos.Visible = false
		'
		'_chequeo_4
		'
		Me._chequeo_4.AutoSize = true
		Me._chequeo_4.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_4.Location = New System.Drawing.Point(4, 16)
		Me._chequeo_4.Name = "_chequeo_4"
		Me._chequeo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_4.Size = New System.Drawing.Size(173, 17)
		Me._chequeo_4.TabIndex = 32
		Me._chequeo_4.Tag = "Nodes displacement"
		Me._chequeo_4.Text = "Movimientos de los nudos"
		Me._chequeo_4.UseVisualStyleBackColor = false
		'
		'_chequeo_5
		'
		Me._chequeo_5.AutoSize = true
		Me._chequeo_5.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_5.Location = New System.Drawing.Point(4, 32)
		Me._chequeo_5.Name = "_chequeo_5"
		Me._chequeo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_5.Size = New System.Drawing.Size(198, 17)
		Me._chequeo_5.TabIndex = 33
		Me._chequeo_5.Tag = "End member forces"
		Me._chequeo_5.Text = "Esfuerzos extremos de barras"
		Me._chequeo_5.UseVisualStyleBackColor = false
		'
		'_chequeo_10
		'
		Me._chequeo_10.AutoSize = true
		Me._chequeo_10.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_10.Location = New System.Drawing.Point(4, 176)
		Me._chequeo_10.Name = "_chequeo_10"
		Me._chequeo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_10.Size = New System.Drawing.Size(196, 17)
		Me._chequeo_10.TabIndex = 36
		Me._chequeo_10.Tag = "Diagrams along members"
		Me._chequeo_10.Text = "Leyes a lo largo de las barras"
		Me._chequeo_10.UseVisualStyleBackColor = false
		'
		'_chequeo_16
		'
		Me._chequeo_16.BackColor = System.Drawing.Color.Transparent
		Me._chequeo_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._chequeo_16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._chequeo_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chequeo_16.Location = New System.Drawing.Point(228, 128)
		Me._chequeo_16.Name = "_chequeo_16"
		Me._chequeo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chequeo_16.Size = New System.Drawing.Size(134, 17)
		Me._chequeo_16.TabIndex = 34
		Me._chequeo_16.Tag = "Reactions"
		Me._chequeo_16.Text = "Reacciones nudos"
		Me._chequeo_16.UseVisualStyleBackColor = false
		'
		'TabFormatos
		'
		Me.TabFormatos.Controls.Add(Me.p_opc)
		Me.TabFormatos.Location = New System.Drawing.Point(4, 22)
		Me.TabFormatos.Name = "TabFormatos"
		Me.TabFormatos.Size = New System.Drawing.Size(667, 319)
		Me.TabFormatos.TabIndex = 2
		Me.TabFormatos.Text = "Formatos"
		Me.TabFormatos.UseVisualStyleBackColor = true
		'
		'p_opc
		'
		Me.p_opc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.p_opc.BackColor = System.Drawing.Color.Transparent
		Me.p_opc.Controls.Add(Me._c_var_0)
		Me.p_opc.Controls.Add(Me.T_NLP)
		Me.p_opc.Controls.Add(Me.f_formatos)
		Me.p_opc.Controls.Add(Me.t_sep)
		Me.p_opc.Controls.Add(Me.Panel3D6)
		Me.p_opc.Controls.Add(Me.Panel3D2)
		Me.p_opc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.p_opc.Location = New System.Drawing.Point(5, 3)
		Me.p_opc.Name = "p_opc"
		Me.p_opc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.p_opc.Size = New System.Drawing.Size(657, 317)
		Me.p_opc.TabIndex = 48
		Me.p_opc.TabStop = false
		'
		'_c_var_0
		'
		Me._c_var_0.AutoSize = true
		Me._c_var_0.BackColor = System.Drawing.Color.Transparent
		Me._c_var_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._c_var_0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me._c_var_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._c_var_0.Location = New System.Drawing.Point(328, 133)
		Me._c_var_0.Name = "_c_var_0"
		Me._c_var_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._c_var_0.Size = New System.Drawing.Size(222, 17)
		Me._c_var_0.TabIndex = 81
		Me._c_var_0.Tag = "New page aftar each element"
		Me._c_var_0.Text = "Nueva página tras cada elemento."
		Me._c_var_0.UseVisualStyleBackColor = false
		'
		'T_NLP
		'
		Me.T_NLP.AcceptsReturn = true
		Me.T_NLP.BackColor = System.Drawing.Color.White
		Me.T_NLP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_NLP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.T_NLP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_NLP.Location = New System.Drawing.Point(570, 105)
		Me.T_NLP.MaxLength = 0
		Me.T_NLP.Name = "T_NLP"
		Me.T_NLP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_NLP.Size = New System.Drawing.Size(57, 21)
		Me.T_NLP.TabIndex = 71
		Me.T_NLP.Text = "0"
		Me.T_NLP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'f_formatos
		'
		Me.f_formatos.BackColor = System.Drawing.Color.Transparent
		Me.f_formatos.Controls.Add(Me._Frame3D1_2)
		Me.f_formatos.Controls.Add(Me._Frame3D1_1)
		Me.f_formatos.Controls.Add(Me._Frame3D1_0)
		Me.f_formatos.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.f_formatos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.f_formatos.Location = New System.Drawing.Point(8, 19)
		Me.f_formatos.Name = "f_formatos"
		Me.f_formatos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f_formatos.Size = New System.Drawing.Size(311, 229)
		Me.f_formatos.TabIndex = 54
		Me.f_formatos.TabStop = false
		Me.f_formatos.Tag = "Fomats"
		Me.f_formatos.Text = "Formatos"
		'
		'_Frame3D1_2
		'
		Me._Frame3D1_2.BackColor = System.Drawing.Color.Transparent
		Me._Frame3D1_2.Controls.Add(Me.Label4)
		Me._Frame3D1_2.Controls.Add(Me.CoAltoLetraNormal)
		Me._Frame3D1_2.Controls.Add(Me.ChNegritaNormal)
		Me._Frame3D1_2.Controls.Add(Me.ChCursivaNormal)
		Me._Frame3D1_2.Controls.Add(Me.ChSubrayadoNormal)
		Me._Frame3D1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3D1_2.Location = New System.Drawing.Point(12, 159)
		Me._Frame3D1_2.Name = "_Frame3D1_2"
		Me._Frame3D1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3D1_2.Size = New System.Drawing.Size(281, 64)
		Me._Frame3D1_2.TabIndex = 65
		Me._Frame3D1_2.TabStop = false
		Me._Frame3D1_2.Tag = "Normal"
		Me._Frame3D1_2.Text = "Resto"
		'
		'Label4
		'
		Me.Label4.AutoSize = true
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(78, 18)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(101, 13)
		Me.Label4.TabIndex = 70
		Me.Label4.Tag = "Title tabs"
		Me.Label4.Text = "Tamaño de letra"
		'
		'CoAltoLetraNormal
		'
		Me.CoAltoLetraNormal.BackColor = System.Drawing.Color.White
		Me.CoAltoLetraNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoAltoLetraNormal.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CoAltoLetraNormal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoAltoLetraNormal.Location = New System.Drawing.Point(185, 13)
		Me.CoAltoLetraNormal.Name = "CoAltoLetraNormal"
		Me.CoAltoLetraNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoAltoLetraNormal.Size = New System.Drawing.Size(61, 21)
		Me.CoAltoLetraNormal.TabIndex = 66
		Me.CoAltoLetraNormal.Text = "7"
		'
		'ChNegritaNormal
		'
		Me.ChNegritaNormal.AutoSize = true
		Me.ChNegritaNormal.BackColor = System.Drawing.Color.Transparent
		Me.ChNegritaNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChNegritaNormal.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChNegritaNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChNegritaNormal.Location = New System.Drawing.Point(8, 41)
		Me.ChNegritaNormal.Name = "ChNegritaNormal"
		Me.ChNegritaNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChNegritaNormal.Size = New System.Drawing.Size(67, 17)
		Me.ChNegritaNormal.TabIndex = 67
		Me.ChNegritaNormal.Tag = "Bold"
		Me.ChNegritaNormal.Text = "Negrita"
		Me.ChNegritaNormal.UseVisualStyleBackColor = false
		'
		'ChCursivaNormal
		'
		Me.ChCursivaNormal.AutoSize = true
		Me.ChCursivaNormal.BackColor = System.Drawing.Color.Transparent
		Me.ChCursivaNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChCursivaNormal.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChCursivaNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChCursivaNormal.Location = New System.Drawing.Point(94, 41)
		Me.ChCursivaNormal.Name = "ChCursivaNormal"
		Me.ChCursivaNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChCursivaNormal.Size = New System.Drawing.Size(70, 17)
		Me.ChCursivaNormal.TabIndex = 68
		Me.ChCursivaNormal.Tag = "Italic"
		Me.ChCursivaNormal.Text = "Cursiva"
		Me.ChCursivaNormal.UseVisualStyleBackColor = false
		'
		'ChSubrayadoNormal
		'
		Me.ChSubrayadoNormal.AutoSize = true
		Me.ChSubrayadoNormal.BackColor = System.Drawing.Color.Transparent
		Me.ChSubrayadoNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChSubrayadoNormal.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChSubrayadoNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChSubrayadoNormal.Location = New System.Drawing.Point(185, 41)
		Me.ChSubrayadoNormal.Name = "ChSubrayadoNormal"
		Me.ChSubrayadoNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChSubrayadoNormal.Size = New System.Drawing.Size(88, 17)
		Me.ChSubrayadoNormal.TabIndex = 69
		Me.ChSubrayadoNormal.Tag = "Underline"
		Me.ChSubrayadoNormal.Text = "Subrayado"
		Me.ChSubrayadoNormal.UseVisualStyleBackColor = false
		'
		'_Frame3D1_1
		'
		Me._Frame3D1_1.BackColor = System.Drawing.Color.Transparent
		Me._Frame3D1_1.Controls.Add(Me.ChNegritaSubt)
		Me._Frame3D1_1.Controls.Add(Me.ChCursivaSubt)
		Me._Frame3D1_1.Controls.Add(Me.ChSubrayadoSubt)
		Me._Frame3D1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3D1_1.Location = New System.Drawing.Point(12, 112)
		Me._Frame3D1_1.Name = "_Frame3D1_1"
		Me._Frame3D1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3D1_1.Size = New System.Drawing.Size(281, 41)
		Me._Frame3D1_1.TabIndex = 61
		Me._Frame3D1_1.TabStop = false
		Me._Frame3D1_1.Tag = "Sub-titles"
		Me._Frame3D1_1.Text = "Subtítulos"
		'
		'ChNegritaSubt
		'
		Me.ChNegritaSubt.AutoSize = true
		Me.ChNegritaSubt.BackColor = System.Drawing.Color.Transparent
		Me.ChNegritaSubt.Checked = true
		Me.ChNegritaSubt.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChNegritaSubt.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChNegritaSubt.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChNegritaSubt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChNegritaSubt.Location = New System.Drawing.Point(8, 20)
		Me.ChNegritaSubt.Name = "ChNegritaSubt"
		Me.ChNegritaSubt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChNegritaSubt.Size = New System.Drawing.Size(67, 17)
		Me.ChNegritaSubt.TabIndex = 62
		Me.ChNegritaSubt.Tag = "Bold"
		Me.ChNegritaSubt.Text = "Negrita"
		Me.ChNegritaSubt.UseVisualStyleBackColor = false
		'
		'ChCursivaSubt
		'
		Me.ChCursivaSubt.AutoSize = true
		Me.ChCursivaSubt.BackColor = System.Drawing.Color.Transparent
		Me.ChCursivaSubt.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChCursivaSubt.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChCursivaSubt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChCursivaSubt.Location = New System.Drawing.Point(94, 20)
		Me.ChCursivaSubt.Name = "ChCursivaSubt"
		Me.ChCursivaSubt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChCursivaSubt.Size = New System.Drawing.Size(70, 17)
		Me.ChCursivaSubt.TabIndex = 63
		Me.ChCursivaSubt.Tag = "Italic"
		Me.ChCursivaSubt.Text = "Cursiva"
		Me.ChCursivaSubt.UseVisualStyleBackColor = false
		'
		'ChSubrayadoSubt
		'
		Me.ChSubrayadoSubt.AutoSize = true
		Me.ChSubrayadoSubt.BackColor = System.Drawing.Color.Transparent
		Me.ChSubrayadoSubt.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChSubrayadoSubt.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChSubrayadoSubt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChSubrayadoSubt.Location = New System.Drawing.Point(185, 20)
		Me.ChSubrayadoSubt.Name = "ChSubrayadoSubt"
		Me.ChSubrayadoSubt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChSubrayadoSubt.Size = New System.Drawing.Size(88, 17)
		Me.ChSubrayadoSubt.TabIndex = 64
		Me.ChSubrayadoSubt.Tag = "Underline"
		Me.ChSubrayadoSubt.Text = "Subrayado"
		Me.ChSubrayadoSubt.UseVisualStyleBackColor = false
		'
		'_Frame3D1_0
		'
		Me._Frame3D1_0.BackColor = System.Drawing.Color.Transparent
		Me._Frame3D1_0.Controls.Add(Me.ChSubrayadoTit)
		Me._Frame3D1_0.Controls.Add(Me.ChCursivaTit)
		Me._Frame3D1_0.Controls.Add(Me.ChNegritaTit)
		Me._Frame3D1_0.Controls.Add(Me.CoAltoLetraTitulo)
		Me._Frame3D1_0.Controls.Add(Me.CoFuenteTitulo)
		Me._Frame3D1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3D1_0.Location = New System.Drawing.Point(12, 21)
		Me._Frame3D1_0.Name = "_Frame3D1_0"
		Me._Frame3D1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3D1_0.Size = New System.Drawing.Size(281, 73)
		Me._Frame3D1_0.TabIndex = 55
		Me._Frame3D1_0.TabStop = false
		Me._Frame3D1_0.Tag = "Titles"
		Me._Frame3D1_0.Text = "Títulos"
		'
		'ChSubrayadoTit
		'
		Me.ChSubrayadoTit.AutoSize = true
		Me.ChSubrayadoTit.BackColor = System.Drawing.Color.Transparent
		Me.ChSubrayadoTit.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChSubrayadoTit.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChSubrayadoTit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChSubrayadoTit.Location = New System.Drawing.Point(185, 50)
		Me.ChSubrayadoTit.Name = "ChSubrayadoTit"
		Me.ChSubrayadoTit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChSubrayadoTit.Size = New System.Drawing.Size(88, 17)
		Me.ChSubrayadoTit.TabIndex = 60
		Me.ChSubrayadoTit.Tag = "Underline"
		Me.ChSubrayadoTit.Text = "Subrayado"
		Me.ChSubrayadoTit.UseVisualStyleBackColor = false
		'
		'ChCursivaTit
		'
		Me.ChCursivaTit.AutoSize = true
		Me.ChCursivaTit.BackColor = System.Drawing.Color.Transparent
		Me.ChCursivaTit.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChCursivaTit.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChCursivaTit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChCursivaTit.Location = New System.Drawing.Point(94, 50)
		Me.ChCursivaTit.Name = "ChCursivaTit"
		Me.ChCursivaTit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChCursivaTit.Size = New System.Drawing.Size(70, 17)
		Me.ChCursivaTit.TabIndex = 59
		Me.ChCursivaTit.Tag = "Italic"
		Me.ChCursivaTit.Text = "Cursiva"
		Me.ChCursivaTit.UseVisualStyleBackColor = false
		'
		'ChNegritaTit
		'
		Me.ChNegritaTit.AutoSize = true
		Me.ChNegritaTit.BackColor = System.Drawing.Color.Transparent
		Me.ChNegritaTit.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChNegritaTit.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChNegritaTit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChNegritaTit.Location = New System.Drawing.Point(8, 50)
		Me.ChNegritaTit.Name = "ChNegritaTit"
		Me.ChNegritaTit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChNegritaTit.Size = New System.Drawing.Size(67, 17)
		Me.ChNegritaTit.TabIndex = 58
		Me.ChNegritaTit.Tag = "Bold"
		Me.ChNegritaTit.Text = "Negrita"
		Me.ChNegritaTit.UseVisualStyleBackColor = false
		'
		'CoAltoLetraTitulo
		'
		Me.CoAltoLetraTitulo.BackColor = System.Drawing.Color.White
		Me.CoAltoLetraTitulo.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoAltoLetraTitulo.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CoAltoLetraTitulo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoAltoLetraTitulo.Location = New System.Drawing.Point(185, 20)
		Me.CoAltoLetraTitulo.Name = "CoAltoLetraTitulo"
		Me.CoAltoLetraTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoAltoLetraTitulo.Size = New System.Drawing.Size(61, 21)
		Me.CoAltoLetraTitulo.TabIndex = 57
		Me.CoAltoLetraTitulo.Text = "16"
		'
		'CoFuenteTitulo
		'
		Me.CoFuenteTitulo.BackColor = System.Drawing.Color.White
		Me.CoFuenteTitulo.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoFuenteTitulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CoFuenteTitulo.Font = New System.Drawing.Font("Verdana", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CoFuenteTitulo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoFuenteTitulo.Location = New System.Drawing.Point(8, 20)
		Me.CoFuenteTitulo.Name = "CoFuenteTitulo"
		Me.CoFuenteTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoFuenteTitulo.Size = New System.Drawing.Size(141, 21)
		Me.CoFuenteTitulo.TabIndex = 56
		'
		't_sep
		'
		Me.t_sep.AcceptsReturn = true
		Me.t_sep.BackColor = System.Drawing.Color.White
		Me.t_sep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_sep.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.t_sep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_sep.Location = New System.Drawing.Point(570, 78)
		Me.t_sep.MaxLength = 0
		Me.t_sep.Name = "t_sep"
		Me.t_sep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_sep.Size = New System.Drawing.Size(57, 21)
		Me.t_sep.TabIndex = 49
		Me.t_sep.Text = "13"
		Me.t_sep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Panel3D6
		'
		Me.Panel3D6.AutoSize = true
		Me.Panel3D6.BackColor = System.Drawing.Color.Transparent
		Me.Panel3D6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Panel3D6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Panel3D6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Panel3D6.Location = New System.Drawing.Point(325, 108)
		Me.Panel3D6.Name = "Panel3D6"
		Me.Panel3D6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Panel3D6.Size = New System.Drawing.Size(239, 13)
		Me.Panel3D6.TabIndex = 70
		Me.Panel3D6.Tag = "Lines per page (0 no page jump)"
		Me.Panel3D6.Text = "Nº de líneas por página (0 todo seguido)"
		'
		'Panel3D2
		'
		Me.Panel3D2.AutoSize = true
		Me.Panel3D2.BackColor = System.Drawing.Color.Transparent
		Me.Panel3D2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Panel3D2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Panel3D2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Panel3D2.Location = New System.Drawing.Point(325, 86)
		Me.Panel3D2.Name = "Panel3D2"
		Me.Panel3D2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Panel3D2.Size = New System.Drawing.Size(175, 13)
		Me.Panel3D2.TabIndex = 48
		Me.Panel3D2.Tag = "N# char. for numbers"
		Me.Panel3D2.Text = "Nº de caracteres de números"
		'
		'FrEncabezamiento
		'
		Me.FrEncabezamiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.FrEncabezamiento.BackColor = System.Drawing.SystemColors.Control
		Me.FrEncabezamiento.Controls.Add(Me.TTitulo)
		Me.FrEncabezamiento.Controls.Add(Me.Label3)
		Me.FrEncabezamiento.Controls.Add(Me.LInfo)
		Me.FrEncabezamiento.Controls.Add(Me.ChEncabezamiento)
		Me.FrEncabezamiento.Controls.Add(Me.t_header)
		Me.FrEncabezamiento.Controls.Add(Me.ChSoloSeleccion)
		Me.FrEncabezamiento.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FrEncabezamiento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrEncabezamiento.Location = New System.Drawing.Point(3, 28)
		Me.FrEncabezamiento.Name = "FrEncabezamiento"
		Me.FrEncabezamiento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrEncabezamiento.Size = New System.Drawing.Size(675, 167)
		Me.FrEncabezamiento.TabIndex = 83
		Me.FrEncabezamiento.TabStop = false
		'
		'TTitulo
		'
		Me.TTitulo.AcceptsReturn = true
		Me.TTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TTitulo.BackColor = System.Drawing.SystemColors.Window
		Me.TTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTitulo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.TTitulo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTitulo.Location = New System.Drawing.Point(52, 17)
		Me.TTitulo.MaxLength = 0
		Me.TTitulo.Name = "TTitulo"
		Me.TTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTitulo.Size = New System.Drawing.Size(614, 20)
		Me.TTitulo.TabIndex = 21
		Me.TTitulo.Text = "DATOS Y RESULTADOS"
		'
		'Label3
		'
		Me.Label3.AutoSize = true
		Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label3.Location = New System.Drawing.Point(8, 20)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(38, 13)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Título"
		'
		'LInfo
		'
		Me.LInfo.AutoSize = true
		Me.LInfo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LInfo.Location = New System.Drawing.Point(492, 55)
		Me.LInfo.Name = "LInfo"
		Me.LInfo.Size = New System.Drawing.Size(14, 14)
		Me.LInfo.TabIndex = 4
		Me.LInfo.Text = "."
		'
		'ChEncabezamiento
		'
		Me.ChEncabezamiento.AutoSize = true
		Me.ChEncabezamiento.BackColor = System.Drawing.SystemColors.Control
		Me.ChEncabezamiento.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChEncabezamiento.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChEncabezamiento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChEncabezamiento.Location = New System.Drawing.Point(11, 54)
		Me.ChEncabezamiento.Name = "ChEncabezamiento"
		Me.ChEncabezamiento.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChEncabezamiento.Size = New System.Drawing.Size(119, 17)
		Me.ChEncabezamiento.TabIndex = 1
		Me.ChEncabezamiento.Tag = "Heading"
		Me.ChEncabezamiento.Text = "Encabezamiento"
		Me.ChEncabezamiento.UseVisualStyleBackColor = false
		'
		't_header
		'
		Me.t_header.AcceptsReturn = true
		Me.t_header.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.t_header.BackColor = System.Drawing.Color.White
		Me.t_header.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_header.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.t_header.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_header.Location = New System.Drawing.Point(9, 77)
		Me.t_header.MaxLength = 0
		Me.t_header.Multiline = true
		Me.t_header.Name = "t_header"
		Me.t_header.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_header.Size = New System.Drawing.Size(657, 61)
		Me.t_header.TabIndex = 2
		Me.t_header.Visible = false
		'
		'ChSoloSeleccion
		'
		Me.ChSoloSeleccion.AutoSize = true
		Me.ChSoloSeleccion.BackColor = System.Drawing.SystemColors.Control
		Me.ChSoloSeleccion.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChSoloSeleccion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ChSoloSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChSoloSeleccion.Location = New System.Drawing.Point(11, 144)
		Me.ChSoloSeleccion.Name = "ChSoloSeleccion"
		Me.ChSoloSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChSoloSeleccion.Size = New System.Drawing.Size(197, 17)
		Me.ChSoloSeleccion.TabIndex = 3
		Me.ChSoloSeleccion.Tag = "Only selected elements"
		Me.ChSoloSeleccion.Text = "Sólo elementos seleccionados"
		Me.ChSoloSeleccion.UseVisualStyleBackColor = false
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.TSB_Editor, Me.TSB_Lista, Me.ToolStripSeparator2, Me.TSB_Impresora, Me.ToolStripSeparator3, Me.TSB_Cerrar})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(681, 25)
		Me.ToolStrip1.TabIndex = 84
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'TSB_Imprimir
		'
		Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
		Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Imprimir.Name = "TSB_Imprimir"
		Me.TSB_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.TSB_Imprimir.Text = "&Imprimir"
		'
		'TSB_VistaPrevia
		'
		Me.TSB_VistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
		Me.TSB_VistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
		Me.TSB_VistaPrevia.Size = New System.Drawing.Size(83, 22)
		Me.TSB_VistaPrevia.Text = "&Vista previa"
		'
		'TSB_Editor
		'
		Me.TSB_Editor.Image = My.Resources.Resources.notepad
		Me.TSB_Editor.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Editor.Name = "TSB_Editor"
		Me.TSB_Editor.Size = New System.Drawing.Size(99, 22)
		Me.TSB_Editor.Text = "&Editor de texto"
		'
		'TSB_Lista
		'
		Me.TSB_Lista.Image = My.Resources.Resources.ShowGridlinesHS
		Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Lista.Name = "TSB_Lista"
		Me.TSB_Lista.Size = New System.Drawing.Size(49, 22)
		Me.TSB_Lista.Text = "&Lista"
		Me.TSB_Lista.Visible = false
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'TSB_Impresora
		'
		Me.TSB_Impresora.Image = My.Resources.Resources.Impresora_16
		Me.TSB_Impresora.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Impresora.Name = "TSB_Impresora"
		Me.TSB_Impresora.Size = New System.Drawing.Size(128, 22)
		Me.TSB_Impresora.Text = "Configurar impresora"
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
		Me.TSB_Cerrar.Text = "&Cerrar"
		'
		'FImprimir
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(681, 548)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.FrEncabezamiento)
		Me.Controls.Add(Me.TabControl1)
		Me.MinimizeBox = false
		Me.Name = "FImprimir"
		Me.Text = "Imprimir datos y resultados"
		Me.TabControl1.ResumeLayout(false)
		Me.TabDatos.ResumeLayout(false)
		Me.FrDatos.ResumeLayout(false)
		Me.FrDatos.PerformLayout
		Me.TabResultados.ResumeLayout(false)
		Me.GrLey.ResumeLayout(false)
		Me.GrLey.PerformLayout
		Me._f_ff_3.ResumeLayout(false)
		Me._f_ff_3.PerformLayout
		Me._f_ff_1.ResumeLayout(false)
		Me._f_ff_1.PerformLayout
		Me.p_cargas.ResumeLayout(false)
		Me.p_cargas.PerformLayout
		Me.FrMaxMin.ResumeLayout(false)
		Me.FrMaxMin.PerformLayout
		Me.FrFlecha.ResumeLayout(false)
		Me.FrFlecha.PerformLayout
		Me.FrHipo.ResumeLayout(false)
		Me.FrHipo.PerformLayout
		Me.FrExtremos.ResumeLayout(false)
		Me.FrExtremos.PerformLayout
		Me.TabFormatos.ResumeLayout(false)
		Me.p_opc.ResumeLayout(false)
		Me.p_opc.PerformLayout
		Me.f_formatos.ResumeLayout(false)
		Me._Frame3D1_2.ResumeLayout(false)
		Me._Frame3D1_2.PerformLayout
		Me._Frame3D1_1.ResumeLayout(false)
		Me._Frame3D1_1.PerformLayout
		Me._Frame3D1_0.ResumeLayout(false)
		Me._Frame3D1_0.PerformLayout
		Me.FrEncabezamiento.ResumeLayout(false)
		Me.FrEncabezamiento.PerformLayout
		Me.ToolStrip1.ResumeLayout(false)
		Me.ToolStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
#End Region
End Class
