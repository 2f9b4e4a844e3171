Partial Class FArmadoSoportes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FrSegundoOrden = New System.Windows.Forms.GroupBox()
        Me.ChMzp = New System.Windows.Forms.CheckBox()
        Me.ChMyp = New System.Windows.Forms.CheckBox()
        Me.CoTipoSegundoOrden = New System.Windows.Forms.ComboBox()
        Me.BParametrosPandeo = New System.Windows.Forms.Button()
        Me.OSegundoOrden_2 = New System.Windows.Forms.RadioButton()
        Me.OSegundoOrden_1 = New System.Windows.Forms.RadioButton()
        Me.OSegundoOrden_0 = New System.Windows.Forms.RadioButton()
        Me.LPd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrLongitudes = New System.Windows.Forms.GroupBox()
        Me.ChAgruparL = New System.Windows.Forms.CheckBox()
        Me._OCalcL_1 = New System.Windows.Forms.RadioButton()
        Me._OCalcL_0 = New System.Windows.Forms.RadioButton()
        Me.FrSel = New System.Windows.Forms.GroupBox()
        Me._OSel_1 = New System.Windows.Forms.RadioButton()
        Me._OSel_0 = New System.Windows.Forms.RadioButton()
        Me.FrArmado = New System.Windows.Forms.GroupBox()
        Me.RaArmadoDimensionar = New System.Windows.Forms.RadioButton()
        Me.RaArmadoMantener = New System.Windows.Forms.RadioButton()
        Me.BParametrosArmado = New System.Windows.Forms.Button()
        Me.BTiposArmado = New System.Windows.Forms.Button()
        Me.BMaterialAyuda = New System.Windows.Forms.Button()
        Me.FrMateriales = New System.Windows.Forms.GroupBox()
        Me.LAcero = New System.Windows.Forms.Label()
        Me.LLAcero = New System.Windows.Forms.Label()
        Me.LLHormigon = New System.Windows.Forms.Label()
        Me.LHormigon = New System.Windows.Forms.Label()
        Me.ChForzarMaterial = New System.Windows.Forms.CheckBox()
        Me.ChIgnorarMatBarra = New System.Windows.Forms.CheckBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.FrUds = New System.Windows.Forms.GroupBox()
        Me.LUdFza = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeEdiccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeccionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeCopiarLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeExportarAArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeAnalizarArmado = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_DiagramaNM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_DiagramaNM_Puntos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeCambiarSeccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEditarSeccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarra2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeCambiarLongi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualComprobarPandeoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarColumnaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeIncEsfuerzos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeResumen = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeResumenArmado_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeResumenArmado_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeResumenArmado_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeResBarra = New System.Windows.Forms.ToolStripSeparator()
        Me.MeResMomentos2Orden = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrGeneral = New System.Windows.Forms.GroupBox()
        Me.TNsg = New System.Windows.Forms.TextBox()
        Me.BFluencia = New System.Windows.Forms.Button()
        Me.TCoefFluencia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FrExc = New System.Windows.Forms.GroupBox()
        Me.ChExcMinY = New System.Windows.Forms.CheckBox()
        Me.ChExcMinZ = New System.Windows.Forms.CheckBox()
        Me.BResumen = New System.Windows.Forms.Button()
        Me.BAsignarArmado = New System.Windows.Forms.Button()
        Me.BSegundoOrden = New System.Windows.Forms.Button()
        Me.BEsfuerzos = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.LInf = New System.Windows.Forms.Label()
        Me.FrAproximado = New System.Windows.Forms.GroupBox()
        Me.ChNoLimitarEsbelted = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TMatricialMayAxil = New System.Windows.Forms.TextBox()
        Me.TMatricialMayFlector = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.GrCoefMayoracion = New System.Windows.Forms.GroupBox()
        Me.FrSegundoOrden.SuspendLayout()
        Me.FrLongitudes.SuspendLayout()
        Me.FrSel.SuspendLayout()
        Me.FrArmado.SuspendLayout()
        Me.FrMateriales.SuspendLayout()
        Me.FrUds.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.FrGeneral.SuspendLayout()
        Me.FrExc.SuspendLayout()
        Me.FrAproximado.SuspendLayout()
        Me.GrCoefMayoracion.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrSegundoOrden
        '
        Me.FrSegundoOrden.BackColor = System.Drawing.SystemColors.Control
        Me.FrSegundoOrden.Controls.Add(Me.ChMzp)
        Me.FrSegundoOrden.Controls.Add(Me.ChMyp)
        Me.FrSegundoOrden.Controls.Add(Me.CoTipoSegundoOrden)
        Me.FrSegundoOrden.Controls.Add(Me.BParametrosPandeo)
        Me.FrSegundoOrden.Controls.Add(Me.OSegundoOrden_2)
        Me.FrSegundoOrden.Controls.Add(Me.OSegundoOrden_1)
        Me.FrSegundoOrden.Controls.Add(Me.OSegundoOrden_0)
        Me.FrSegundoOrden.Controls.Add(Me.LPd)
        Me.FrSegundoOrden.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrSegundoOrden.Location = New System.Drawing.Point(631, 36)
        Me.FrSegundoOrden.Name = "FrSegundoOrden"
        Me.FrSegundoOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSegundoOrden.Size = New System.Drawing.Size(276, 137)
        Me.FrSegundoOrden.TabIndex = 34
        Me.FrSegundoOrden.TabStop = False
        Me.FrSegundoOrden.Text = "Efectos de segundo orden"
        '
        'ChMzp
        '
        Me.ChMzp.AutoSize = True
        Me.ChMzp.BackColor = System.Drawing.SystemColors.Control
        Me.ChMzp.Checked = True
        Me.ChMzp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChMzp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMzp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMzp.Location = New System.Drawing.Point(156, 116)
        Me.ChMzp.Name = "ChMzp"
        Me.ChMzp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMzp.Size = New System.Drawing.Size(87, 17)
        Me.ChMzp.TabIndex = 43
        Me.ChMzp.Text = "Calcular Mzp"
        Me.ChMzp.UseVisualStyleBackColor = False
        Me.ChMzp.Visible = False
        '
        'ChMyp
        '
        Me.ChMyp.AutoSize = True
        Me.ChMyp.BackColor = System.Drawing.SystemColors.Control
        Me.ChMyp.Checked = True
        Me.ChMyp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChMyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMyp.Location = New System.Drawing.Point(56, 116)
        Me.ChMyp.Name = "ChMyp"
        Me.ChMyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMyp.Size = New System.Drawing.Size(87, 17)
        Me.ChMyp.TabIndex = 42
        Me.ChMyp.Text = "Calcular Myp"
        Me.ChMyp.UseVisualStyleBackColor = False
        Me.ChMyp.Visible = False
        '
        'CoTipoSegundoOrden
        '
        Me.CoTipoSegundoOrden.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoSegundoOrden.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoSegundoOrden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoSegundoOrden.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoSegundoOrden.Location = New System.Drawing.Point(4, 92)
        Me.CoTipoSegundoOrden.Name = "CoTipoSegundoOrden"
        Me.CoTipoSegundoOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoSegundoOrden.Size = New System.Drawing.Size(261, 21)
        Me.CoTipoSegundoOrden.TabIndex = 41
        '
        'BParametrosPandeo
        '
        Me.BParametrosPandeo.BackColor = System.Drawing.SystemColors.Control
        Me.BParametrosPandeo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BParametrosPandeo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BParametrosPandeo.Location = New System.Drawing.Point(192, 36)
        Me.BParametrosPandeo.Name = "BParametrosPandeo"
        Me.BParametrosPandeo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BParametrosPandeo.Size = New System.Drawing.Size(69, 21)
        Me.BParametrosPandeo.TabIndex = 34
        Me.BParametrosPandeo.Text = "Parámetros"
        Me.ToolTip1.SetToolTip(Me.BParametrosPandeo, "Parámetros de pandeo")
        Me.BParametrosPandeo.UseVisualStyleBackColor = False
        '
        'OSegundoOrden_2
        '
        Me.OSegundoOrden_2.AutoSize = True
        Me.OSegundoOrden_2.BackColor = System.Drawing.SystemColors.Control
        Me.OSegundoOrden_2.Checked = True
        Me.OSegundoOrden_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OSegundoOrden_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OSegundoOrden_2.Location = New System.Drawing.Point(4, 48)
        Me.OSegundoOrden_2.Name = "OSegundoOrden_2"
        Me.OSegundoOrden_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OSegundoOrden_2.Size = New System.Drawing.Size(182, 17)
        Me.OSegundoOrden_2.TabIndex = 29
        Me.OSegundoOrden_2.TabStop = True
        Me.OSegundoOrden_2.Text = "Método aproximado EHE-08 43.5"
        Me.OSegundoOrden_2.UseVisualStyleBackColor = False
        '
        'OSegundoOrden_1
        '
        Me.OSegundoOrden_1.AutoSize = True
        Me.OSegundoOrden_1.BackColor = System.Drawing.SystemColors.Control
        Me.OSegundoOrden_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OSegundoOrden_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OSegundoOrden_1.Location = New System.Drawing.Point(4, 32)
        Me.OSegundoOrden_1.Name = "OSegundoOrden_1"
        Me.OSegundoOrden_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OSegundoOrden_1.Size = New System.Drawing.Size(175, 17)
        Me.OSegundoOrden_1.TabIndex = 28
        Me.OSegundoOrden_1.TabStop = True
        Me.OSegundoOrden_1.Text = "Método general EHE-98 43.5.1."
        Me.OSegundoOrden_1.UseVisualStyleBackColor = False
        Me.OSegundoOrden_1.Visible = False
        '
        'OSegundoOrden_0
        '
        Me.OSegundoOrden_0.AutoSize = True
        Me.OSegundoOrden_0.BackColor = System.Drawing.SystemColors.Control
        Me.OSegundoOrden_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OSegundoOrden_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OSegundoOrden_0.Location = New System.Drawing.Point(4, 16)
        Me.OSegundoOrden_0.Name = "OSegundoOrden_0"
        Me.OSegundoOrden_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OSegundoOrden_0.Size = New System.Drawing.Size(204, 17)
        Me.OSegundoOrden_0.TabIndex = 27
        Me.OSegundoOrden_0.TabStop = True
        Me.OSegundoOrden_0.Text = "Incluidos en los esfuerzos del matricial"
        Me.OSegundoOrden_0.UseVisualStyleBackColor = False
        '
        'LPd
        '
        Me.LPd.BackColor = System.Drawing.SystemColors.Control
        Me.LPd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LPd.Location = New System.Drawing.Point(4, 64)
        Me.LPd.Name = "LPd"
        Me.LPd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPd.Size = New System.Drawing.Size(257, 36)
        Me.LPd.TabIndex = 30
        Me.LPd.Text = "En las combinaciones PDelta siempre se consideran incluidos en los esfuerzos del m" &
    "atricial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Ud longitud: metro"
        '
        'FrLongitudes
        '
        Me.FrLongitudes.BackColor = System.Drawing.SystemColors.Control
        Me.FrLongitudes.Controls.Add(Me.ChAgruparL)
        Me.FrLongitudes.Controls.Add(Me._OCalcL_1)
        Me.FrLongitudes.Controls.Add(Me._OCalcL_0)
        Me.FrLongitudes.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrLongitudes.Location = New System.Drawing.Point(102, 107)
        Me.FrLongitudes.Name = "FrLongitudes"
        Me.FrLongitudes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLongitudes.Size = New System.Drawing.Size(282, 49)
        Me.FrLongitudes.TabIndex = 33
        Me.FrLongitudes.TabStop = False
        Me.FrLongitudes.Text = "Cálculo de longitudes de pandeo"
        '
        'ChAgruparL
        '
        Me.ChAgruparL.AutoSize = True
        Me.ChAgruparL.BackColor = System.Drawing.SystemColors.Control
        Me.ChAgruparL.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChAgruparL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChAgruparL.Location = New System.Drawing.Point(30, 31)
        Me.ChAgruparL.Name = "ChAgruparL"
        Me.ChAgruparL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChAgruparL.Size = New System.Drawing.Size(236, 17)
        Me.ChAgruparL.TabIndex = 24
        Me.ChAgruparL.Text = "Agrupar en pilares unidos con mismo nombre"
        Me.ChAgruparL.UseVisualStyleBackColor = False
        '
        '_OCalcL_1
        '
        Me._OCalcL_1.AutoSize = True
        Me._OCalcL_1.BackColor = System.Drawing.SystemColors.Control
        Me._OCalcL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OCalcL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OCalcL_1.Location = New System.Drawing.Point(164, 14)
        Me._OCalcL_1.Name = "_OCalcL_1"
        Me._OCalcL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OCalcL_1.Size = New System.Drawing.Size(76, 17)
        Me._OCalcL_1.TabIndex = 23
        Me._OCalcL_1.TabStop = True
        Me._OCalcL_1.Text = "Cuadrática"
        Me._OCalcL_1.UseVisualStyleBackColor = False
        Me._OCalcL_1.Visible = False
        '
        '_OCalcL_0
        '
        Me._OCalcL_0.AutoSize = True
        Me._OCalcL_0.BackColor = System.Drawing.SystemColors.Control
        Me._OCalcL_0.Checked = True
        Me._OCalcL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OCalcL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OCalcL_0.Location = New System.Drawing.Point(104, 14)
        Me._OCalcL_0.Name = "_OCalcL_0"
        Me._OCalcL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OCalcL_0.Size = New System.Drawing.Size(53, 17)
        Me._OCalcL_0.TabIndex = 22
        Me._OCalcL_0.TabStop = True
        Me._OCalcL_0.Text = "Lineal"
        Me._OCalcL_0.UseVisualStyleBackColor = False
        Me._OCalcL_0.Visible = False
        '
        'FrSel
        '
        Me.FrSel.BackColor = System.Drawing.SystemColors.Control
        Me.FrSel.Controls.Add(Me._OSel_1)
        Me.FrSel.Controls.Add(Me._OSel_0)
        Me.FrSel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrSel.Location = New System.Drawing.Point(2, 36)
        Me.FrSel.Name = "FrSel"
        Me.FrSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSel.Size = New System.Drawing.Size(97, 71)
        Me.FrSel.TabIndex = 32
        Me.FrSel.TabStop = False
        Me.FrSel.Text = "Elementos"
        '
        '_OSel_1
        '
        Me._OSel_1.AutoSize = True
        Me._OSel_1.BackColor = System.Drawing.SystemColors.Control
        Me._OSel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OSel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OSel_1.Location = New System.Drawing.Point(12, 44)
        Me._OSel_1.Name = "_OSel_1"
        Me._OSel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OSel_1.Size = New System.Drawing.Size(55, 17)
        Me._OSel_1.TabIndex = 18
        Me._OSel_1.TabStop = True
        Me._OSel_1.Text = "Todos"
        Me._OSel_1.UseVisualStyleBackColor = False
        '
        '_OSel_0
        '
        Me._OSel_0.AutoSize = True
        Me._OSel_0.BackColor = System.Drawing.SystemColors.Control
        Me._OSel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OSel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OSel_0.Location = New System.Drawing.Point(12, 24)
        Me._OSel_0.Name = "_OSel_0"
        Me._OSel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OSel_0.Size = New System.Drawing.Size(72, 17)
        Me._OSel_0.TabIndex = 17
        Me._OSel_0.TabStop = True
        Me._OSel_0.Text = "Selección"
        Me._OSel_0.UseVisualStyleBackColor = False
        '
        'FrArmado
        '
        Me.FrArmado.BackColor = System.Drawing.SystemColors.Control
        Me.FrArmado.Controls.Add(Me.RaArmadoMantener)
        Me.FrArmado.Controls.Add(Me.BParametrosArmado)
        Me.FrArmado.Controls.Add(Me.BTiposArmado)
        Me.FrArmado.Controls.Add(Me.BMaterialAyuda)
        Me.FrArmado.Controls.Add(Me.RaArmadoDimensionar)
        Me.FrArmado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrArmado.Location = New System.Drawing.Point(390, 36)
        Me.FrArmado.Name = "FrArmado"
        Me.FrArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrArmado.Size = New System.Drawing.Size(235, 112)
        Me.FrArmado.TabIndex = 30
        Me.FrArmado.TabStop = False
        Me.FrArmado.Text = "Armado"
        '
        'RaArmadoDimensionar
        '
        Me.RaArmadoDimensionar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaArmadoDimensionar.Checked = True
        Me.RaArmadoDimensionar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaArmadoDimensionar.Location = New System.Drawing.Point(6, 45)
        Me.RaArmadoDimensionar.Name = "RaArmadoDimensionar"
        Me.RaArmadoDimensionar.Size = New System.Drawing.Size(223, 34)
        Me.RaArmadoDimensionar.TabIndex = 13
        Me.RaArmadoDimensionar.TabStop = True
        Me.RaArmadoDimensionar.Text = "DIMENSIONAR según tipos armado   (sólo secciones rectangulares de HA)"
        Me.RaArmadoDimensionar.UseVisualStyleBackColor = True
        '
        'RaArmadoMantener
        '
        Me.RaArmadoMantener.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaArmadoMantener.Location = New System.Drawing.Point(6, 14)
        Me.RaArmadoMantener.Name = "RaArmadoMantener"
        Me.RaArmadoMantener.Size = New System.Drawing.Size(223, 33)
        Me.RaArmadoMantener.TabIndex = 12
        Me.RaArmadoMantener.Text = "COMPROBAR secciones               (Material de contornos/sección)"
        Me.RaArmadoMantener.UseVisualStyleBackColor = True
        '
        'BParametrosArmado
        '
        Me.BParametrosArmado.BackColor = System.Drawing.SystemColors.Control
        Me.BParametrosArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BParametrosArmado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BParametrosArmado.Location = New System.Drawing.Point(109, 80)
        Me.BParametrosArmado.Name = "BParametrosArmado"
        Me.BParametrosArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BParametrosArmado.Size = New System.Drawing.Size(78, 26)
        Me.BParametrosArmado.TabIndex = 11
        Me.BParametrosArmado.Text = "Parametros"
        Me.BParametrosArmado.UseVisualStyleBackColor = False
        '
        'BTiposArmado
        '
        Me.BTiposArmado.BackColor = System.Drawing.SystemColors.Control
        Me.BTiposArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTiposArmado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTiposArmado.Location = New System.Drawing.Point(6, 80)
        Me.BTiposArmado.Name = "BTiposArmado"
        Me.BTiposArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTiposArmado.Size = New System.Drawing.Size(97, 26)
        Me.BTiposArmado.TabIndex = 10
        Me.BTiposArmado.Text = "Tipos de armado"
        Me.BTiposArmado.UseVisualStyleBackColor = False
        '
        'BMaterialAyuda
        '
        Me.BMaterialAyuda.BackColor = System.Drawing.SystemColors.Control
        Me.BMaterialAyuda.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMaterialAyuda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMaterialAyuda.Image = My.Resources.Resources.Help
        Me.BMaterialAyuda.Location = New System.Drawing.Point(196, 80)
        Me.BMaterialAyuda.Name = "BMaterialAyuda"
        Me.BMaterialAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMaterialAyuda.Size = New System.Drawing.Size(33, 26)
        Me.BMaterialAyuda.TabIndex = 39
        Me.BMaterialAyuda.UseVisualStyleBackColor = False
        '
        'FrMateriales
        '
        Me.FrMateriales.BackColor = System.Drawing.SystemColors.Control
        Me.FrMateriales.Controls.Add(Me.LAcero)
        Me.FrMateriales.Controls.Add(Me.LLAcero)
        Me.FrMateriales.Controls.Add(Me.LLHormigon)
        Me.FrMateriales.Controls.Add(Me.LHormigon)
        Me.FrMateriales.Controls.Add(Me.ChForzarMaterial)
        Me.FrMateriales.Controls.Add(Me.ChIgnorarMatBarra)
        Me.FrMateriales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMateriales.Location = New System.Drawing.Point(102, 36)
        Me.FrMateriales.Name = "FrMateriales"
        Me.FrMateriales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMateriales.Size = New System.Drawing.Size(282, 71)
        Me.FrMateriales.TabIndex = 29
        Me.FrMateriales.TabStop = False
        Me.FrMateriales.Text = "Material de dimensionamiento"
        '
        'LAcero
        '
        Me.LAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LAcero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAcero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAcero.Location = New System.Drawing.Point(203, 51)
        Me.LAcero.Name = "LAcero"
        Me.LAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAcero.Size = New System.Drawing.Size(63, 17)
        Me.LAcero.TabIndex = 6
        Me.LAcero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LAcero.Visible = False
        '
        'LLAcero
        '
        Me.LLAcero.AutoSize = True
        Me.LLAcero.BackColor = System.Drawing.SystemColors.Control
        Me.LLAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLAcero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLAcero.Location = New System.Drawing.Point(146, 52)
        Me.LLAcero.Name = "LLAcero"
        Me.LLAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLAcero.Size = New System.Drawing.Size(57, 13)
        Me.LLAcero.TabIndex = 36
        Me.LLAcero.Text = "Ac. pasivo"
        Me.ToolTip1.SetToolTip(Me.LLAcero, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        Me.LLAcero.Visible = False
        '
        'LLHormigon
        '
        Me.LLHormigon.AutoSize = True
        Me.LLHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.LLHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLHormigon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLHormigon.Location = New System.Drawing.Point(3, 52)
        Me.LLHormigon.Name = "LLHormigon"
        Me.LLHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLHormigon.Size = New System.Drawing.Size(52, 13)
        Me.LLHormigon.TabIndex = 35
        Me.LLHormigon.Text = "Hormigón"
        Me.ToolTip1.SetToolTip(Me.LLHormigon, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        Me.LLHormigon.Visible = False
        '
        'LHormigon
        '
        Me.LHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.LHormigon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHormigon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LHormigon.Location = New System.Drawing.Point(56, 51)
        Me.LHormigon.Name = "LHormigon"
        Me.LHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHormigon.Size = New System.Drawing.Size(88, 17)
        Me.LHormigon.TabIndex = 5
        Me.LHormigon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LHormigon.Visible = False
        '
        'ChForzarMaterial
        '
        Me.ChForzarMaterial.AutoSize = True
        Me.ChForzarMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.ChForzarMaterial.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChForzarMaterial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChForzarMaterial.Location = New System.Drawing.Point(6, 33)
        Me.ChForzarMaterial.Name = "ChForzarMaterial"
        Me.ChForzarMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChForzarMaterial.Size = New System.Drawing.Size(210, 17)
        Me.ChForzarMaterial.TabIndex = 37
        Me.ChForzarMaterial.Text = "Forzar materiales de dimensionamiento:"
        Me.ChForzarMaterial.UseVisualStyleBackColor = False
        '
        'ChIgnorarMatBarra
        '
        Me.ChIgnorarMatBarra.AutoSize = True
        Me.ChIgnorarMatBarra.BackColor = System.Drawing.SystemColors.Control
        Me.ChIgnorarMatBarra.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChIgnorarMatBarra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChIgnorarMatBarra.Location = New System.Drawing.Point(6, 15)
        Me.ChIgnorarMatBarra.Name = "ChIgnorarMatBarra"
        Me.ChIgnorarMatBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChIgnorarMatBarra.Size = New System.Drawing.Size(267, 17)
        Me.ChIgnorarMatBarra.TabIndex = 38
        Me.ChIgnorarMatBarra.Text = "Ignorar material de la barra. Tomar el de la sección."
        Me.ChIgnorarMatBarra.UseVisualStyleBackColor = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LInfo.Location = New System.Drawing.Point(667, 232)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(117, 21)
        Me.LInfo.TabIndex = 28
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FrUds
        '
        Me.FrUds.BackColor = System.Drawing.SystemColors.Control
        Me.FrUds.Controls.Add(Me.LUdFza)
        Me.FrUds.Controls.Add(Me.Label1)
        Me.FrUds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrUds.Location = New System.Drawing.Point(2, 107)
        Me.FrUds.Name = "FrUds"
        Me.FrUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUds.Size = New System.Drawing.Size(97, 49)
        Me.FrUds.TabIndex = 35
        Me.FrUds.TabStop = False
        Me.FrUds.Text = "Uds"
        '
        'LUdFza
        '
        Me.LUdFza.AutoSize = True
        Me.LUdFza.BackColor = System.Drawing.SystemColors.Control
        Me.LUdFza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdFza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdFza.Location = New System.Drawing.Point(3, 30)
        Me.LUdFza.Name = "LUdFza"
        Me.LUdFza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUdFza.Size = New System.Drawing.Size(44, 13)
        Me.LUdFza.TabIndex = 15
        Me.LUdFza.Text = "Ud fza: "
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEdiccion, Me.MeActual, Me.MeSeleccion, Me.MeResumen, Me.CerrarMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(914, 24)
        Me.MainMenu1.TabIndex = 37
        '
        'MeEdiccion
        '
        Me.MeEdiccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeccionesMenuItem, Me.ToolStripSeparator2, Me.MeCopiarLista, Me.MeExportarAArchivo})
        Me.MeEdiccion.Name = "MeEdiccion"
        Me.MeEdiccion.Size = New System.Drawing.Size(52, 20)
        Me.MeEdiccion.Text = "Edición"
        '
        'SeccionesMenuItem
        '
        Me.SeccionesMenuItem.Name = "SeccionesMenuItem"
        Me.SeccionesMenuItem.Size = New System.Drawing.Size(342, 22)
        Me.SeccionesMenuItem.Text = "Definición de secciones y armados para comprobación"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(339, 6)
        '
        'MeCopiarLista
        '
        Me.MeCopiarLista.Name = "MeCopiarLista"
        Me.MeCopiarLista.Size = New System.Drawing.Size(342, 22)
        Me.MeCopiarLista.Text = "Copiar listado"
        '
        'MeExportarAArchivo
        '
        Me.MeExportarAArchivo.Name = "MeExportarAArchivo"
        Me.MeExportarAArchivo.Size = New System.Drawing.Size(342, 22)
        Me.MeExportarAArchivo.Text = "Exportar listado actual a un archivo de texto"
        '
        'MeActual
        '
        Me.MeActual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeAnalizarArmado, Me.TSM_DiagramaNM, Me.TSM_DiagramaNM_Puntos, Me.MeBarra1, Me.MeCambiarSeccion, Me.MeEditarSeccion, Me.MeBarra2, Me.MeCambiarLongi, Me.ActualComprobarPandeoMenuItem, Me.ToolStripSeparator1, Me.EditarColumnaToolStripMenuItem})
        Me.MeActual.Name = "MeActual"
        Me.MeActual.Size = New System.Drawing.Size(76, 20)
        Me.MeActual.Text = "Línea actual"
        '
        'MeAnalizarArmado
        '
        Me.MeAnalizarArmado.Name = "MeAnalizarArmado"
        Me.MeAnalizarArmado.Size = New System.Drawing.Size(315, 22)
        Me.MeAnalizarArmado.Text = "Analizar armado"
        '
        'TSM_DiagramaNM
        '
        Me.TSM_DiagramaNM.Name = "TSM_DiagramaNM"
        Me.TSM_DiagramaNM.Size = New System.Drawing.Size(315, 22)
        Me.TSM_DiagramaNM.Text = "Diagrama N-M"
        '
        'TSM_DiagramaNM_Puntos
        '
        Me.TSM_DiagramaNM_Puntos.Name = "TSM_DiagramaNM_Puntos"
        Me.TSM_DiagramaNM_Puntos.Size = New System.Drawing.Size(315, 22)
        Me.TSM_DiagramaNM_Puntos.Text = "Diagrama N-M barra actual con todos los puntos"
        '
        'MeBarra1
        '
        Me.MeBarra1.Name = "MeBarra1"
        Me.MeBarra1.Size = New System.Drawing.Size(312, 6)
        '
        'MeCambiarSeccion
        '
        Me.MeCambiarSeccion.Name = "MeCambiarSeccion"
        Me.MeCambiarSeccion.Size = New System.Drawing.Size(315, 22)
        Me.MeCambiarSeccion.Text = "Cambiar SECCION"
        '
        'MeEditarSeccion
        '
        Me.MeEditarSeccion.Name = "MeEditarSeccion"
        Me.MeEditarSeccion.Size = New System.Drawing.Size(315, 22)
        Me.MeEditarSeccion.Text = "Editar SECCION"
        '
        'MeBarra2
        '
        Me.MeBarra2.Name = "MeBarra2"
        Me.MeBarra2.Size = New System.Drawing.Size(312, 6)
        '
        'MeCambiarLongi
        '
        Me.MeCambiarLongi.Name = "MeCambiarLongi"
        Me.MeCambiarLongi.Size = New System.Drawing.Size(315, 22)
        Me.MeCambiarLongi.Text = "Cambiar longitud de cálculo"
        Me.MeCambiarLongi.Visible = False
        '
        'ActualComprobarPandeoMenuItem
        '
        Me.ActualComprobarPandeoMenuItem.Name = "ActualComprobarPandeoMenuItem"
        Me.ActualComprobarPandeoMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.ActualComprobarPandeoMenuItem.Text = "Cálculo de excentricidad 2º orden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(312, 6)
        '
        'EditarColumnaToolStripMenuItem
        '
        Me.EditarColumnaToolStripMenuItem.Name = "EditarColumnaToolStripMenuItem"
        Me.EditarColumnaToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.EditarColumnaToolStripMenuItem.Text = "Cambiar valor"
        '
        'MeSeleccion
        '
        Me.MeSeleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeIncEsfuerzos})
        Me.MeSeleccion.Name = "MeSeleccion"
        Me.MeSeleccion.Size = New System.Drawing.Size(63, 20)
        Me.MeSeleccion.Text = "Selección"
        '
        'MeIncEsfuerzos
        '
        Me.MeIncEsfuerzos.Name = "MeIncEsfuerzos"
        Me.MeIncEsfuerzos.Size = New System.Drawing.Size(194, 22)
        Me.MeIncEsfuerzos.Text = "Incrementar esfuerzos"
        '
        'MeResumen
        '
        Me.MeResumen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MeResumenArmado_0, Me._MeResumenArmado_1, Me._MeResumenArmado_2, Me.MeResBarra, Me.MeResMomentos2Orden})
        Me.MeResumen.Name = "MeResumen"
        Me.MeResumen.Size = New System.Drawing.Size(117, 20)
        Me.MeResumen.Text = "Resumen de armado"
        Me.MeResumen.Visible = False
        '
        '_MeResumenArmado_0
        '
        Me._MeResumenArmado_0.Name = "_MeResumenArmado_0"
        Me._MeResumenArmado_0.Size = New System.Drawing.Size(343, 22)
        Me._MeResumenArmado_0.Text = "Por cada extremo de barra"
        '
        '_MeResumenArmado_1
        '
        Me._MeResumenArmado_1.Name = "_MeResumenArmado_1"
        Me._MeResumenArmado_1.Size = New System.Drawing.Size(343, 22)
        Me._MeResumenArmado_1.Text = "Por cada barra"
        '
        '_MeResumenArmado_2
        '
        Me._MeResumenArmado_2.Name = "_MeResumenArmado_2"
        Me._MeResumenArmado_2.Size = New System.Drawing.Size(343, 22)
        Me._MeResumenArmado_2.Text = "Por cada barra, indicando combinación dimensionante"
        Me._MeResumenArmado_2.Visible = False
        '
        'MeResBarra
        '
        Me.MeResBarra.Name = "MeResBarra"
        Me.MeResBarra.Size = New System.Drawing.Size(340, 6)
        '
        'MeResMomentos2Orden
        '
        Me.MeResMomentos2Orden.Name = "MeResMomentos2Orden"
        Me.MeResMomentos2Orden.Size = New System.Drawing.Size(343, 22)
        Me.MeResMomentos2Orden.Text = "Momentos debidos al 2º orden en extremos apoyados"
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.CerrarMenuItem.Text = "&Cerrar"
        '
        'FrGeneral
        '
        Me.FrGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.FrGeneral.Controls.Add(Me.TNsg)
        Me.FrGeneral.Controls.Add(Me.BFluencia)
        Me.FrGeneral.Controls.Add(Me.TCoefFluencia)
        Me.FrGeneral.Controls.Add(Me.Label3)
        Me.FrGeneral.Controls.Add(Me.Label2)
        Me.FrGeneral.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrGeneral.Location = New System.Drawing.Point(632, 178)
        Me.FrGeneral.Name = "FrGeneral"
        Me.FrGeneral.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGeneral.Size = New System.Drawing.Size(275, 44)
        Me.FrGeneral.TabIndex = 45
        Me.FrGeneral.TabStop = False
        Me.FrGeneral.Text = "EHE 43.5.1. M. general"
        Me.FrGeneral.Visible = False
        '
        'TNsg
        '
        Me.TNsg.AcceptsReturn = True
        Me.TNsg.BackColor = System.Drawing.SystemColors.Window
        Me.TNsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNsg.Location = New System.Drawing.Point(222, 14)
        Me.TNsg.MaxLength = 0
        Me.TNsg.Name = "TNsg"
        Me.TNsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNsg.Size = New System.Drawing.Size(36, 20)
        Me.TNsg.TabIndex = 39
        '
        'BFluencia
        '
        Me.BFluencia.BackColor = System.Drawing.SystemColors.Control
        Me.BFluencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFluencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFluencia.Location = New System.Drawing.Point(117, 16)
        Me.BFluencia.Name = "BFluencia"
        Me.BFluencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFluencia.Size = New System.Drawing.Size(25, 21)
        Me.BFluencia.TabIndex = 38
        Me.BFluencia.Text = "..."
        Me.BFluencia.UseVisualStyleBackColor = False
        '
        'TCoefFluencia
        '
        Me.TCoefFluencia.AcceptsReturn = True
        Me.TCoefFluencia.BackColor = System.Drawing.SystemColors.Window
        Me.TCoefFluencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoefFluencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCoefFluencia.Location = New System.Drawing.Point(77, 16)
        Me.TCoefFluencia.MaxLength = 0
        Me.TCoefFluencia.Name = "TCoefFluencia"
        Me.TCoefFluencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCoefFluencia.Size = New System.Drawing.Size(39, 20)
        Me.TCoefFluencia.TabIndex = 36
        Me.TCoefFluencia.Text = "2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(171, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Nsg/Nd"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Coef. fluencia"
        '
        'FrExc
        '
        Me.FrExc.BackColor = System.Drawing.SystemColors.Control
        Me.FrExc.Controls.Add(Me.ChExcMinY)
        Me.FrExc.Controls.Add(Me.ChExcMinZ)
        Me.FrExc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrExc.Location = New System.Drawing.Point(390, 154)
        Me.FrExc.Name = "FrExc"
        Me.FrExc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrExc.Size = New System.Drawing.Size(235, 75)
        Me.FrExc.TabIndex = 44
        Me.FrExc.TabStop = False
        Me.FrExc.Text = "Excentricidad mínima"
        '
        'ChExcMinY
        '
        Me.ChExcMinY.AutoSize = True
        Me.ChExcMinY.BackColor = System.Drawing.SystemColors.Control
        Me.ChExcMinY.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChExcMinY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChExcMinY.Location = New System.Drawing.Point(18, 23)
        Me.ChExcMinY.Name = "ChExcMinY"
        Me.ChExcMinY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChExcMinY.Size = New System.Drawing.Size(169, 17)
        Me.ChExcMinY.TabIndex = 33
        Me.ChExcMinY.Text = "Si My=0 no poner exc. mínima"
        Me.ChExcMinY.UseVisualStyleBackColor = False
        '
        'ChExcMinZ
        '
        Me.ChExcMinZ.AutoSize = True
        Me.ChExcMinZ.BackColor = System.Drawing.SystemColors.Control
        Me.ChExcMinZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChExcMinZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChExcMinZ.Location = New System.Drawing.Point(18, 45)
        Me.ChExcMinZ.Name = "ChExcMinZ"
        Me.ChExcMinZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChExcMinZ.Size = New System.Drawing.Size(169, 17)
        Me.ChExcMinZ.TabIndex = 32
        Me.ChExcMinZ.Text = "Si Mz=0 no poner exc. mínima"
        Me.ChExcMinZ.UseVisualStyleBackColor = False
        '
        'BResumen
        '
        Me.BResumen.BackColor = System.Drawing.SystemColors.Control
        Me.BResumen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BResumen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BResumen.Location = New System.Drawing.Point(305, 198)
        Me.BResumen.Name = "BResumen"
        Me.BResumen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BResumen.Size = New System.Drawing.Size(79, 30)
        Me.BResumen.TabIndex = 43
        Me.BResumen.Text = "4.- Resumen"
        Me.BResumen.UseVisualStyleBackColor = False
        '
        'BAsignarArmado
        '
        Me.BAsignarArmado.BackColor = System.Drawing.SystemColors.Control
        Me.BAsignarArmado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAsignarArmado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAsignarArmado.Location = New System.Drawing.Point(196, 198)
        Me.BAsignarArmado.Name = "BAsignarArmado"
        Me.BAsignarArmado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAsignarArmado.Size = New System.Drawing.Size(109, 30)
        Me.BAsignarArmado.TabIndex = 41
        Me.BAsignarArmado.Text = "3.- Calcular"
        Me.BAsignarArmado.UseVisualStyleBackColor = False
        '
        'BSegundoOrden
        '
        Me.BSegundoOrden.BackColor = System.Drawing.SystemColors.Control
        Me.BSegundoOrden.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSegundoOrden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSegundoOrden.Location = New System.Drawing.Point(86, 198)
        Me.BSegundoOrden.Name = "BSegundoOrden"
        Me.BSegundoOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSegundoOrden.Size = New System.Drawing.Size(110, 30)
        Me.BSegundoOrden.TabIndex = 40
        Me.BSegundoOrden.Text = "2.- Efecto 2º orden"
        Me.BSegundoOrden.UseVisualStyleBackColor = False
        '
        'BEsfuerzos
        '
        Me.BEsfuerzos.BackColor = System.Drawing.SystemColors.Control
        Me.BEsfuerzos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEsfuerzos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEsfuerzos.Location = New System.Drawing.Point(2, 198)
        Me.BEsfuerzos.Name = "BEsfuerzos"
        Me.BEsfuerzos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEsfuerzos.Size = New System.Drawing.Size(84, 30)
        Me.BEsfuerzos.TabIndex = 39
        Me.BEsfuerzos.Text = "1.- Esfuerzos"
        Me.BEsfuerzos.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(2, 259)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(905, 300)
        Me.LV.TabIndex = 38
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LInf
        '
        Me.LInf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInf.BackColor = System.Drawing.SystemColors.Control
        Me.LInf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LInf.Location = New System.Drawing.Point(2, 232)
        Me.LInf.Name = "LInf"
        Me.LInf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInf.Size = New System.Drawing.Size(659, 21)
        Me.LInf.TabIndex = 42
        '
        'FrAproximado
        '
        Me.FrAproximado.BackColor = System.Drawing.SystemColors.Control
        Me.FrAproximado.Controls.Add(Me.ChNoLimitarEsbelted)
        Me.FrAproximado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrAproximado.Location = New System.Drawing.Point(631, 178)
        Me.FrAproximado.Name = "FrAproximado"
        Me.FrAproximado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAproximado.Size = New System.Drawing.Size(153, 50)
        Me.FrAproximado.TabIndex = 46
        Me.FrAproximado.TabStop = False
        Me.FrAproximado.Text = "EHE 43.5. M. aproximado"
        '
        'ChNoLimitarEsbelted
        '
        Me.ChNoLimitarEsbelted.AutoSize = True
        Me.ChNoLimitarEsbelted.BackColor = System.Drawing.SystemColors.Control
        Me.ChNoLimitarEsbelted.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChNoLimitarEsbelted.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChNoLimitarEsbelted.Location = New System.Drawing.Point(7, 15)
        Me.ChNoLimitarEsbelted.Name = "ChNoLimitarEsbelted"
        Me.ChNoLimitarEsbelted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChNoLimitarEsbelted.Size = New System.Drawing.Size(142, 17)
        Me.ChNoLimitarEsbelted.TabIndex = 25
        Me.ChNoLimitarEsbelted.Text = "No limitar esbelted a 100"
        Me.ChNoLimitarEsbelted.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(76, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Axiles"
        Me.ToolTip1.SetToolTip(Me.Label5, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        '
        'TMatricialMayAxil
        '
        Me.TMatricialMayAxil.Location = New System.Drawing.Point(116, 14)
        Me.TMatricialMayAxil.Name = "TMatricialMayAxil"
        Me.TMatricialMayAxil.Size = New System.Drawing.Size(44, 20)
        Me.TMatricialMayAxil.TabIndex = 33
        Me.TMatricialMayAxil.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TMatricialMayAxil, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        '
        'TMatricialMayFlector
        '
        Me.TMatricialMayFlector.Location = New System.Drawing.Point(232, 14)
        Me.TMatricialMayFlector.Name = "TMatricialMayFlector"
        Me.TMatricialMayFlector.Size = New System.Drawing.Size(44, 20)
        Me.TMatricialMayFlector.TabIndex = 35
        Me.TMatricialMayFlector.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TMatricialMayFlector, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(176, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Flectores"
        Me.ToolTip1.SetToolTip(Me.Label6, "Coeficiente de mayoración voluntaria adicional, por voluntad del usuario, aplicad" &
        "o antes del segundo orden, sobre los resultados del cálculo matricial")
        '
        'pb1
        '
        Me.pb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(790, 230)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(117, 23)
        Me.pb1.TabIndex = 47
        Me.pb1.Visible = False
        '
        'GrCoefMayoracion
        '
        Me.GrCoefMayoracion.BackColor = System.Drawing.SystemColors.Control
        Me.GrCoefMayoracion.Controls.Add(Me.TMatricialMayFlector)
        Me.GrCoefMayoracion.Controls.Add(Me.Label6)
        Me.GrCoefMayoracion.Controls.Add(Me.TMatricialMayAxil)
        Me.GrCoefMayoracion.Controls.Add(Me.Label5)
        Me.GrCoefMayoracion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCoefMayoracion.Location = New System.Drawing.Point(2, 158)
        Me.GrCoefMayoracion.Name = "GrCoefMayoracion"
        Me.GrCoefMayoracion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrCoefMayoracion.Size = New System.Drawing.Size(382, 38)
        Me.GrCoefMayoracion.TabIndex = 49
        Me.GrCoefMayoracion.TabStop = False
        Me.GrCoefMayoracion.Text = "Coeficiente de mayoración adicional, en la recuperación de esfuerzos"
        '
        'FArmadoSoportes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 571)
        Me.Controls.Add(Me.FrGeneral)
        Me.Controls.Add(Me.GrCoefMayoracion)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.FrAproximado)
        Me.Controls.Add(Me.FrExc)
        Me.Controls.Add(Me.BResumen)
        Me.Controls.Add(Me.BAsignarArmado)
        Me.Controls.Add(Me.BSegundoOrden)
        Me.Controls.Add(Me.BEsfuerzos)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LInf)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.FrUds)
        Me.Controls.Add(Me.FrSegundoOrden)
        Me.Controls.Add(Me.FrLongitudes)
        Me.Controls.Add(Me.FrSel)
        Me.Controls.Add(Me.FrArmado)
        Me.Controls.Add(Me.FrMateriales)
        Me.Controls.Add(Me.LInfo)
        Me.Name = "FArmadoSoportes"
        Me.Text = "Comprobación y dimensionamiento de soportes"
        Me.FrSegundoOrden.ResumeLayout(False)
        Me.FrSegundoOrden.PerformLayout()
        Me.FrLongitudes.ResumeLayout(False)
        Me.FrLongitudes.PerformLayout()
        Me.FrSel.ResumeLayout(False)
        Me.FrSel.PerformLayout()
        Me.FrArmado.ResumeLayout(False)
        Me.FrMateriales.ResumeLayout(False)
        Me.FrMateriales.PerformLayout()
        Me.FrUds.ResumeLayout(False)
        Me.FrUds.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.FrGeneral.ResumeLayout(False)
        Me.FrGeneral.PerformLayout()
        Me.FrExc.ResumeLayout(False)
        Me.FrExc.PerformLayout()
        Me.FrAproximado.ResumeLayout(False)
        Me.FrAproximado.PerformLayout()
        Me.GrCoefMayoracion.ResumeLayout(False)
        Me.GrCoefMayoracion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
