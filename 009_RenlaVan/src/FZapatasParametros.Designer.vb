<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZapatasParametros
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.LFck = New System.Windows.Forms.Label()
        Me.LFyk = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TTensionAdmisible_MPa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TDensidadTerreno = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TTensionAdmisible = New System.Windows.Forms.TextBox()
        Me.LCoefRozamiento = New System.Windows.Forms.Label()
        Me.TCoefRozamiento = New System.Windows.Forms.TextBox()
        Me.LKa = New System.Windows.Forms.Label()
        Me.BKa = New System.Windows.Forms.Button()
        Me.TKa = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TEspesorTierras = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TEspesorSolera = New System.Windows.Forms.TextBox()
        Me.GrCoeficientes = New System.Windows.Forms.GroupBox()
        Me.StrGrCoef = New TelreVia.StrGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TLargoCanto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TCantoMin = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TLargoMin = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TAnchoMin = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BVariables = New System.Windows.Forms.Button()
        Me.BNombresPlantillas = New System.Windows.Forms.Button()
        Me.BCarpetaPlanillas = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TCarpetaPlantillas = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BCarpetaPlantillas = New System.Windows.Forms.Button()
        Me.TCarpetaPlanillas = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TProyectoAutor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TProyectoFecha = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TProyectoSituacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TProyectoNombre = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TProyectoCodigo = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TArmadoPasos = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrMaterial.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrCoeficientes.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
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
        Me.FrMaterial.Location = New System.Drawing.Point(210, 41)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(304, 81)
        Me.FrMaterial.TabIndex = 5
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales por defecto"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TTensionAdmisible_MPa)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TDensidadTerreno)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.TTensionAdmisible)
        Me.GroupBox1.Controls.Add(Me.LCoefRozamiento)
        Me.GroupBox1.Controls.Add(Me.TCoefRozamiento)
        Me.GroupBox1.Controls.Add(Me.LKa)
        Me.GroupBox1.Controls.Add(Me.BKa)
        Me.GroupBox1.Controls.Add(Me.TKa)
        Me.GroupBox1.Controls.Add(Me.Label101)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 110)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Terreno"
        '
        'TTensionAdmisible_MPa
        '
        Me.TTensionAdmisible_MPa.Location = New System.Drawing.Point(216, 19)
        Me.TTensionAdmisible_MPa.Name = "TTensionAdmisible_MPa"
        Me.TTensionAdmisible_MPa.Size = New System.Drawing.Size(60, 20)
        Me.TTensionAdmisible_MPa.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(246, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "kN/m³"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(78, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Densidad terreno"
        '
        'TDensidadTerreno
        '
        Me.TDensidadTerreno.Location = New System.Drawing.Point(175, 82)
        Me.TDensidadTerreno.Name = "TDensidadTerreno"
        Me.TDensidadTerreno.Size = New System.Drawing.Size(67, 20)
        Me.TDensidadTerreno.TabIndex = 34
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label70.Location = New System.Drawing.Point(167, 22)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(50, 13)
        Me.Label70.TabIndex = 32
        Me.Label70.Text = "kg/cm² ="
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Tensión admisible"
        '
        'TTensionAdmisible
        '
        Me.TTensionAdmisible.Location = New System.Drawing.Point(106, 18)
        Me.TTensionAdmisible.Name = "TTensionAdmisible"
        Me.TTensionAdmisible.Size = New System.Drawing.Size(60, 20)
        Me.TTensionAdmisible.TabIndex = 31
        '
        'LCoefRozamiento
        '
        Me.LCoefRozamiento.AutoSize = True
        Me.LCoefRozamiento.Location = New System.Drawing.Point(52, 64)
        Me.LCoefRozamiento.Name = "LCoefRozamiento"
        Me.LCoefRozamiento.Size = New System.Drawing.Size(114, 13)
        Me.LCoefRozamiento.TabIndex = 28
        Me.LCoefRozamiento.Text = "Coeficiente rozamiento"
        '
        'TCoefRozamiento
        '
        Me.TCoefRozamiento.Location = New System.Drawing.Point(175, 61)
        Me.TCoefRozamiento.Name = "TCoefRozamiento"
        Me.TCoefRozamiento.Size = New System.Drawing.Size(67, 20)
        Me.TCoefRozamiento.TabIndex = 29
        '
        'LKa
        '
        Me.LKa.AutoSize = True
        Me.LKa.Location = New System.Drawing.Point(15, 44)
        Me.LKa.Name = "LKa"
        Me.LKa.Size = New System.Drawing.Size(151, 13)
        Me.LKa.TabIndex = 25
        Me.LKa.Text = "Coeficiente empuje activo Kah"
        '
        'BKa
        '
        Me.BKa.Location = New System.Drawing.Point(244, 40)
        Me.BKa.Name = "BKa"
        Me.BKa.Size = New System.Drawing.Size(37, 20)
        Me.BKa.TabIndex = 27
        Me.BKa.Text = "..."
        Me.BKa.UseVisualStyleBackColor = True
        '
        'TKa
        '
        Me.TKa.Location = New System.Drawing.Point(175, 40)
        Me.TKa.Name = "TKa"
        Me.TKa.Size = New System.Drawing.Size(67, 20)
        Me.TKa.TabIndex = 26
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label101.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label101.Location = New System.Drawing.Point(275, 22)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label101.Size = New System.Drawing.Size(29, 13)
        Me.Label101.TabIndex = 37
        Me.Label101.Text = "MPa"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TEspesorTierras)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TEspesorSolera)
        Me.GroupBox2.Location = New System.Drawing.Point(520, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 71)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Otros"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(231, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(231, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "m"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Espesor tierras sobre zapatas"
        '
        'TEspesorTierras
        '
        Me.TEspesorTierras.Location = New System.Drawing.Point(161, 18)
        Me.TEspesorTierras.Name = "TEspesorTierras"
        Me.TEspesorTierras.Size = New System.Drawing.Size(67, 20)
        Me.TEspesorTierras.TabIndex = 31
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Espesor de solera"
        '
        'TEspesorSolera
        '
        Me.TEspesorSolera.Location = New System.Drawing.Point(161, 39)
        Me.TEspesorSolera.Name = "TEspesorSolera"
        Me.TEspesorSolera.Size = New System.Drawing.Size(67, 20)
        Me.TEspesorSolera.TabIndex = 26
        '
        'GrCoeficientes
        '
        Me.GrCoeficientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCoeficientes.Controls.Add(Me.StrGrCoef)
        Me.GrCoeficientes.Location = New System.Drawing.Point(12, 319)
        Me.GrCoeficientes.Name = "GrCoeficientes"
        Me.GrCoeficientes.Size = New System.Drawing.Size(770, 235)
        Me.GrCoeficientes.TabIndex = 8
        Me.GrCoeficientes.TabStop = False
        Me.GrCoeficientes.Text = "Coeficientes"
        '
        'StrGrCoef
        '
        Me.StrGrCoef.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrCoef.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrCoef.Location = New System.Drawing.Point(6, 19)
        Me.StrGrCoef.MostrarPanelInferior = False
        Me.StrGrCoef.MostrarPanelSuperior = False
        Me.StrGrCoef.Name = "StrGrCoef"
        Me.StrGrCoef.PieActualizacionAutomatica = False
        Me.StrGrCoef.Size = New System.Drawing.Size(758, 205)
        Me.StrGrCoef.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TLargoCanto)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TCantoMin)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TLargoMin)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TAnchoMin)
        Me.GroupBox3.Location = New System.Drawing.Point(520, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(262, 122)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dimensiones mínimas"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Relación Largo/Canto"
        '
        'TLargoCanto
        '
        Me.TLargoCanto.Location = New System.Drawing.Point(138, 87)
        Me.TLargoCanto.Name = "TLargoCanto"
        Me.TLargoCanto.Size = New System.Drawing.Size(67, 20)
        Me.TLargoCanto.TabIndex = 41
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(209, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "m"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(91, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Canto"
        '
        'TCantoMin
        '
        Me.TCantoMin.Location = New System.Drawing.Point(138, 61)
        Me.TCantoMin.Name = "TCantoMin"
        Me.TCantoMin.Size = New System.Drawing.Size(67, 20)
        Me.TCantoMin.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(209, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(209, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "m"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(95, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Largo"
        '
        'TLargoMin
        '
        Me.TLargoMin.Location = New System.Drawing.Point(138, 19)
        Me.TLargoMin.Name = "TLargoMin"
        Me.TLargoMin.Size = New System.Drawing.Size(67, 20)
        Me.TLargoMin.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(91, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Ancho"
        '
        'TAnchoMin
        '
        Me.TAnchoMin.Location = New System.Drawing.Point(138, 40)
        Me.TAnchoMin.Name = "TAnchoMin"
        Me.TAnchoMin.Size = New System.Drawing.Size(67, 20)
        Me.TAnchoMin.TabIndex = 26
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 131
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BVariables)
        Me.GroupBox4.Controls.Add(Me.BNombresPlantillas)
        Me.GroupBox4.Controls.Add(Me.BCarpetaPlanillas)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.TCarpetaPlantillas)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.BCarpetaPlantillas)
        Me.GroupBox4.Controls.Add(Me.TCarpetaPlanillas)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 244)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(770, 69)
        Me.GroupBox4.TabIndex = 132
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ruta de archivos CAD"
        '
        'BVariables
        '
        Me.BVariables.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVariables.Location = New System.Drawing.Point(679, 19)
        Me.BVariables.Name = "BVariables"
        Me.BVariables.Size = New System.Drawing.Size(80, 20)
        Me.BVariables.TabIndex = 34
        Me.BVariables.TabStop = False
        Me.BVariables.Text = "Variables"
        Me.BVariables.UseVisualStyleBackColor = True
        '
        'BNombresPlantillas
        '
        Me.BNombresPlantillas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNombresPlantillas.Location = New System.Drawing.Point(593, 19)
        Me.BNombresPlantillas.Name = "BNombresPlantillas"
        Me.BNombresPlantillas.Size = New System.Drawing.Size(80, 20)
        Me.BNombresPlantillas.TabIndex = 33
        Me.BNombresPlantillas.TabStop = False
        Me.BNombresPlantillas.Text = "Nombres"
        Me.BNombresPlantillas.UseVisualStyleBackColor = True
        '
        'BCarpetaPlanillas
        '
        Me.BCarpetaPlanillas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCarpetaPlanillas.Location = New System.Drawing.Point(550, 39)
        Me.BCarpetaPlanillas.Name = "BCarpetaPlanillas"
        Me.BCarpetaPlanillas.Size = New System.Drawing.Size(37, 20)
        Me.BCarpetaPlanillas.TabIndex = 32
        Me.BCarpetaPlanillas.TabStop = False
        Me.BCarpetaPlanillas.Text = "..."
        Me.BCarpetaPlanillas.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Carpeta de plantillas de CAD"
        '
        'TCarpetaPlantillas
        '
        Me.TCarpetaPlantillas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCarpetaPlantillas.Location = New System.Drawing.Point(196, 19)
        Me.TCarpetaPlantillas.Name = "TCarpetaPlantillas"
        Me.TCarpetaPlantillas.Size = New System.Drawing.Size(354, 20)
        Me.TCarpetaPlantillas.TabIndex = 31
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(170, 13)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Carpeta de generación de planillas"
        '
        'BCarpetaPlantillas
        '
        Me.BCarpetaPlantillas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCarpetaPlantillas.Location = New System.Drawing.Point(550, 19)
        Me.BCarpetaPlantillas.Name = "BCarpetaPlantillas"
        Me.BCarpetaPlantillas.Size = New System.Drawing.Size(37, 20)
        Me.BCarpetaPlantillas.TabIndex = 27
        Me.BCarpetaPlantillas.TabStop = False
        Me.BCarpetaPlantillas.Text = "..."
        Me.BCarpetaPlantillas.UseVisualStyleBackColor = True
        '
        'TCarpetaPlanillas
        '
        Me.TCarpetaPlanillas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCarpetaPlanillas.Location = New System.Drawing.Point(196, 40)
        Me.TCarpetaPlanillas.Name = "TCarpetaPlanillas"
        Me.TCarpetaPlanillas.Size = New System.Drawing.Size(354, 20)
        Me.TCarpetaPlanillas.TabIndex = 26
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.TProyectoAutor)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.TProyectoFecha)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.TProyectoSituacion)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.TProyectoNombre)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.TProyectoCodigo)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 41)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 137)
        Me.GroupBox5.TabIndex = 133
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datos de proyecto"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "Autor"
        '
        'TProyectoAutor
        '
        Me.TProyectoAutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProyectoAutor.Location = New System.Drawing.Point(68, 109)
        Me.TProyectoAutor.Name = "TProyectoAutor"
        Me.TProyectoAutor.Size = New System.Drawing.Size(125, 20)
        Me.TProyectoAutor.TabIndex = 41
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 91)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Fecha"
        '
        'TProyectoFecha
        '
        Me.TProyectoFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProyectoFecha.Location = New System.Drawing.Point(68, 88)
        Me.TProyectoFecha.Name = "TProyectoFecha"
        Me.TProyectoFecha.Size = New System.Drawing.Size(125, 20)
        Me.TProyectoFecha.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Situación"
        '
        'TProyectoSituacion
        '
        Me.TProyectoSituacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProyectoSituacion.Location = New System.Drawing.Point(68, 67)
        Me.TProyectoSituacion.Name = "TProyectoSituacion"
        Me.TProyectoSituacion.Size = New System.Drawing.Size(125, 20)
        Me.TProyectoSituacion.TabIndex = 37
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Nombre"
        '
        'TProyectoNombre
        '
        Me.TProyectoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProyectoNombre.Location = New System.Drawing.Point(68, 46)
        Me.TProyectoNombre.Name = "TProyectoNombre"
        Me.TProyectoNombre.Size = New System.Drawing.Size(125, 20)
        Me.TProyectoNombre.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Código"
        '
        'TProyectoCodigo
        '
        Me.TProyectoCodigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProyectoCodigo.Location = New System.Drawing.Point(68, 25)
        Me.TProyectoCodigo.Name = "TProyectoCodigo"
        Me.TProyectoCodigo.Size = New System.Drawing.Size(125, 20)
        Me.TProyectoCodigo.TabIndex = 33
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.TArmadoPasos)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 183)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 59)
        Me.GroupBox6.TabIndex = 134
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Separaciones de armadura"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 13)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Pasos (cm)"
        '
        'TArmadoPasos
        '
        Me.TArmadoPasos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArmadoPasos.Location = New System.Drawing.Point(68, 25)
        Me.TArmadoPasos.Name = "TArmadoPasos"
        Me.TArmadoPasos.Size = New System.Drawing.Size(125, 20)
        Me.TArmadoPasos.TabIndex = 43
        Me.TArmadoPasos.Text = "5;10;15;20;25;30;35"
        Me.ToolTip1.SetToolTip(Me.TArmadoPasos, "Escalones de separación de armado de zapatas, separados por punto y coma")
        '
        'FZapatasParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GrCoeficientes)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FrMaterial)
        Me.KeyPreview = True
        Me.Name = "FZapatasParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros generales"
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrCoeficientes.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrMaterial As System.Windows.Forms.GroupBox
    Public WithEvents BHormigon As System.Windows.Forms.Button
    Public WithEvents BAcero As System.Windows.Forms.Button
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents l_m_8 As System.Windows.Forms.Label
    Public WithEvents l_m_9 As System.Windows.Forms.Label
    Public WithEvents LFck As System.Windows.Forms.Label
    Public WithEvents LFyk As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TTensionAdmisible As System.Windows.Forms.TextBox
    Friend WithEvents LCoefRozamiento As System.Windows.Forms.Label
    Friend WithEvents TCoefRozamiento As System.Windows.Forms.TextBox
    Friend WithEvents LKa As System.Windows.Forms.Label
    Friend WithEvents BKa As System.Windows.Forms.Button
    Friend WithEvents TKa As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TDensidadTerreno As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TEspesorTierras As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TEspesorSolera As System.Windows.Forms.TextBox
    Friend WithEvents GrCoeficientes As System.Windows.Forms.GroupBox
    Friend WithEvents StrGrCoef As TelreVia.StrGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TCantoMin As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TLargoMin As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TAnchoMin As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TLargoCanto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BCarpetaPlanillas As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TCarpetaPlantillas As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BCarpetaPlantillas As System.Windows.Forms.Button
    Friend WithEvents TCarpetaPlanillas As System.Windows.Forms.TextBox
    Friend WithEvents BNombresPlantillas As System.Windows.Forms.Button
    Friend WithEvents BVariables As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TProyectoAutor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TProyectoFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TProyectoSituacion As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TProyectoNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TProyectoCodigo As System.Windows.Forms.TextBox
    Public WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents TTensionAdmisible_MPa As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TArmadoPasos As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
