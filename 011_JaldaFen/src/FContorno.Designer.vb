Partial Class FContorno
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FContorno))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Excel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_ContornoNombre = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Material = New System.Windows.Forms.ToolStripLabel()
        Me.CoMaterial = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_MaterialDescontar = New System.Windows.Forms.ToolStripLabel()
        Me.CoMaterialDescontar = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSM_ImportarContorno = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CentrarSeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_VerNumeroVertice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChContornoVerPropiedades = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerEjesSeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerEjesContornoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.PanelPropiedades = New System.Windows.Forms.Panel()
        Me.GrContornoPropiedades = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LContornoSv = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LContornoSu = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LUdSv = New System.Windows.Forms.Label()
        Me.LUdSu = New System.Windows.Forms.Label()
        Me.ChReducidas = New System.Windows.Forms.CheckBox()
        Me.CoTipoCalculo = New System.Windows.Forms.ComboBox()
        Me.CoAccionesTipo = New System.Windows.Forms.ComboBox()
        Me.LCanto = New System.Windows.Forms.Label()
        Me.LAncho = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LContornoYg = New System.Windows.Forms.Label()
        Me.LContornoXg = New System.Windows.Forms.Label()
        Me.LContornoIy = New System.Windows.Forms.Label()
        Me.LLIy = New System.Windows.Forms.Label()
        Me.LContornoIx = New System.Windows.Forms.Label()
        Me.LLYg = New System.Windows.Forms.Label()
        Me.LLIx = New System.Windows.Forms.Label()
        Me.LContornoAx = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LLXg = New System.Windows.Forms.Label()
        Me.LUdA = New System.Windows.Forms.Label()
        Me.LUdCanto = New System.Windows.Forms.Label()
        Me.LUdAncho = New System.Windows.Forms.Label()
        Me.LUdvg = New System.Windows.Forms.Label()
        Me.LUdug = New System.Windows.Forms.Label()
        Me.LUdIug = New System.Windows.Forms.Label()
        Me.LUdIvg = New System.Windows.Forms.Label()
        Me.TabInvisible = New System.Windows.Forms.TabControl()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabVariables = New System.Windows.Forms.TabPage()
        Me.GrPosicionOrigen = New System.Windows.Forms.GroupBox()
        Me.ChCentrado = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TIncremento_v = New System.Windows.Forms.TextBox()
        Me.TIncremento_u = New System.Windows.Forms.TextBox()
        Me.LIncremento_v = New System.Windows.Forms.Label()
        Me.LIncremento_u = New System.Windows.Forms.Label()
        Me.GrVariables = New System.Windows.Forms.GroupBox()
        Me.LUd1 = New System.Windows.Forms.Label()
        Me.TD5 = New System.Windows.Forms.TextBox()
        Me.LD5 = New System.Windows.Forms.Label()
        Me.TD4 = New System.Windows.Forms.TextBox()
        Me.LD4 = New System.Windows.Forms.Label()
        Me.TD3 = New System.Windows.Forms.TextBox()
        Me.LD3 = New System.Windows.Forms.Label()
        Me.TD2 = New System.Windows.Forms.TextBox()
        Me.LD2 = New System.Windows.Forms.Label()
        Me.TD1 = New System.Windows.Forms.TextBox()
        Me.LD1 = New System.Windows.Forms.Label()
        Me.TD0 = New System.Windows.Forms.TextBox()
        Me.LD0 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GrTipos = New System.Windows.Forms.GroupBox()
        Me.BT_18 = New System.Windows.Forms.RadioButton()
        Me.BT_17 = New System.Windows.Forms.RadioButton()
        Me.BT_16 = New System.Windows.Forms.RadioButton()
        Me.BT_15 = New System.Windows.Forms.RadioButton()
        Me.BT_14 = New System.Windows.Forms.RadioButton()
        Me.BT_13 = New System.Windows.Forms.RadioButton()
        Me.BT_12 = New System.Windows.Forms.RadioButton()
        Me.BT_11 = New System.Windows.Forms.RadioButton()
        Me.BT_10 = New System.Windows.Forms.RadioButton()
        Me.BT_9 = New System.Windows.Forms.RadioButton()
        Me.BT_8 = New System.Windows.Forms.RadioButton()
        Me.BT_7 = New System.Windows.Forms.RadioButton()
        Me.BT_6 = New System.Windows.Forms.RadioButton()
        Me.BT_5 = New System.Windows.Forms.RadioButton()
        Me.BT_4 = New System.Windows.Forms.RadioButton()
        Me.BT_3 = New System.Windows.Forms.RadioButton()
        Me.BT_2 = New System.Windows.Forms.RadioButton()
        Me.BT_1 = New System.Windows.Forms.RadioButton()
        Me.TabCoordenadas = New System.Windows.Forms.TabPage()
        Me.DataGr = New TelreVia.StrGrid()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.LTipoCoordenadas = New System.Windows.Forms.ToolStripLabel()
        Me.CoTipoContorno = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_CoordenadasInfo = New System.Windows.Forms.ToolStripButton()
        Me.TabArmadura = New System.Windows.Forms.TabPage()
        Me.TabCArmado = New System.Windows.Forms.TabControl()
        Me.TabArmadoPerimetral = New System.Windows.Forms.TabPage()
        Me.GrArmaduraPerimetral = New System.Windows.Forms.GroupBox()
        Me.StrGrLados = New TelreVia.StrGrid()
        Me.CoDiametro = New System.Windows.Forms.ComboBox()
        Me.TRecubrimiento = New System.Windows.Forms.TextBox()
        Me.l_m_28 = New System.Windows.Forms.Label()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.l_m_24 = New System.Windows.Forms.Label()
        Me.l_m_23 = New System.Windows.Forms.Label()
        Me.p_rec = New System.Windows.Forms.Label()
        Me.ChArmaduraPerimetral = New System.Windows.Forms.CheckBox()
        Me.TabArmadoCoordenadas = New System.Windows.Forms.TabPage()
        Me.GrArmaduraPorCoordenadas = New System.Windows.Forms.GroupBox()
        Me.StrGr = New TelreVia.StrGrid()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.ChArmaduraPorCoordenadas = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CoSigno = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_I = New System.Windows.Forms.Label()
        Me.PContorno = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelPropiedades.SuspendLayout()
        Me.GrContornoPropiedades.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabVariables.SuspendLayout()
        Me.GrPosicionOrigen.SuspendLayout()
        Me.GrVariables.SuspendLayout()
        Me.GrTipos.SuspendLayout()
        Me.TabCoordenadas.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabArmadura.SuspendLayout()
        Me.TabCArmado.SuspendLayout()
        Me.TabArmadoPerimetral.SuspendLayout()
        Me.GrArmaduraPerimetral.SuspendLayout()
        Me.TabArmadoCoordenadas.SuspendLayout()
        Me.GrArmaduraPorCoordenadas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Excel, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.TST_ContornoNombre, Me.ToolStripSeparator3, Me.TSL_Material, Me.CoMaterial, Me.TSL_MaterialDescontar, Me.CoMaterialDescontar, Me.ToolStripSeparator1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator2, Me.TSB_Cancelar, Me.TSB_Aceptar})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Excel
        '
        Me.TSB_Excel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Excel.Image = My.Resources.Resources.GRID
        resources.ApplyResources(Me.TSB_Excel, "TSB_Excel")
        Me.TSB_Excel.Name = "TSB_Excel"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'TST_ContornoNombre
        '
        Me.TST_ContornoNombre.Name = "TST_ContornoNombre"
        resources.ApplyResources(Me.TST_ContornoNombre, "TST_ContornoNombre")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'TSL_Material
        '
        Me.TSL_Material.Name = "TSL_Material"
        resources.ApplyResources(Me.TSL_Material, "TSL_Material")
        '
        'CoMaterial
        '
        Me.CoMaterial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMaterial.Name = "CoMaterial"
        resources.ApplyResources(Me.CoMaterial, "CoMaterial")
        '
        'TSL_MaterialDescontar
        '
        Me.TSL_MaterialDescontar.Name = "TSL_MaterialDescontar"
        resources.ApplyResources(Me.TSL_MaterialDescontar, "TSL_MaterialDescontar")
        '
        'CoMaterialDescontar
        '
        Me.CoMaterialDescontar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMaterialDescontar.Name = "CoMaterialDescontar"
        resources.ApplyResources(Me.CoMaterialDescontar, "CoMaterialDescontar")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_ImportarContorno, Me.ToolStripSeparator4, Me.CentrarSeccionMenuItem, Me.TSM_VerNumeroVertice, Me.ChContornoVerPropiedades, Me.VerEjesSeccionMenuItem, Me.VerEjesContornoMenuItem})
        resources.ApplyResources(Me.ToolStripDropDownButton1, "ToolStripDropDownButton1")
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'TSM_ImportarContorno
        '
        Me.TSM_ImportarContorno.Name = "TSM_ImportarContorno"
        resources.ApplyResources(Me.TSM_ImportarContorno, "TSM_ImportarContorno")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'CentrarSeccionMenuItem
        '
        Me.CentrarSeccionMenuItem.Checked = True
        Me.CentrarSeccionMenuItem.CheckOnClick = True
        Me.CentrarSeccionMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CentrarSeccionMenuItem.Name = "CentrarSeccionMenuItem"
        resources.ApplyResources(Me.CentrarSeccionMenuItem, "CentrarSeccionMenuItem")
        '
        'TSM_VerNumeroVertice
        '
        Me.TSM_VerNumeroVertice.Checked = True
        Me.TSM_VerNumeroVertice.CheckOnClick = True
        Me.TSM_VerNumeroVertice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSM_VerNumeroVertice.Name = "TSM_VerNumeroVertice"
        resources.ApplyResources(Me.TSM_VerNumeroVertice, "TSM_VerNumeroVertice")
        '
        'ChContornoVerPropiedades
        '
        Me.ChContornoVerPropiedades.Checked = True
        Me.ChContornoVerPropiedades.CheckOnClick = True
        Me.ChContornoVerPropiedades.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChContornoVerPropiedades.Name = "ChContornoVerPropiedades"
        resources.ApplyResources(Me.ChContornoVerPropiedades, "ChContornoVerPropiedades")
        '
        'VerEjesSeccionMenuItem
        '
        Me.VerEjesSeccionMenuItem.CheckOnClick = True
        Me.VerEjesSeccionMenuItem.Name = "VerEjesSeccionMenuItem"
        resources.ApplyResources(Me.VerEjesSeccionMenuItem, "VerEjesSeccionMenuItem")
        '
        'VerEjesContornoMenuItem
        '
        Me.VerEjesContornoMenuItem.Checked = True
        Me.VerEjesContornoMenuItem.CheckOnClick = True
        Me.VerEjesContornoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerEjesContornoMenuItem.Name = "VerEjesContornoMenuItem"
        resources.ApplyResources(Me.VerEjesContornoMenuItem, "VerEjesContornoMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        resources.ApplyResources(Me.TSB_Cancelar, "TSB_Cancelar")
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        resources.ApplyResources(Me.TSB_Aceptar, "TSB_Aceptar")
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        '
        'PanelPropiedades
        '
        Me.PanelPropiedades.Controls.Add(Me.GrContornoPropiedades)
        resources.ApplyResources(Me.PanelPropiedades, "PanelPropiedades")
        Me.PanelPropiedades.Name = "PanelPropiedades"
        '
        'GrContornoPropiedades
        '
        resources.ApplyResources(Me.GrContornoPropiedades, "GrContornoPropiedades")
        Me.GrContornoPropiedades.Controls.Add(Me.Label8)
        Me.GrContornoPropiedades.Controls.Add(Me.Label6)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoSv)
        Me.GrContornoPropiedades.Controls.Add(Me.Label7)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoSu)
        Me.GrContornoPropiedades.Controls.Add(Me.Label9)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdSv)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdSu)
        Me.GrContornoPropiedades.Controls.Add(Me.ChReducidas)
        Me.GrContornoPropiedades.Controls.Add(Me.CoTipoCalculo)
        Me.GrContornoPropiedades.Controls.Add(Me.CoAccionesTipo)
        Me.GrContornoPropiedades.Controls.Add(Me.LCanto)
        Me.GrContornoPropiedades.Controls.Add(Me.LAncho)
        Me.GrContornoPropiedades.Controls.Add(Me.Label3)
        Me.GrContornoPropiedades.Controls.Add(Me.Label5)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoYg)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoXg)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoIy)
        Me.GrContornoPropiedades.Controls.Add(Me.LLIy)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoIx)
        Me.GrContornoPropiedades.Controls.Add(Me.LLYg)
        Me.GrContornoPropiedades.Controls.Add(Me.LLIx)
        Me.GrContornoPropiedades.Controls.Add(Me.LContornoAx)
        Me.GrContornoPropiedades.Controls.Add(Me.Label4)
        Me.GrContornoPropiedades.Controls.Add(Me.LLXg)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdA)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdCanto)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdAncho)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdvg)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdug)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdIug)
        Me.GrContornoPropiedades.Controls.Add(Me.LUdIvg)
        Me.GrContornoPropiedades.Name = "GrContornoPropiedades"
        Me.GrContornoPropiedades.TabStop = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'LContornoSv
        '
        Me.LContornoSv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoSv.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoSv, "LContornoSv")
        Me.LContornoSv.Name = "LContornoSv"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'LContornoSu
        '
        Me.LContornoSu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoSu.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoSu, "LContornoSu")
        Me.LContornoSu.Name = "LContornoSu"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'LUdSv
        '
        resources.ApplyResources(Me.LUdSv, "LUdSv")
        Me.LUdSv.BackColor = System.Drawing.Color.Transparent
        Me.LUdSv.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdSv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdSv.Name = "LUdSv"
        '
        'LUdSu
        '
        resources.ApplyResources(Me.LUdSu, "LUdSu")
        Me.LUdSu.BackColor = System.Drawing.Color.Transparent
        Me.LUdSu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdSu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdSu.Name = "LUdSu"
        '
        'ChReducidas
        '
        resources.ApplyResources(Me.ChReducidas, "ChReducidas")
        Me.ChReducidas.Checked = True
        Me.ChReducidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChReducidas.Name = "ChReducidas"
        Me.ChReducidas.UseVisualStyleBackColor = True
        '
        'CoTipoCalculo
        '
        Me.CoTipoCalculo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoCalculo.FormattingEnabled = True
        resources.ApplyResources(Me.CoTipoCalculo, "CoTipoCalculo")
        Me.CoTipoCalculo.Name = "CoTipoCalculo"
        '
        'CoAccionesTipo
        '
        Me.CoAccionesTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAccionesTipo.FormattingEnabled = True
        resources.ApplyResources(Me.CoAccionesTipo, "CoAccionesTipo")
        Me.CoAccionesTipo.Name = "CoAccionesTipo"
        '
        'LCanto
        '
        Me.LCanto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCanto.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LCanto, "LCanto")
        Me.LCanto.Name = "LCanto"
        '
        'LAncho
        '
        Me.LAncho.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAncho.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LAncho, "LAncho")
        Me.LAncho.Name = "LAncho"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'LContornoYg
        '
        Me.LContornoYg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoYg.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoYg, "LContornoYg")
        Me.LContornoYg.Name = "LContornoYg"
        '
        'LContornoXg
        '
        Me.LContornoXg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoXg.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoXg, "LContornoXg")
        Me.LContornoXg.Name = "LContornoXg"
        '
        'LContornoIy
        '
        Me.LContornoIy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoIy.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoIy, "LContornoIy")
        Me.LContornoIy.Name = "LContornoIy"
        '
        'LLIy
        '
        resources.ApplyResources(Me.LLIy, "LLIy")
        Me.LLIy.BackColor = System.Drawing.Color.Transparent
        Me.LLIy.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLIy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLIy.Name = "LLIy"
        '
        'LContornoIx
        '
        Me.LContornoIx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoIx.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoIx, "LContornoIx")
        Me.LContornoIx.Name = "LContornoIx"
        '
        'LLYg
        '
        resources.ApplyResources(Me.LLYg, "LLYg")
        Me.LLYg.BackColor = System.Drawing.Color.Transparent
        Me.LLYg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLYg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLYg.Name = "LLYg"
        '
        'LLIx
        '
        resources.ApplyResources(Me.LLIx, "LLIx")
        Me.LLIx.BackColor = System.Drawing.Color.Transparent
        Me.LLIx.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLIx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLIx.Name = "LLIx"
        '
        'LContornoAx
        '
        Me.LContornoAx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContornoAx.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LContornoAx, "LContornoAx")
        Me.LContornoAx.Name = "LContornoAx"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'LLXg
        '
        resources.ApplyResources(Me.LLXg, "LLXg")
        Me.LLXg.BackColor = System.Drawing.Color.Transparent
        Me.LLXg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLXg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLXg.Name = "LLXg"
        '
        'LUdA
        '
        resources.ApplyResources(Me.LUdA, "LUdA")
        Me.LUdA.BackColor = System.Drawing.Color.Transparent
        Me.LUdA.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdA.Name = "LUdA"
        '
        'LUdCanto
        '
        resources.ApplyResources(Me.LUdCanto, "LUdCanto")
        Me.LUdCanto.BackColor = System.Drawing.Color.Transparent
        Me.LUdCanto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdCanto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdCanto.Name = "LUdCanto"
        '
        'LUdAncho
        '
        resources.ApplyResources(Me.LUdAncho, "LUdAncho")
        Me.LUdAncho.BackColor = System.Drawing.Color.Transparent
        Me.LUdAncho.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdAncho.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdAncho.Name = "LUdAncho"
        '
        'LUdvg
        '
        resources.ApplyResources(Me.LUdvg, "LUdvg")
        Me.LUdvg.BackColor = System.Drawing.Color.Transparent
        Me.LUdvg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdvg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdvg.Name = "LUdvg"
        '
        'LUdug
        '
        resources.ApplyResources(Me.LUdug, "LUdug")
        Me.LUdug.BackColor = System.Drawing.Color.Transparent
        Me.LUdug.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdug.Name = "LUdug"
        '
        'LUdIug
        '
        resources.ApplyResources(Me.LUdIug, "LUdIug")
        Me.LUdIug.BackColor = System.Drawing.Color.Transparent
        Me.LUdIug.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdIug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdIug.Name = "LUdIug"
        '
        'LUdIvg
        '
        resources.ApplyResources(Me.LUdIvg, "LUdIvg")
        Me.LUdIvg.BackColor = System.Drawing.Color.Transparent
        Me.LUdIvg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdIvg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdIvg.Name = "LUdIvg"
        '
        'TabInvisible
        '
        resources.ApplyResources(Me.TabInvisible, "TabInvisible")
        Me.TabInvisible.Name = "TabInvisible"
        Me.TabInvisible.SelectedIndex = 0
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabVariables)
        Me.TabControl1.Controls.Add(Me.TabCoordenadas)
        Me.TabControl1.Controls.Add(Me.TabArmadura)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabVariables
        '
        Me.TabVariables.Controls.Add(Me.GrPosicionOrigen)
        Me.TabVariables.Controls.Add(Me.GrVariables)
        Me.TabVariables.Controls.Add(Me.LInfo)
        Me.TabVariables.Controls.Add(Me.GrTipos)
        resources.ApplyResources(Me.TabVariables, "TabVariables")
        Me.TabVariables.Name = "TabVariables"
        Me.TabVariables.UseVisualStyleBackColor = True
        '
        'GrPosicionOrigen
        '
        Me.GrPosicionOrigen.Controls.Add(Me.ChCentrado)
        Me.GrPosicionOrigen.Controls.Add(Me.Label1)
        Me.GrPosicionOrigen.Controls.Add(Me.TIncremento_v)
        Me.GrPosicionOrigen.Controls.Add(Me.TIncremento_u)
        Me.GrPosicionOrigen.Controls.Add(Me.LIncremento_v)
        Me.GrPosicionOrigen.Controls.Add(Me.LIncremento_u)
        resources.ApplyResources(Me.GrPosicionOrigen, "GrPosicionOrigen")
        Me.GrPosicionOrigen.Name = "GrPosicionOrigen"
        Me.GrPosicionOrigen.TabStop = False
        '
        'ChCentrado
        '
        resources.ApplyResources(Me.ChCentrado, "ChCentrado")
        Me.ChCentrado.Name = "ChCentrado"
        Me.ChCentrado.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TIncremento_v
        '
        Me.TIncremento_v.AcceptsReturn = True
        Me.TIncremento_v.BackColor = System.Drawing.SystemColors.Window
        Me.TIncremento_v.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncremento_v.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TIncremento_v, "TIncremento_v")
        Me.TIncremento_v.Name = "TIncremento_v"
        '
        'TIncremento_u
        '
        Me.TIncremento_u.AcceptsReturn = True
        Me.TIncremento_u.BackColor = System.Drawing.SystemColors.Window
        Me.TIncremento_u.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncremento_u.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TIncremento_u, "TIncremento_u")
        Me.TIncremento_u.Name = "TIncremento_u"
        '
        'LIncremento_v
        '
        resources.ApplyResources(Me.LIncremento_v, "LIncremento_v")
        Me.LIncremento_v.BackColor = System.Drawing.Color.Transparent
        Me.LIncremento_v.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIncremento_v.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIncremento_v.Name = "LIncremento_v"
        '
        'LIncremento_u
        '
        resources.ApplyResources(Me.LIncremento_u, "LIncremento_u")
        Me.LIncremento_u.BackColor = System.Drawing.Color.Transparent
        Me.LIncremento_u.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIncremento_u.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIncremento_u.Name = "LIncremento_u"
        '
        'GrVariables
        '
        Me.GrVariables.Controls.Add(Me.LUd1)
        Me.GrVariables.Controls.Add(Me.TD5)
        Me.GrVariables.Controls.Add(Me.LD5)
        Me.GrVariables.Controls.Add(Me.TD4)
        Me.GrVariables.Controls.Add(Me.LD4)
        Me.GrVariables.Controls.Add(Me.TD3)
        Me.GrVariables.Controls.Add(Me.LD3)
        Me.GrVariables.Controls.Add(Me.TD2)
        Me.GrVariables.Controls.Add(Me.LD2)
        Me.GrVariables.Controls.Add(Me.TD1)
        Me.GrVariables.Controls.Add(Me.LD1)
        Me.GrVariables.Controls.Add(Me.TD0)
        Me.GrVariables.Controls.Add(Me.LD0)
        resources.ApplyResources(Me.GrVariables, "GrVariables")
        Me.GrVariables.Name = "GrVariables"
        Me.GrVariables.TabStop = False
        '
        'LUd1
        '
        resources.ApplyResources(Me.LUd1, "LUd1")
        Me.LUd1.BackColor = System.Drawing.Color.Transparent
        Me.LUd1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUd1.Name = "LUd1"
        '
        'TD5
        '
        Me.TD5.AcceptsReturn = True
        Me.TD5.BackColor = System.Drawing.SystemColors.Window
        Me.TD5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD5.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD5, "TD5")
        Me.TD5.Name = "TD5"
        '
        'LD5
        '
        resources.ApplyResources(Me.LD5, "LD5")
        Me.LD5.BackColor = System.Drawing.Color.Transparent
        Me.LD5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD5.Name = "LD5"
        '
        'TD4
        '
        Me.TD4.AcceptsReturn = True
        Me.TD4.BackColor = System.Drawing.SystemColors.Window
        Me.TD4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD4.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD4, "TD4")
        Me.TD4.Name = "TD4"
        '
        'LD4
        '
        resources.ApplyResources(Me.LD4, "LD4")
        Me.LD4.BackColor = System.Drawing.Color.Transparent
        Me.LD4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD4.Name = "LD4"
        '
        'TD3
        '
        Me.TD3.AcceptsReturn = True
        Me.TD3.BackColor = System.Drawing.SystemColors.Window
        Me.TD3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD3.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD3, "TD3")
        Me.TD3.Name = "TD3"
        '
        'LD3
        '
        resources.ApplyResources(Me.LD3, "LD3")
        Me.LD3.BackColor = System.Drawing.Color.Transparent
        Me.LD3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD3.Name = "LD3"
        '
        'TD2
        '
        Me.TD2.AcceptsReturn = True
        Me.TD2.BackColor = System.Drawing.SystemColors.Window
        Me.TD2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD2.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD2, "TD2")
        Me.TD2.Name = "TD2"
        '
        'LD2
        '
        resources.ApplyResources(Me.LD2, "LD2")
        Me.LD2.BackColor = System.Drawing.Color.Transparent
        Me.LD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD2.Name = "LD2"
        '
        'TD1
        '
        Me.TD1.AcceptsReturn = True
        Me.TD1.BackColor = System.Drawing.SystemColors.Window
        Me.TD1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD1.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD1, "TD1")
        Me.TD1.Name = "TD1"
        '
        'LD1
        '
        resources.ApplyResources(Me.LD1, "LD1")
        Me.LD1.BackColor = System.Drawing.Color.Transparent
        Me.LD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD1.Name = "LD1"
        '
        'TD0
        '
        Me.TD0.AcceptsReturn = True
        Me.TD0.BackColor = System.Drawing.SystemColors.Window
        Me.TD0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TD0.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TD0, "TD0")
        Me.TD0.Name = "TD0"
        '
        'LD0
        '
        resources.ApplyResources(Me.LD0, "LD0")
        Me.LD0.BackColor = System.Drawing.Color.Transparent
        Me.LD0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LD0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LD0.Name = "LD0"
        '
        'LInfo
        '
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.ForeColor = System.Drawing.Color.Green
        resources.ApplyResources(Me.LInfo, "LInfo")
        Me.LInfo.Name = "LInfo"
        '
        'GrTipos
        '
        Me.GrTipos.Controls.Add(Me.BT_18)
        Me.GrTipos.Controls.Add(Me.BT_17)
        Me.GrTipos.Controls.Add(Me.BT_16)
        Me.GrTipos.Controls.Add(Me.BT_15)
        Me.GrTipos.Controls.Add(Me.BT_14)
        Me.GrTipos.Controls.Add(Me.BT_13)
        Me.GrTipos.Controls.Add(Me.BT_12)
        Me.GrTipos.Controls.Add(Me.BT_11)
        Me.GrTipos.Controls.Add(Me.BT_10)
        Me.GrTipos.Controls.Add(Me.BT_9)
        Me.GrTipos.Controls.Add(Me.BT_8)
        Me.GrTipos.Controls.Add(Me.BT_7)
        Me.GrTipos.Controls.Add(Me.BT_6)
        Me.GrTipos.Controls.Add(Me.BT_5)
        Me.GrTipos.Controls.Add(Me.BT_4)
        Me.GrTipos.Controls.Add(Me.BT_3)
        Me.GrTipos.Controls.Add(Me.BT_2)
        Me.GrTipos.Controls.Add(Me.BT_1)
        resources.ApplyResources(Me.GrTipos, "GrTipos")
        Me.GrTipos.Name = "GrTipos"
        Me.GrTipos.TabStop = False
        '
        'BT_18
        '
        resources.ApplyResources(Me.BT_18, "BT_18")
        Me.BT_18.BackColor = System.Drawing.Color.White
        Me.BT_18.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_18.Image = My.Resources.Resources.Seccion_Barra
        Me.BT_18.Name = "BT_18"
        Me.BT_18.UseVisualStyleBackColor = False
        '
        'BT_17
        '
        resources.ApplyResources(Me.BT_17, "BT_17")
        Me.BT_17.BackColor = System.Drawing.Color.White
        Me.BT_17.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_17.Image = My.Resources.Resources.Seccion_redondos
        Me.BT_17.Name = "BT_17"
        Me.BT_17.UseVisualStyleBackColor = False
        '
        'BT_16
        '
        resources.ApplyResources(Me.BT_16, "BT_16")
        Me.BT_16.BackColor = System.Drawing.Color.White
        Me.BT_16.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_16.Image = My.Resources.Resources.Seccion_general
        Me.BT_16.Name = "BT_16"
        Me.BT_16.UseVisualStyleBackColor = False
        '
        'BT_15
        '
        resources.ApplyResources(Me.BT_15, "BT_15")
        Me.BT_15.BackColor = System.Drawing.Color.White
        Me.BT_15.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_15.Image = My.Resources.Resources.Seccion_circular
        Me.BT_15.Name = "BT_15"
        Me.BT_15.UseVisualStyleBackColor = False
        '
        'BT_14
        '
        resources.ApplyResources(Me.BT_14, "BT_14")
        Me.BT_14.BackColor = System.Drawing.Color.White
        Me.BT_14.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_14.Image = My.Resources.Resources.Seccion_rectangular
        Me.BT_14.Name = "BT_14"
        Me.BT_14.UseVisualStyleBackColor = False
        '
        'BT_13
        '
        resources.ApplyResources(Me.BT_13, "BT_13")
        Me.BT_13.BackColor = System.Drawing.Color.White
        Me.BT_13.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_13.Image = My.Resources.Resources.Seccion_tuberia_circular
        Me.BT_13.Name = "BT_13"
        Me.BT_13.UseVisualStyleBackColor = False
        '
        'BT_12
        '
        resources.ApplyResources(Me.BT_12, "BT_12")
        Me.BT_12.BackColor = System.Drawing.Color.White
        Me.BT_12.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_12.Image = My.Resources.Resources.Seccion_cajon_rectangular
        Me.BT_12.Name = "BT_12"
        Me.BT_12.UseVisualStyleBackColor = False
        '
        'BT_11
        '
        resources.ApplyResources(Me.BT_11, "BT_11")
        Me.BT_11.BackColor = System.Drawing.Color.White
        Me.BT_11.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_11.Image = My.Resources.Resources.Seccion_L_doble_invertida
        Me.BT_11.Name = "BT_11"
        Me.BT_11.UseVisualStyleBackColor = False
        '
        'BT_10
        '
        resources.ApplyResources(Me.BT_10, "BT_10")
        Me.BT_10.BackColor = System.Drawing.Color.White
        Me.BT_10.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_10.Image = My.Resources.Resources.Seccion_L_invertida
        Me.BT_10.Name = "BT_10"
        Me.BT_10.UseVisualStyleBackColor = False
        '
        'BT_9
        '
        resources.ApplyResources(Me.BT_9, "BT_9")
        Me.BT_9.BackColor = System.Drawing.Color.White
        Me.BT_9.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_9.Image = My.Resources.Resources.Seccion_L_doble
        Me.BT_9.Name = "BT_9"
        Me.BT_9.UseVisualStyleBackColor = False
        '
        'BT_8
        '
        resources.ApplyResources(Me.BT_8, "BT_8")
        Me.BT_8.BackColor = System.Drawing.Color.White
        Me.BT_8.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_8.Image = My.Resources.Resources.Seccion_L
        Me.BT_8.Name = "BT_8"
        Me.BT_8.UseVisualStyleBackColor = False
        '
        'BT_7
        '
        resources.ApplyResources(Me.BT_7, "BT_7")
        Me.BT_7.BackColor = System.Drawing.Color.White
        Me.BT_7.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_7.Image = My.Resources.Resources.Seccion_U_invertida
        Me.BT_7.Name = "BT_7"
        Me.BT_7.UseVisualStyleBackColor = False
        '
        'BT_6
        '
        resources.ApplyResources(Me.BT_6, "BT_6")
        Me.BT_6.BackColor = System.Drawing.Color.White
        Me.BT_6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_6.Image = My.Resources.Resources.Seccion_U
        Me.BT_6.Name = "BT_6"
        Me.BT_6.UseVisualStyleBackColor = False
        '
        'BT_5
        '
        resources.ApplyResources(Me.BT_5, "BT_5")
        Me.BT_5.BackColor = System.Drawing.Color.White
        Me.BT_5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_5.Image = My.Resources.Resources.Seccion_C_doble
        Me.BT_5.Name = "BT_5"
        Me.BT_5.UseVisualStyleBackColor = False
        '
        'BT_4
        '
        resources.ApplyResources(Me.BT_4, "BT_4")
        Me.BT_4.BackColor = System.Drawing.Color.White
        Me.BT_4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_4.Image = My.Resources.Resources.Seccion_C
        Me.BT_4.Name = "BT_4"
        Me.BT_4.UseVisualStyleBackColor = False
        '
        'BT_3
        '
        resources.ApplyResources(Me.BT_3, "BT_3")
        Me.BT_3.BackColor = System.Drawing.Color.White
        Me.BT_3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_3.Image = My.Resources.Resources.Seccion_T_invertida
        Me.BT_3.Name = "BT_3"
        Me.BT_3.UseVisualStyleBackColor = False
        '
        'BT_2
        '
        resources.ApplyResources(Me.BT_2, "BT_2")
        Me.BT_2.BackColor = System.Drawing.Color.White
        Me.BT_2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_2.Image = My.Resources.Resources.Seccion_T
        Me.BT_2.Name = "BT_2"
        Me.BT_2.UseVisualStyleBackColor = False
        '
        'BT_1
        '
        resources.ApplyResources(Me.BT_1, "BT_1")
        Me.BT_1.BackColor = System.Drawing.Color.White
        Me.BT_1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BT_1.Image = My.Resources.Resources.Seccion_I
        Me.BT_1.Name = "BT_1"
        Me.BT_1.UseVisualStyleBackColor = False
        '
        'TabCoordenadas
        '
        Me.TabCoordenadas.Controls.Add(Me.DataGr)
        Me.TabCoordenadas.Controls.Add(Me.ToolStrip2)
        resources.ApplyResources(Me.TabCoordenadas, "TabCoordenadas")
        Me.TabCoordenadas.Name = "TabCoordenadas"
        Me.TabCoordenadas.UseVisualStyleBackColor = True
        '
        'DataGr
        '
        Me.DataGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        resources.ApplyResources(Me.DataGr, "DataGr")
        Me.DataGr.MostrarPanelInferior = False
        Me.DataGr.MostrarPanelSuperior = False
        Me.DataGr.Name = "DataGr"
        Me.DataGr.PieActualizacionAutomatica = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LTipoCoordenadas, Me.CoTipoContorno, Me.TSB_CoordenadasInfo})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'LTipoCoordenadas
        '
        Me.LTipoCoordenadas.Name = "LTipoCoordenadas"
        resources.ApplyResources(Me.LTipoCoordenadas, "LTipoCoordenadas")
        '
        'CoTipoContorno
        '
        Me.CoTipoContorno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoContorno.Name = "CoTipoContorno"
        resources.ApplyResources(Me.CoTipoContorno, "CoTipoContorno")
        '
        'TSB_CoordenadasInfo
        '
        Me.TSB_CoordenadasInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CoordenadasInfo.Image = My.Resources.Resources.Help
        resources.ApplyResources(Me.TSB_CoordenadasInfo, "TSB_CoordenadasInfo")
        Me.TSB_CoordenadasInfo.Name = "TSB_CoordenadasInfo"
        '
        'TabArmadura
        '
        Me.TabArmadura.Controls.Add(Me.TabCArmado)
        resources.ApplyResources(Me.TabArmadura, "TabArmadura")
        Me.TabArmadura.Name = "TabArmadura"
        Me.TabArmadura.UseVisualStyleBackColor = True
        '
        'TabCArmado
        '
        Me.TabCArmado.Controls.Add(Me.TabArmadoPerimetral)
        Me.TabCArmado.Controls.Add(Me.TabArmadoCoordenadas)
        resources.ApplyResources(Me.TabCArmado, "TabCArmado")
        Me.TabCArmado.Name = "TabCArmado"
        Me.TabCArmado.SelectedIndex = 0
        '
        'TabArmadoPerimetral
        '
        Me.TabArmadoPerimetral.Controls.Add(Me.GrArmaduraPerimetral)
        Me.TabArmadoPerimetral.Controls.Add(Me.ChArmaduraPerimetral)
        resources.ApplyResources(Me.TabArmadoPerimetral, "TabArmadoPerimetral")
        Me.TabArmadoPerimetral.Name = "TabArmadoPerimetral"
        Me.TabArmadoPerimetral.UseVisualStyleBackColor = True
        '
        'GrArmaduraPerimetral
        '
        resources.ApplyResources(Me.GrArmaduraPerimetral, "GrArmaduraPerimetral")
        Me.GrArmaduraPerimetral.BackColor = System.Drawing.Color.Transparent
        Me.GrArmaduraPerimetral.Controls.Add(Me.StrGrLados)
        Me.GrArmaduraPerimetral.Controls.Add(Me.CoDiametro)
        Me.GrArmaduraPerimetral.Controls.Add(Me.TRecubrimiento)
        Me.GrArmaduraPerimetral.Controls.Add(Me.l_m_28)
        Me.GrArmaduraPerimetral.Controls.Add(Me.l_m_27)
        Me.GrArmaduraPerimetral.Controls.Add(Me.l_m_24)
        Me.GrArmaduraPerimetral.Controls.Add(Me.l_m_23)
        Me.GrArmaduraPerimetral.Controls.Add(Me.p_rec)
        Me.GrArmaduraPerimetral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrArmaduraPerimetral.Name = "GrArmaduraPerimetral"
        Me.GrArmaduraPerimetral.TabStop = False
        '
        'StrGrLados
        '
        Me.StrGrLados.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        resources.ApplyResources(Me.StrGrLados, "StrGrLados")
        Me.StrGrLados.MostrarPanelInferior = False
        Me.StrGrLados.MostrarPanelSuperior = False
        Me.StrGrLados.Name = "StrGrLados"
        Me.StrGrLados.PieActualizacionAutomatica = False
        '
        'CoDiametro
        '
        Me.CoDiametro.BackColor = System.Drawing.Color.White
        Me.CoDiametro.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametro.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.CoDiametro, "CoDiametro")
        Me.CoDiametro.Name = "CoDiametro"
        '
        'TRecubrimiento
        '
        Me.TRecubrimiento.AcceptsReturn = True
        Me.TRecubrimiento.BackColor = System.Drawing.Color.White
        Me.TRecubrimiento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRecubrimiento.ForeColor = System.Drawing.SystemColors.WindowText
        resources.ApplyResources(Me.TRecubrimiento, "TRecubrimiento")
        Me.TRecubrimiento.Name = "TRecubrimiento"
        '
        'l_m_28
        '
        resources.ApplyResources(Me.l_m_28, "l_m_28")
        Me.l_m_28.BackColor = System.Drawing.Color.Transparent
        Me.l_m_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_28.Name = "l_m_28"
        '
        'l_m_27
        '
        resources.ApplyResources(Me.l_m_27, "l_m_27")
        Me.l_m_27.BackColor = System.Drawing.Color.Transparent
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Name = "l_m_27"
        '
        'l_m_24
        '
        resources.ApplyResources(Me.l_m_24, "l_m_24")
        Me.l_m_24.BackColor = System.Drawing.Color.Transparent
        Me.l_m_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_24.Name = "l_m_24"
        '
        'l_m_23
        '
        resources.ApplyResources(Me.l_m_23, "l_m_23")
        Me.l_m_23.BackColor = System.Drawing.Color.Transparent
        Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_23.Name = "l_m_23"
        '
        'p_rec
        '
        Me.p_rec.BackColor = System.Drawing.SystemColors.Control
        Me.p_rec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_rec.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_rec.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.p_rec, "p_rec")
        Me.p_rec.Name = "p_rec"
        '
        'ChArmaduraPerimetral
        '
        resources.ApplyResources(Me.ChArmaduraPerimetral, "ChArmaduraPerimetral")
        Me.ChArmaduraPerimetral.BackColor = System.Drawing.Color.Transparent
        Me.ChArmaduraPerimetral.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChArmaduraPerimetral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChArmaduraPerimetral.Name = "ChArmaduraPerimetral"
        Me.ChArmaduraPerimetral.UseVisualStyleBackColor = False
        '
        'TabArmadoCoordenadas
        '
        Me.TabArmadoCoordenadas.Controls.Add(Me.GrArmaduraPorCoordenadas)
        Me.TabArmadoCoordenadas.Controls.Add(Me.ChArmaduraPorCoordenadas)
        resources.ApplyResources(Me.TabArmadoCoordenadas, "TabArmadoCoordenadas")
        Me.TabArmadoCoordenadas.Name = "TabArmadoCoordenadas"
        Me.TabArmadoCoordenadas.UseVisualStyleBackColor = True
        '
        'GrArmaduraPorCoordenadas
        '
        Me.GrArmaduraPorCoordenadas.BackColor = System.Drawing.Color.Transparent
        Me.GrArmaduraPorCoordenadas.Controls.Add(Me.StrGr)
        Me.GrArmaduraPorCoordenadas.Controls.Add(Me.l_m_12)
        Me.GrArmaduraPorCoordenadas.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GrArmaduraPorCoordenadas, "GrArmaduraPorCoordenadas")
        Me.GrArmaduraPorCoordenadas.Name = "GrArmaduraPorCoordenadas"
        Me.GrArmaduraPorCoordenadas.TabStop = False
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
        'l_m_12
        '
        resources.ApplyResources(Me.l_m_12, "l_m_12")
        Me.l_m_12.BackColor = System.Drawing.Color.Transparent
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Name = "l_m_12"
        '
        'ChArmaduraPorCoordenadas
        '
        resources.ApplyResources(Me.ChArmaduraPorCoordenadas, "ChArmaduraPorCoordenadas")
        Me.ChArmaduraPorCoordenadas.BackColor = System.Drawing.Color.Transparent
        Me.ChArmaduraPorCoordenadas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChArmaduraPorCoordenadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChArmaduraPorCoordenadas.Name = "ChArmaduraPorCoordenadas"
        Me.ChArmaduraPorCoordenadas.UseVisualStyleBackColor = False
        '
        'CoSigno
        '
        Me.CoSigno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSigno.FormattingEnabled = True
        resources.ApplyResources(Me.CoSigno, "CoSigno")
        Me.CoSigno.Name = "CoSigno"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Name = "Label2"
        '
        'L_I
        '
        resources.ApplyResources(Me.L_I, "L_I")
        Me.L_I.BackColor = System.Drawing.Color.Transparent
        Me.L_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_I.Name = "L_I"
        '
        'PContorno
        '
        resources.ApplyResources(Me.PContorno, "PContorno")
        Me.PContorno.BackColor = System.Drawing.Color.White
        Me.PContorno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PContorno.Name = "PContorno"
        '
        'FContorno
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabInvisible)
        Me.Controls.Add(Me.CoSigno)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.L_I)
        Me.Controls.Add(Me.PContorno)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelPropiedades)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FContorno"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelPropiedades.ResumeLayout(False)
        Me.GrContornoPropiedades.ResumeLayout(False)
        Me.GrContornoPropiedades.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabVariables.ResumeLayout(False)
        Me.GrPosicionOrigen.ResumeLayout(False)
        Me.GrPosicionOrigen.PerformLayout()
        Me.GrVariables.ResumeLayout(False)
        Me.GrVariables.PerformLayout()
        Me.GrTipos.ResumeLayout(False)
        Me.TabCoordenadas.ResumeLayout(False)
        Me.TabCoordenadas.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabArmadura.ResumeLayout(False)
        Me.TabCArmado.ResumeLayout(False)
        Me.TabArmadoPerimetral.ResumeLayout(False)
        Me.TabArmadoPerimetral.PerformLayout()
        Me.GrArmaduraPerimetral.ResumeLayout(False)
        Me.GrArmaduraPerimetral.PerformLayout()
        Me.TabArmadoCoordenadas.ResumeLayout(False)
        Me.TabArmadoCoordenadas.PerformLayout()
        Me.GrArmaduraPorCoordenadas.ResumeLayout(False)
        Me.GrArmaduraPorCoordenadas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
