<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMensulaCorta
	Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents P1 As System.Windows.Forms.PictureBox
	Public WithEvents FrMaterial As System.Windows.Forms.GroupBox
	Public WithEvents LFcd As System.Windows.Forms.Label
	Public WithEvents LFyd As System.Windows.Forms.Label
	Public WithEvents l_m_3 As System.Windows.Forms.Label
	Public WithEvents l_m_2 As System.Windows.Forms.Label
	Public WithEvents l_m_8 As System.Windows.Forms.Label
	Public WithEvents l_m_9 As System.Windows.Forms.Label
	Public WithEvents F_datos As System.Windows.Forms.GroupBox
	Public WithEvents t_fvd As System.Windows.Forms.TextBox
	Public WithEvents t_fhd As System.Windows.Forms.TextBox
	Public WithEvents t_a As System.Windows.Forms.TextBox
	Public WithEvents t_h As System.Windows.Forms.TextBox
	Public WithEvents t_d As System.Windows.Forms.TextBox
	Public WithEvents t_d1 As System.Windows.Forms.TextBox
	Public WithEvents label_0 As System.Windows.Forms.Label
	Public WithEvents label_1 As System.Windows.Forms.Label
	Public WithEvents label_2 As System.Windows.Forms.Label
	Public WithEvents label_3 As System.Windows.Forms.Label
	Public WithEvents label_4 As System.Windows.Forms.Label
	Public WithEvents label_5 As System.Windows.Forms.Label
	Public WithEvents label_6 As System.Windows.Forms.Label
	Public WithEvents label_7 As System.Windows.Forms.Label
	Public WithEvents label_8 As System.Windows.Forms.Label
	Public WithEvents label_9 As System.Windows.Forms.Label
	Public WithEvents label_10 As System.Windows.Forms.Label
	Public WithEvents label_11 As System.Windows.Forms.Label
	Public WithEvents label_12 As System.Windows.Forms.Label
	Public WithEvents label_13 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents TTeta As System.Windows.Forms.TextBox
	Public WithEvents o_t_3 As System.Windows.Forms.RadioButton
	Public WithEvents o_t_2 As System.Windows.Forms.RadioButton
	Public WithEvents o_t_1 As System.Windows.Forms.RadioButton
	Public WithEvents o_t_0 As System.Windows.Forms.RadioButton
	Public WithEvents label_14 As System.Windows.Forms.Label
	Public WithEvents LDmin As System.Windows.Forms.Label
	Public WithEvents l_m_14 As System.Windows.Forms.Label
	Public WithEvents LLTeta_1 As System.Windows.Forms.Label
	Public WithEvents LLTeta_0 As System.Windows.Forms.Label
	Public WithEvents l_m_23 As System.Windows.Forms.Label
	Public WithEvents l_m_20 As System.Windows.Forms.Label
	Public WithEvents LTeta As System.Windows.Forms.Label
	Public WithEvents LCotgTeta As System.Windows.Forms.Label
	Public WithEvents l_m_19 As System.Windows.Forms.Label
	Public WithEvents l_m_18 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents LAse As System.Windows.Forms.Label
	Public WithEvents LAs As System.Windows.Forms.Label
	Public WithEvents l_m_21 As System.Windows.Forms.Label
	Public WithEvents l_m_22 As System.Windows.Forms.Label
	Public WithEvents label_21 As System.Windows.Forms.Label
	Public WithEvents label_22 As System.Windows.Forms.Label
	Public WithEvents label_23 As System.Windows.Forms.Label
	Public WithEvents label_24 As System.Windows.Forms.Label
	Public WithEvents f_esf As System.Windows.Forms.GroupBox
	Public WithEvents LCompT As System.Windows.Forms.Label
	Public WithEvents l_m_11 As System.Windows.Forms.Label
	Public WithEvents LTen As System.Windows.Forms.Label
	Public WithEvents l_m_10 As System.Windows.Forms.Label
	Public WithEvents l_m_7 As System.Windows.Forms.Label
	Public WithEvents LT2d As System.Windows.Forms.Label
	Public WithEvents l_m_6 As System.Windows.Forms.Label
	Public WithEvents l_m_5 As System.Windows.Forms.Label
	Public WithEvents LT1d As System.Windows.Forms.Label
	Public WithEvents l_m_0 As System.Windows.Forms.Label
	Public WithEvents l_m_4 As System.Windows.Forms.Label
	Public WithEvents LFydT As System.Windows.Forms.Label
	Public WithEvents l_m_1 As System.Windows.Forms.Label
	Public WithEvents BHormigon As System.Windows.Forms.Button
	Public WithEvents BAcero As System.Windows.Forms.Button
	Friend WithEvents GrApoyo As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents TApoyoSuperficie As System.Windows.Forms.TextBox
	Public WithEvents TApoyoLargo As System.Windows.Forms.TextBox
	Public WithEvents TApoyoAncho As System.Windows.Forms.TextBox
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
	Public WithEvents TTitulo As System.Windows.Forms.TextBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents LTetaPrevisto As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents LTenBiela As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents LCompTenBiela As System.Windows.Forms.Label
    Public WithEvents LNRedondosP As System.Windows.Forms.Label
	Public WithEvents CoDiametroS As System.Windows.Forms.ComboBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents LNRedondosS As System.Windows.Forms.Label
	Public WithEvents CoDiametroP As System.Windows.Forms.ComboBox
	Public WithEvents l_m_37 As System.Windows.Forms.Label
	Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.P1 = New System.Windows.Forms.PictureBox()
		Me.FrMaterial = New System.Windows.Forms.GroupBox()
		Me.LFcd = New System.Windows.Forms.Label()
		Me.LFyd = New System.Windows.Forms.Label()
		Me.BHormigon = New System.Windows.Forms.Button()
		Me.BAcero = New System.Windows.Forms.Button()
		Me.l_m_3 = New System.Windows.Forms.Label()
		Me.l_m_2 = New System.Windows.Forms.Label()
		Me.l_m_8 = New System.Windows.Forms.Label()
		Me.l_m_9 = New System.Windows.Forms.Label()
		Me.F_datos = New System.Windows.Forms.GroupBox()
		Me.LTetaPrevisto = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.GrApoyo = New System.Windows.Forms.GroupBox()
		Me.TApoyoAncho = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.TApoyoLargo = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.TApoyoSuperficie = New System.Windows.Forms.TextBox()
		Me.label_12 = New System.Windows.Forms.Label()
		Me.label_13 = New System.Windows.Forms.Label()
		Me.t_fvd = New System.Windows.Forms.TextBox()
		Me.t_fhd = New System.Windows.Forms.TextBox()
		Me.t_a = New System.Windows.Forms.TextBox()
		Me.t_h = New System.Windows.Forms.TextBox()
		Me.t_d = New System.Windows.Forms.TextBox()
		Me.t_d1 = New System.Windows.Forms.TextBox()
		Me.label_0 = New System.Windows.Forms.Label()
		Me.label_1 = New System.Windows.Forms.Label()
		Me.label_2 = New System.Windows.Forms.Label()
		Me.label_3 = New System.Windows.Forms.Label()
		Me.label_4 = New System.Windows.Forms.Label()
		Me.label_5 = New System.Windows.Forms.Label()
		Me.label_6 = New System.Windows.Forms.Label()
		Me.label_7 = New System.Windows.Forms.Label()
		Me.label_8 = New System.Windows.Forms.Label()
		Me.label_9 = New System.Windows.Forms.Label()
		Me.label_10 = New System.Windows.Forms.Label()
		Me.label_11 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.LTeta = New System.Windows.Forms.Label()
		Me.TTeta = New System.Windows.Forms.TextBox()
		Me.o_t_3 = New System.Windows.Forms.RadioButton()
		Me.o_t_2 = New System.Windows.Forms.RadioButton()
		Me.o_t_1 = New System.Windows.Forms.RadioButton()
		Me.o_t_0 = New System.Windows.Forms.RadioButton()
		Me.label_14 = New System.Windows.Forms.Label()
		Me.LDmin = New System.Windows.Forms.Label()
		Me.l_m_14 = New System.Windows.Forms.Label()
		Me.LLTeta_1 = New System.Windows.Forms.Label()
		Me.LLTeta_0 = New System.Windows.Forms.Label()
		Me.l_m_23 = New System.Windows.Forms.Label()
		Me.l_m_20 = New System.Windows.Forms.Label()
		Me.LCotgTeta = New System.Windows.Forms.Label()
		Me.l_m_19 = New System.Windows.Forms.Label()
		Me.l_m_18 = New System.Windows.Forms.Label()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.CoDiametroS = New System.Windows.Forms.ComboBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.LNRedondosS = New System.Windows.Forms.Label()
		Me.CoDiametroP = New System.Windows.Forms.ComboBox()
		Me.l_m_37 = New System.Windows.Forms.Label()
		Me.LNRedondosP = New System.Windows.Forms.Label()
		Me.LAse = New System.Windows.Forms.Label()
		Me.LAs = New System.Windows.Forms.Label()
		Me.l_m_21 = New System.Windows.Forms.Label()
		Me.l_m_22 = New System.Windows.Forms.Label()
		Me.label_21 = New System.Windows.Forms.Label()
		Me.label_22 = New System.Windows.Forms.Label()
		Me.label_23 = New System.Windows.Forms.Label()
		Me.label_24 = New System.Windows.Forms.Label()
		Me.f_esf = New System.Windows.Forms.GroupBox()
		Me.LCompTenBiela = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.LTenBiela = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.LCompT = New System.Windows.Forms.Label()
		Me.l_m_11 = New System.Windows.Forms.Label()
		Me.LTen = New System.Windows.Forms.Label()
		Me.l_m_10 = New System.Windows.Forms.Label()
		Me.l_m_7 = New System.Windows.Forms.Label()
		Me.LT2d = New System.Windows.Forms.Label()
		Me.l_m_6 = New System.Windows.Forms.Label()
		Me.l_m_5 = New System.Windows.Forms.Label()
		Me.LT1d = New System.Windows.Forms.Label()
		Me.l_m_0 = New System.Windows.Forms.Label()
		Me.l_m_4 = New System.Windows.Forms.Label()
		Me.LFydT = New System.Windows.Forms.Label()
		Me.l_m_1 = New System.Windows.Forms.Label()
		Me.LInfo = New System.Windows.Forms.Label()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
		Me.TTitulo = New System.Windows.Forms.TextBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CoSituacion = New System.Windows.Forms.ComboBox()
		Me.Label5 = New System.Windows.Forms.Label()
		CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FrMaterial.SuspendLayout()
		Me.F_datos.SuspendLayout()
		Me.GrApoyo.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.f_esf.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'P1
		'
		Me.P1.BackColor = System.Drawing.SystemColors.Control
		Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.P1.Cursor = System.Windows.Forms.Cursors.Default
		Me.P1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.P1.Image = My.Resources.MensulaCorta
		Me.P1.Location = New System.Drawing.Point(7, 66)
		Me.P1.Name = "P1"
		Me.P1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.P1.Size = New System.Drawing.Size(169, 157)
		Me.P1.TabIndex = 70
		Me.P1.TabStop = False
		'
		'FrMaterial
		'
		Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
		Me.FrMaterial.Controls.Add(Me.CoSituacion)
		Me.FrMaterial.Controls.Add(Me.Label5)
		Me.FrMaterial.Controls.Add(Me.LFcd)
		Me.FrMaterial.Controls.Add(Me.LFyd)
		Me.FrMaterial.Controls.Add(Me.BHormigon)
		Me.FrMaterial.Controls.Add(Me.BAcero)
		Me.FrMaterial.Controls.Add(Me.l_m_3)
		Me.FrMaterial.Controls.Add(Me.l_m_2)
		Me.FrMaterial.Controls.Add(Me.l_m_8)
		Me.FrMaterial.Controls.Add(Me.l_m_9)
		Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
		Me.FrMaterial.Location = New System.Drawing.Point(183, 62)
		Me.FrMaterial.Name = "FrMaterial"
		Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrMaterial.Size = New System.Drawing.Size(292, 102)
		Me.FrMaterial.TabIndex = 69
		Me.FrMaterial.TabStop = False
		Me.FrMaterial.Text = "&Materiales"
		'
		'LFcd
		'
		Me.LFcd.BackColor = System.Drawing.SystemColors.Control
		Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LFcd.Location = New System.Drawing.Point(191, 20)
		Me.LFcd.Name = "LFcd"
		Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFcd.Size = New System.Drawing.Size(53, 21)
		Me.LFcd.TabIndex = 52
		Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LFyd
		'
		Me.LFyd.BackColor = System.Drawing.SystemColors.Control
		Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LFyd.Location = New System.Drawing.Point(191, 48)
		Me.LFyd.Name = "LFyd"
		Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFyd.Size = New System.Drawing.Size(53, 21)
		Me.LFyd.TabIndex = 51
		Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'BHormigon
		'
		Me.BHormigon.BackColor = System.Drawing.SystemColors.Control
		Me.BHormigon.Cursor = System.Windows.Forms.Cursors.Default
		Me.BHormigon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BHormigon.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BHormigon.Location = New System.Drawing.Point(4, 19)
		Me.BHormigon.Name = "BHormigon"
		Me.BHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BHormigon.Size = New System.Drawing.Size(149, 23)
		Me.BHormigon.TabIndex = 49
		Me.BHormigon.UseVisualStyleBackColor = False
		'
		'BAcero
		'
		Me.BAcero.BackColor = System.Drawing.SystemColors.Control
		Me.BAcero.Cursor = System.Windows.Forms.Cursors.Default
		Me.BAcero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BAcero.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BAcero.Location = New System.Drawing.Point(4, 47)
		Me.BAcero.Name = "BAcero"
		Me.BAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BAcero.Size = New System.Drawing.Size(149, 23)
		Me.BAcero.TabIndex = 50
		Me.BAcero.UseVisualStyleBackColor = False
		'
		'l_m_3
		'
		Me.l_m_3.AutoSize = True
		Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_3.Location = New System.Drawing.Point(247, 24)
		Me.l_m_3.Name = "l_m_3"
		Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_3.Size = New System.Drawing.Size(39, 13)
		Me.l_m_3.TabIndex = 56
		Me.l_m_3.Text = "N/mm²"
		'
		'l_m_2
		'
		Me.l_m_2.AutoSize = True
		Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_2.Location = New System.Drawing.Point(247, 52)
		Me.l_m_2.Name = "l_m_2"
		Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_2.Size = New System.Drawing.Size(39, 13)
		Me.l_m_2.TabIndex = 55
		Me.l_m_2.Text = "N/mm²"
		'
		'l_m_8
		'
		Me.l_m_8.AutoSize = True
		Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_8.Location = New System.Drawing.Point(164, 52)
		Me.l_m_8.Name = "l_m_8"
		Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_8.Size = New System.Drawing.Size(21, 13)
		Me.l_m_8.TabIndex = 54
		Me.l_m_8.Text = "fyd"
		'
		'l_m_9
		'
		Me.l_m_9.AutoSize = True
		Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_9.Location = New System.Drawing.Point(164, 24)
		Me.l_m_9.Name = "l_m_9"
		Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_9.Size = New System.Drawing.Size(22, 13)
		Me.l_m_9.TabIndex = 53
		Me.l_m_9.Text = "fcd"
		'
		'F_datos
		'
		Me.F_datos.BackColor = System.Drawing.SystemColors.Control
		Me.F_datos.Controls.Add(Me.LTetaPrevisto)
		Me.F_datos.Controls.Add(Me.Label6)
		Me.F_datos.Controls.Add(Me.Label7)
		Me.F_datos.Controls.Add(Me.GrApoyo)
		Me.F_datos.Controls.Add(Me.t_fvd)
		Me.F_datos.Controls.Add(Me.t_fhd)
		Me.F_datos.Controls.Add(Me.t_a)
		Me.F_datos.Controls.Add(Me.t_h)
		Me.F_datos.Controls.Add(Me.t_d)
		Me.F_datos.Controls.Add(Me.t_d1)
		Me.F_datos.Controls.Add(Me.label_0)
		Me.F_datos.Controls.Add(Me.label_1)
		Me.F_datos.Controls.Add(Me.label_2)
		Me.F_datos.Controls.Add(Me.label_3)
		Me.F_datos.Controls.Add(Me.label_4)
		Me.F_datos.Controls.Add(Me.label_5)
		Me.F_datos.Controls.Add(Me.label_6)
		Me.F_datos.Controls.Add(Me.label_7)
		Me.F_datos.Controls.Add(Me.label_8)
		Me.F_datos.Controls.Add(Me.label_9)
		Me.F_datos.Controls.Add(Me.label_10)
		Me.F_datos.Controls.Add(Me.label_11)
		Me.F_datos.Controls.Add(Me.Label8)
		Me.F_datos.ForeColor = System.Drawing.SystemColors.Highlight
		Me.F_datos.Location = New System.Drawing.Point(7, 226)
		Me.F_datos.Name = "F_datos"
		Me.F_datos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.F_datos.Size = New System.Drawing.Size(169, 255)
		Me.F_datos.TabIndex = 71
		Me.F_datos.TabStop = False
		Me.F_datos.Text = "Datos"
		'
		'LTetaPrevisto
		'
		Me.LTetaPrevisto.BackColor = System.Drawing.SystemColors.Control
		Me.LTetaPrevisto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LTetaPrevisto.Cursor = System.Windows.Forms.Cursors.Default
		Me.LTetaPrevisto.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LTetaPrevisto.Location = New System.Drawing.Point(80, 143)
		Me.LTetaPrevisto.Name = "LTetaPrevisto"
		Me.LTetaPrevisto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LTetaPrevisto.Size = New System.Drawing.Size(53, 17)
		Me.LTetaPrevisto.TabIndex = 48
		Me.LTetaPrevisto.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.ToolTip1.SetToolTip(Me.LTetaPrevisto, "Angulo de las compresiones oblicuas (bielas) con la vertical")
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(136, 143)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(16, 16)
		Me.Label6.TabIndex = 50
		Me.Label6.Text = "º"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(5, 143)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(14, 16)
		Me.Label7.TabIndex = 49
		Me.Label7.Text = "q"
		'
		'GrApoyo
		'
		Me.GrApoyo.Controls.Add(Me.TApoyoAncho)
		Me.GrApoyo.Controls.Add(Me.Label3)
		Me.GrApoyo.Controls.Add(Me.Label4)
		Me.GrApoyo.Controls.Add(Me.TApoyoLargo)
		Me.GrApoyo.Controls.Add(Me.Label1)
		Me.GrApoyo.Controls.Add(Me.Label2)
		Me.GrApoyo.Controls.Add(Me.TApoyoSuperficie)
		Me.GrApoyo.Controls.Add(Me.label_12)
		Me.GrApoyo.Controls.Add(Me.label_13)
		Me.GrApoyo.Location = New System.Drawing.Point(8, 163)
		Me.GrApoyo.Name = "GrApoyo"
		Me.GrApoyo.Size = New System.Drawing.Size(152, 84)
		Me.GrApoyo.TabIndex = 28
		Me.GrApoyo.TabStop = False
		Me.GrApoyo.Text = "Apoyo"
		'
		'TApoyoAncho
		'
		Me.TApoyoAncho.AcceptsReturn = True
		Me.TApoyoAncho.BackColor = System.Drawing.Color.White
		Me.TApoyoAncho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TApoyoAncho.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TApoyoAncho.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TApoyoAncho.Location = New System.Drawing.Point(72, 36)
		Me.TApoyoAncho.MaxLength = 0
		Me.TApoyoAncho.Name = "TApoyoAncho"
		Me.TApoyoAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TApoyoAncho.Size = New System.Drawing.Size(52, 20)
		Me.TApoyoAncho.TabIndex = 21
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(8, 38)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(38, 13)
		Me.Label3.TabIndex = 23
		Me.Label3.Text = "Ancho"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(124, 40)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(21, 13)
		Me.Label4.TabIndex = 22
		Me.Label4.Text = "cm"
		'
		'TApoyoLargo
		'
		Me.TApoyoLargo.AcceptsReturn = True
		Me.TApoyoLargo.BackColor = System.Drawing.Color.White
		Me.TApoyoLargo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TApoyoLargo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TApoyoLargo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TApoyoLargo.Location = New System.Drawing.Point(72, 15)
		Me.TApoyoLargo.MaxLength = 0
		Me.TApoyoLargo.Name = "TApoyoLargo"
		Me.TApoyoLargo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TApoyoLargo.Size = New System.Drawing.Size(52, 20)
		Me.TApoyoLargo.TabIndex = 18
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(8, 17)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(34, 13)
		Me.Label1.TabIndex = 20
		Me.Label1.Text = "Largo"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(124, 19)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(21, 13)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "cm"
		'
		'TApoyoSuperficie
		'
		Me.TApoyoSuperficie.AcceptsReturn = True
		Me.TApoyoSuperficie.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
		Me.TApoyoSuperficie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TApoyoSuperficie.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TApoyoSuperficie.Enabled = False
		Me.TApoyoSuperficie.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TApoyoSuperficie.Location = New System.Drawing.Point(72, 57)
		Me.TApoyoSuperficie.MaxLength = 0
		Me.TApoyoSuperficie.Name = "TApoyoSuperficie"
		Me.TApoyoSuperficie.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TApoyoSuperficie.Size = New System.Drawing.Size(52, 20)
		Me.TApoyoSuperficie.TabIndex = 6
		'
		'label_12
		'
		Me.label_12.AutoSize = True
		Me.label_12.BackColor = System.Drawing.SystemColors.Control
		Me.label_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_12.Location = New System.Drawing.Point(8, 61)
		Me.label_12.Name = "label_12"
		Me.label_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_12.Size = New System.Drawing.Size(54, 13)
		Me.label_12.TabIndex = 15
		Me.label_12.Text = "Superficie"
		'
		'label_13
		'
		Me.label_13.AutoSize = True
		Me.label_13.BackColor = System.Drawing.SystemColors.Control
		Me.label_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_13.Location = New System.Drawing.Point(124, 61)
		Me.label_13.Name = "label_13"
		Me.label_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_13.Size = New System.Drawing.Size(24, 13)
		Me.label_13.TabIndex = 14
		Me.label_13.Text = "cm²"
		'
		't_fvd
		'
		Me.t_fvd.AcceptsReturn = True
		Me.t_fvd.BackColor = System.Drawing.Color.White
		Me.t_fvd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_fvd.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_fvd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_fvd.Location = New System.Drawing.Point(80, 15)
		Me.t_fvd.MaxLength = 0
		Me.t_fvd.Name = "t_fvd"
		Me.t_fvd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_fvd.Size = New System.Drawing.Size(53, 20)
		Me.t_fvd.TabIndex = 0
		'
		't_fhd
		'
		Me.t_fhd.AcceptsReturn = True
		Me.t_fhd.BackColor = System.Drawing.Color.White
		Me.t_fhd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_fhd.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_fhd.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_fhd.Location = New System.Drawing.Point(80, 36)
		Me.t_fhd.MaxLength = 0
		Me.t_fhd.Name = "t_fhd"
		Me.t_fhd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_fhd.Size = New System.Drawing.Size(53, 20)
		Me.t_fhd.TabIndex = 1
		'
		't_a
		'
		Me.t_a.AcceptsReturn = True
		Me.t_a.BackColor = System.Drawing.Color.White
		Me.t_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_a.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_a.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_a.Location = New System.Drawing.Point(80, 57)
		Me.t_a.MaxLength = 0
		Me.t_a.Name = "t_a"
		Me.t_a.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_a.Size = New System.Drawing.Size(53, 20)
		Me.t_a.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.t_a, "a<=d")
		'
		't_h
		'
		Me.t_h.AcceptsReturn = True
		Me.t_h.BackColor = System.Drawing.Color.White
		Me.t_h.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_h.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_h.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_h.Location = New System.Drawing.Point(80, 78)
		Me.t_h.MaxLength = 0
		Me.t_h.Name = "t_h"
		Me.t_h.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_h.Size = New System.Drawing.Size(53, 20)
		Me.t_h.TabIndex = 3
		'
		't_d
		'
		Me.t_d.AcceptsReturn = True
		Me.t_d.BackColor = System.Drawing.Color.White
		Me.t_d.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_d.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_d.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_d.Location = New System.Drawing.Point(80, 99)
		Me.t_d.MaxLength = 0
		Me.t_d.Name = "t_d"
		Me.t_d.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_d.Size = New System.Drawing.Size(53, 20)
		Me.t_d.TabIndex = 4
		'
		't_d1
		'
		Me.t_d1.AcceptsReturn = True
		Me.t_d1.BackColor = System.Drawing.Color.White
		Me.t_d1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.t_d1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_d1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_d1.Location = New System.Drawing.Point(80, 120)
		Me.t_d1.MaxLength = 0
		Me.t_d1.Name = "t_d1"
		Me.t_d1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_d1.Size = New System.Drawing.Size(53, 20)
		Me.t_d1.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.t_d1, "d1>=0.5·d")
		'
		'label_0
		'
		Me.label_0.AutoSize = True
		Me.label_0.BackColor = System.Drawing.SystemColors.Control
		Me.label_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_0.Location = New System.Drawing.Point(12, 19)
		Me.label_0.Name = "label_0"
		Me.label_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_0.Size = New System.Drawing.Size(34, 13)
		Me.label_0.TabIndex = 27
		Me.label_0.Text = "Fvd ="
		'
		'label_1
		'
		Me.label_1.AutoSize = True
		Me.label_1.BackColor = System.Drawing.SystemColors.Control
		Me.label_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_1.Location = New System.Drawing.Point(136, 19)
		Me.label_1.Name = "label_1"
		Me.label_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_1.Size = New System.Drawing.Size(21, 13)
		Me.label_1.TabIndex = 26
		Me.label_1.Text = "kN"
		'
		'label_2
		'
		Me.label_2.AutoSize = True
		Me.label_2.BackColor = System.Drawing.SystemColors.Control
		Me.label_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_2.Location = New System.Drawing.Point(12, 40)
		Me.label_2.Name = "label_2"
		Me.label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_2.Size = New System.Drawing.Size(34, 13)
		Me.label_2.TabIndex = 25
		Me.label_2.Text = "Fhd ="
		'
		'label_3
		'
		Me.label_3.AutoSize = True
		Me.label_3.BackColor = System.Drawing.SystemColors.Control
		Me.label_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_3.Location = New System.Drawing.Point(136, 40)
		Me.label_3.Name = "label_3"
		Me.label_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_3.Size = New System.Drawing.Size(21, 13)
		Me.label_3.TabIndex = 24
		Me.label_3.Text = "kN"
		'
		'label_4
		'
		Me.label_4.AutoSize = True
		Me.label_4.BackColor = System.Drawing.SystemColors.Control
		Me.label_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_4.Location = New System.Drawing.Point(12, 61)
		Me.label_4.Name = "label_4"
		Me.label_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_4.Size = New System.Drawing.Size(22, 13)
		Me.label_4.TabIndex = 23
		Me.label_4.Text = "a ="
		Me.ToolTip1.SetToolTip(Me.label_4, "a<=d")
		'
		'label_5
		'
		Me.label_5.AutoSize = True
		Me.label_5.BackColor = System.Drawing.SystemColors.Control
		Me.label_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_5.Location = New System.Drawing.Point(136, 61)
		Me.label_5.Name = "label_5"
		Me.label_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_5.Size = New System.Drawing.Size(15, 13)
		Me.label_5.TabIndex = 22
		Me.label_5.Text = "m"
		'
		'label_6
		'
		Me.label_6.AutoSize = True
		Me.label_6.BackColor = System.Drawing.SystemColors.Control
		Me.label_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_6.Location = New System.Drawing.Point(12, 82)
		Me.label_6.Name = "label_6"
		Me.label_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_6.Size = New System.Drawing.Size(22, 13)
		Me.label_6.TabIndex = 21
		Me.label_6.Text = "h ="
		'
		'label_7
		'
		Me.label_7.AutoSize = True
		Me.label_7.BackColor = System.Drawing.SystemColors.Control
		Me.label_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_7.Location = New System.Drawing.Point(136, 82)
		Me.label_7.Name = "label_7"
		Me.label_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_7.Size = New System.Drawing.Size(15, 13)
		Me.label_7.TabIndex = 20
		Me.label_7.Text = "m"
		'
		'label_8
		'
		Me.label_8.AutoSize = True
		Me.label_8.BackColor = System.Drawing.SystemColors.Control
		Me.label_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_8.Location = New System.Drawing.Point(12, 103)
		Me.label_8.Name = "label_8"
		Me.label_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_8.Size = New System.Drawing.Size(22, 13)
		Me.label_8.TabIndex = 19
		Me.label_8.Text = "d ="
		'
		'label_9
		'
		Me.label_9.AutoSize = True
		Me.label_9.BackColor = System.Drawing.SystemColors.Control
		Me.label_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_9.Location = New System.Drawing.Point(136, 103)
		Me.label_9.Name = "label_9"
		Me.label_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_9.Size = New System.Drawing.Size(15, 13)
		Me.label_9.TabIndex = 18
		Me.label_9.Text = "m"
		'
		'label_10
		'
		Me.label_10.AutoSize = True
		Me.label_10.BackColor = System.Drawing.SystemColors.Control
		Me.label_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_10.Location = New System.Drawing.Point(12, 124)
		Me.label_10.Name = "label_10"
		Me.label_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_10.Size = New System.Drawing.Size(28, 13)
		Me.label_10.TabIndex = 17
		Me.label_10.Text = "d1 ="
		Me.ToolTip1.SetToolTip(Me.label_10, "d1>=0.5·d")
		'
		'label_11
		'
		Me.label_11.AutoSize = True
		Me.label_11.BackColor = System.Drawing.SystemColors.Control
		Me.label_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_11.Location = New System.Drawing.Point(136, 124)
		Me.label_11.Name = "label_11"
		Me.label_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_11.Size = New System.Drawing.Size(15, 13)
		Me.label_11.TabIndex = 16
		Me.label_11.Text = "m"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(15, 146)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(65, 13)
		Me.Label8.TabIndex = 51
		Me.Label8.Text = "min s/geom."
		Me.ToolTip1.SetToolTip(Me.Label8, "d1>=0.5·d")
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.LTeta)
		Me.Frame2.Controls.Add(Me.TTeta)
		Me.Frame2.Controls.Add(Me.o_t_3)
		Me.Frame2.Controls.Add(Me.o_t_2)
		Me.Frame2.Controls.Add(Me.o_t_1)
		Me.Frame2.Controls.Add(Me.o_t_0)
		Me.Frame2.Controls.Add(Me.label_14)
		Me.Frame2.Controls.Add(Me.LDmin)
		Me.Frame2.Controls.Add(Me.l_m_14)
		Me.Frame2.Controls.Add(Me.LLTeta_1)
		Me.Frame2.Controls.Add(Me.LLTeta_0)
		Me.Frame2.Controls.Add(Me.l_m_23)
		Me.Frame2.Controls.Add(Me.l_m_20)
		Me.Frame2.Controls.Add(Me.LCotgTeta)
		Me.Frame2.Controls.Add(Me.l_m_19)
		Me.Frame2.Controls.Add(Me.l_m_18)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame2.Location = New System.Drawing.Point(183, 170)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(292, 124)
		Me.Frame2.TabIndex = 74
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Unión de la ménsula con el pilar"
		'
		'LTeta
		'
		Me.LTeta.BackColor = System.Drawing.SystemColors.Control
		Me.LTeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LTeta.Cursor = System.Windows.Forms.Cursors.Default
		Me.LTeta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LTeta.Location = New System.Drawing.Point(121, 92)
		Me.LTeta.Name = "LTeta"
		Me.LTeta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LTeta.Size = New System.Drawing.Size(41, 17)
		Me.LTeta.TabIndex = 45
		Me.LTeta.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.ToolTip1.SetToolTip(Me.LTeta, "Angulo de las compresiones oblicuas (bielas) con la vertical")
		'
		'TTeta
		'
		Me.TTeta.AcceptsReturn = True
		Me.TTeta.BackColor = System.Drawing.SystemColors.Window
		Me.TTeta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TTeta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTeta.Enabled = False
		Me.TTeta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTeta.Location = New System.Drawing.Point(217, 68)
		Me.TTeta.MaxLength = 0
		Me.TTeta.Name = "TTeta"
		Me.TTeta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTeta.Size = New System.Drawing.Size(53, 20)
		Me.TTeta.TabIndex = 71
		Me.TTeta.Visible = False
		'
		'o_t_3
		'
		Me.o_t_3.AutoSize = True
		Me.o_t_3.BackColor = System.Drawing.SystemColors.Control
		Me.o_t_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_t_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.o_t_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_t_3.Location = New System.Drawing.Point(8, 68)
		Me.o_t_3.Name = "o_t_3"
		Me.o_t_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_t_3.Size = New System.Drawing.Size(152, 17)
		Me.o_t_3.TabIndex = 69
		Me.o_t_3.TabStop = True
		Me.o_t_3.Text = "Teta definido por el usuario"
		Me.o_t_3.UseVisualStyleBackColor = False
		'
		'o_t_2
		'
		Me.o_t_2.AutoSize = True
		Me.o_t_2.BackColor = System.Drawing.SystemColors.Control
		Me.o_t_2.Checked = True
		Me.o_t_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_t_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.o_t_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_t_2.Location = New System.Drawing.Point(8, 52)
		Me.o_t_2.Name = "o_t_2"
		Me.o_t_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_t_2.Size = New System.Drawing.Size(181, 17)
		Me.o_t_2.TabIndex = 9
		Me.o_t_2.TabStop = True
		Me.o_t_2.Text = "Caso anterior con rugosidad débil"
		Me.o_t_2.UseVisualStyleBackColor = False
		'
		'o_t_1
		'
		Me.o_t_1.AutoSize = True
		Me.o_t_1.BackColor = System.Drawing.SystemColors.Control
		Me.o_t_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_t_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.o_t_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_t_1.Location = New System.Drawing.Point(8, 36)
		Me.o_t_1.Name = "o_t_1"
		Me.o_t_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_t_1.Size = New System.Drawing.Size(205, 17)
		Me.o_t_1.TabIndex = 8
		Me.o_t_1.TabStop = True
		Me.o_t_1.Text = "Hormigonada sobre el pilar endurecido"
		Me.o_t_1.UseVisualStyleBackColor = False
		'
		'o_t_0
		'
		Me.o_t_0.AutoSize = True
		Me.o_t_0.BackColor = System.Drawing.SystemColors.Control
		Me.o_t_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.o_t_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.o_t_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.o_t_0.Location = New System.Drawing.Point(8, 20)
		Me.o_t_0.Name = "o_t_0"
		Me.o_t_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.o_t_0.Size = New System.Drawing.Size(220, 17)
		Me.o_t_0.TabIndex = 7
		Me.o_t_0.TabStop = True
		Me.o_t_0.Text = "Hormigonada monoliticamente con el pilar"
		Me.o_t_0.UseVisualStyleBackColor = False
		'
		'label_14
		'
		Me.label_14.AutoSize = True
		Me.label_14.BackColor = System.Drawing.SystemColors.Control
		Me.label_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_14.Location = New System.Drawing.Point(273, 91)
		Me.label_14.Name = "label_14"
		Me.label_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_14.Size = New System.Drawing.Size(15, 13)
		Me.label_14.TabIndex = 75
		Me.label_14.Text = "m"
		'
		'LDmin
		'
		Me.LDmin.BackColor = System.Drawing.SystemColors.Control
		Me.LDmin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LDmin.Cursor = System.Windows.Forms.Cursors.Default
		Me.LDmin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LDmin.Location = New System.Drawing.Point(217, 91)
		Me.LDmin.Name = "LDmin"
		Me.LDmin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LDmin.Size = New System.Drawing.Size(53, 17)
		Me.LDmin.TabIndex = 74
		Me.LDmin.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_14
		'
		Me.l_m_14.AutoSize = True
		Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_14.Location = New System.Drawing.Point(184, 92)
		Me.l_m_14.Name = "l_m_14"
		Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_14.Size = New System.Drawing.Size(28, 13)
		Me.l_m_14.TabIndex = 73
		Me.l_m_14.Text = "d >="
		'
		'LLTeta_1
		'
		Me.LLTeta_1.AutoSize = True
		Me.LLTeta_1.BackColor = System.Drawing.SystemColors.Control
		Me.LLTeta_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LLTeta_1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LLTeta_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LLTeta_1.Location = New System.Drawing.Point(270, 68)
		Me.LLTeta_1.Name = "LLTeta_1"
		Me.LLTeta_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LLTeta_1.Size = New System.Drawing.Size(16, 16)
		Me.LLTeta_1.TabIndex = 72
		Me.LLTeta_1.Text = "º"
		Me.LLTeta_1.Visible = False
		'
		'LLTeta_0
		'
		Me.LLTeta_0.AutoSize = True
		Me.LLTeta_0.BackColor = System.Drawing.SystemColors.Control
		Me.LLTeta_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LLTeta_0.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.LLTeta_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LLTeta_0.Location = New System.Drawing.Point(192, 68)
		Me.LLTeta_0.Name = "LLTeta_0"
		Me.LLTeta_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LLTeta_0.Size = New System.Drawing.Size(24, 16)
		Me.LLTeta_0.TabIndex = 70
		Me.LLTeta_0.Text = "q ="
		Me.LLTeta_0.Visible = False
		'
		'l_m_23
		'
		Me.l_m_23.AutoSize = True
		Me.l_m_23.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_23.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_23.Location = New System.Drawing.Point(161, 92)
		Me.l_m_23.Name = "l_m_23"
		Me.l_m_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_23.Size = New System.Drawing.Size(16, 16)
		Me.l_m_23.TabIndex = 47
		Me.l_m_23.Text = "º"
		'
		'l_m_20
		'
		Me.l_m_20.AutoSize = True
		Me.l_m_20.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_20.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_20.Location = New System.Drawing.Point(101, 92)
		Me.l_m_20.Name = "l_m_20"
		Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_20.Size = New System.Drawing.Size(24, 16)
		Me.l_m_20.TabIndex = 46
		Me.l_m_20.Text = "q ="
		'
		'LCotgTeta
		'
		Me.LCotgTeta.BackColor = System.Drawing.SystemColors.Control
		Me.LCotgTeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LCotgTeta.Cursor = System.Windows.Forms.Cursors.Default
		Me.LCotgTeta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LCotgTeta.Location = New System.Drawing.Point(45, 92)
		Me.LCotgTeta.Name = "LCotgTeta"
		Me.LCotgTeta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LCotgTeta.Size = New System.Drawing.Size(53, 17)
		Me.LCotgTeta.TabIndex = 44
		Me.LCotgTeta.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_19
		'
		Me.l_m_19.AutoSize = True
		Me.l_m_19.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_19.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_19.Location = New System.Drawing.Point(25, 92)
		Me.l_m_19.Name = "l_m_19"
		Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_19.Size = New System.Drawing.Size(24, 16)
		Me.l_m_19.TabIndex = 43
		Me.l_m_19.Text = "q ="
		'
		'l_m_18
		'
		Me.l_m_18.AutoSize = True
		Me.l_m_18.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_18.Location = New System.Drawing.Point(6, 92)
		Me.l_m_18.Name = "l_m_18"
		Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_18.Size = New System.Drawing.Size(23, 13)
		Me.l_m_18.TabIndex = 42
		Me.l_m_18.Text = "Ctg"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.CoDiametroS)
		Me.Frame1.Controls.Add(Me.Label11)
		Me.Frame1.Controls.Add(Me.LNRedondosS)
		Me.Frame1.Controls.Add(Me.CoDiametroP)
		Me.Frame1.Controls.Add(Me.l_m_37)
		Me.Frame1.Controls.Add(Me.LNRedondosP)
		Me.Frame1.Controls.Add(Me.LAse)
		Me.Frame1.Controls.Add(Me.LAs)
		Me.Frame1.Controls.Add(Me.l_m_21)
		Me.Frame1.Controls.Add(Me.l_m_22)
		Me.Frame1.Controls.Add(Me.label_21)
		Me.Frame1.Controls.Add(Me.label_22)
		Me.Frame1.Controls.Add(Me.label_23)
		Me.Frame1.Controls.Add(Me.label_24)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame1.Location = New System.Drawing.Point(183, 432)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(292, 73)
		Me.Frame1.TabIndex = 73
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Armaduras"
		'
		'CoDiametroS
		'
		Me.CoDiametroS.BackColor = System.Drawing.Color.White
		Me.CoDiametroS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoDiametroS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoDiametroS.Location = New System.Drawing.Point(241, 41)
		Me.CoDiametroS.Name = "CoDiametroS"
		Me.CoDiametroS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoDiametroS.Size = New System.Drawing.Size(45, 21)
		Me.CoDiametroS.TabIndex = 126
		Me.CoDiametroS.Text = "8"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(227, 45)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(15, 13)
		Me.Label11.TabIndex = 127
		Me.Label11.Text = "Ø"
		'
		'LNRedondosS
		'
		Me.LNRedondosS.BackColor = System.Drawing.SystemColors.Control
		Me.LNRedondosS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LNRedondosS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LNRedondosS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LNRedondosS.Location = New System.Drawing.Point(200, 44)
		Me.LNRedondosS.Name = "LNRedondosS"
		Me.LNRedondosS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LNRedondosS.Size = New System.Drawing.Size(27, 17)
		Me.LNRedondosS.TabIndex = 125
		Me.LNRedondosS.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'CoDiametroP
		'
		Me.CoDiametroP.BackColor = System.Drawing.Color.White
		Me.CoDiametroP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CoDiametroP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CoDiametroP.Location = New System.Drawing.Point(241, 14)
		Me.CoDiametroP.Name = "CoDiametroP"
		Me.CoDiametroP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CoDiametroP.Size = New System.Drawing.Size(45, 21)
		Me.CoDiametroP.TabIndex = 123
		Me.CoDiametroP.Text = "16"
		'
		'l_m_37
		'
		Me.l_m_37.AutoSize = True
		Me.l_m_37.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_37.Location = New System.Drawing.Point(227, 18)
		Me.l_m_37.Name = "l_m_37"
		Me.l_m_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_37.Size = New System.Drawing.Size(15, 13)
		Me.l_m_37.TabIndex = 124
		Me.l_m_37.Text = "Ø"
		'
		'LNRedondosP
		'
		Me.LNRedondosP.BackColor = System.Drawing.SystemColors.Control
		Me.LNRedondosP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LNRedondosP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LNRedondosP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LNRedondosP.Location = New System.Drawing.Point(200, 17)
		Me.LNRedondosP.Name = "LNRedondosP"
		Me.LNRedondosP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LNRedondosP.Size = New System.Drawing.Size(27, 17)
		Me.LNRedondosP.TabIndex = 42
		Me.LNRedondosP.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LAse
		'
		Me.LAse.BackColor = System.Drawing.SystemColors.Control
		Me.LAse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LAse.Cursor = System.Windows.Forms.Cursors.Default
		Me.LAse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LAse.Location = New System.Drawing.Point(104, 47)
		Me.LAse.Name = "LAse"
		Me.LAse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LAse.Size = New System.Drawing.Size(49, 17)
		Me.LAse.TabIndex = 41
		Me.LAse.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LAs
		'
		Me.LAs.BackColor = System.Drawing.SystemColors.Control
		Me.LAs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LAs.Cursor = System.Windows.Forms.Cursors.Default
		Me.LAs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LAs.Location = New System.Drawing.Point(104, 16)
		Me.LAs.Name = "LAs"
		Me.LAs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LAs.Size = New System.Drawing.Size(49, 17)
		Me.LAs.TabIndex = 40
		Me.LAs.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_21
		'
		Me.l_m_21.AutoSize = True
		Me.l_m_21.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_21.Location = New System.Drawing.Point(12, 48)
		Me.l_m_21.Name = "l_m_21"
		Me.l_m_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_21.Size = New System.Drawing.Size(61, 13)
		Me.l_m_21.TabIndex = 36
		Me.l_m_21.Text = "Secundaria"
		'
		'l_m_22
		'
		Me.l_m_22.AutoSize = True
		Me.l_m_22.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_22.Location = New System.Drawing.Point(12, 19)
		Me.l_m_22.Name = "l_m_22"
		Me.l_m_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_22.Size = New System.Drawing.Size(47, 13)
		Me.l_m_22.TabIndex = 35
		Me.l_m_22.Text = "Principal"
		'
		'label_21
		'
		Me.label_21.AutoSize = True
		Me.label_21.BackColor = System.Drawing.SystemColors.Control
		Me.label_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_21.Location = New System.Drawing.Point(153, 19)
		Me.label_21.Name = "label_21"
		Me.label_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_21.Size = New System.Drawing.Size(24, 13)
		Me.label_21.TabIndex = 34
		Me.label_21.Text = "cm²"
		'
		'label_22
		'
		Me.label_22.AutoSize = True
		Me.label_22.BackColor = System.Drawing.SystemColors.Control
		Me.label_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_22.Location = New System.Drawing.Point(153, 48)
		Me.label_22.Name = "label_22"
		Me.label_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_22.Size = New System.Drawing.Size(24, 13)
		Me.label_22.TabIndex = 33
		Me.label_22.Text = "cm²"
		'
		'label_23
		'
		Me.label_23.AutoSize = True
		Me.label_23.BackColor = System.Drawing.SystemColors.Control
		Me.label_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_23.Location = New System.Drawing.Point(79, 19)
		Me.label_23.Name = "label_23"
		Me.label_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_23.Size = New System.Drawing.Size(19, 13)
		Me.label_23.TabIndex = 32
		Me.label_23.Text = "As"
		'
		'label_24
		'
		Me.label_24.AutoSize = True
		Me.label_24.BackColor = System.Drawing.SystemColors.Control
		Me.label_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.label_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label_24.Location = New System.Drawing.Point(79, 48)
		Me.label_24.Name = "label_24"
		Me.label_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label_24.Size = New System.Drawing.Size(25, 13)
		Me.label_24.TabIndex = 31
		Me.label_24.Text = "Ase"
		'
		'f_esf
		'
		Me.f_esf.BackColor = System.Drawing.SystemColors.Control
		Me.f_esf.Controls.Add(Me.LCompTenBiela)
		Me.f_esf.Controls.Add(Me.Label10)
		Me.f_esf.Controls.Add(Me.LTenBiela)
		Me.f_esf.Controls.Add(Me.Label9)
		Me.f_esf.Controls.Add(Me.LCompT)
		Me.f_esf.Controls.Add(Me.l_m_11)
		Me.f_esf.Controls.Add(Me.LTen)
		Me.f_esf.Controls.Add(Me.l_m_10)
		Me.f_esf.Controls.Add(Me.l_m_7)
		Me.f_esf.Controls.Add(Me.LT2d)
		Me.f_esf.Controls.Add(Me.l_m_6)
		Me.f_esf.Controls.Add(Me.l_m_5)
		Me.f_esf.Controls.Add(Me.LT1d)
		Me.f_esf.Controls.Add(Me.l_m_0)
		Me.f_esf.Controls.Add(Me.l_m_4)
		Me.f_esf.Controls.Add(Me.LFydT)
		Me.f_esf.Controls.Add(Me.l_m_1)
		Me.f_esf.ForeColor = System.Drawing.SystemColors.Highlight
		Me.f_esf.Location = New System.Drawing.Point(183, 300)
		Me.f_esf.Name = "f_esf"
		Me.f_esf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.f_esf.Size = New System.Drawing.Size(292, 126)
		Me.f_esf.TabIndex = 72
		Me.f_esf.TabStop = False
		'
		'LCompTenBiela
		'
		Me.LCompTenBiela.BackColor = System.Drawing.SystemColors.Control
		Me.LCompTenBiela.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LCompTenBiela.Cursor = System.Windows.Forms.Cursors.Default
		Me.LCompTenBiela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LCompTenBiela.Location = New System.Drawing.Point(233, 103)
		Me.LCompTenBiela.Name = "LCompTenBiela"
		Me.LCompTenBiela.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LCompTenBiela.Size = New System.Drawing.Size(32, 17)
		Me.LCompTenBiela.TabIndex = 71
		Me.LCompTenBiela.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(188, 104)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(39, 13)
		Me.Label10.TabIndex = 70
		Me.Label10.Text = "N/mm²"
		'
		'LTenBiela
		'
		Me.LTenBiela.BackColor = System.Drawing.SystemColors.Control
		Me.LTenBiela.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LTenBiela.Cursor = System.Windows.Forms.Cursors.Default
		Me.LTenBiela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LTenBiela.Location = New System.Drawing.Point(124, 104)
		Me.LTenBiela.Name = "LTenBiela"
		Me.LTenBiela.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LTenBiela.Size = New System.Drawing.Size(61, 17)
		Me.LTenBiela.TabIndex = 69
		Me.LTenBiela.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label9.Location = New System.Drawing.Point(8, 104)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(102, 13)
		Me.Label9.TabIndex = 68
		Me.Label9.Text = "Tensión biela apoyo"
		'
		'LCompT
		'
		Me.LCompT.BackColor = System.Drawing.SystemColors.Control
		Me.LCompT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LCompT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LCompT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LCompT.Location = New System.Drawing.Point(233, 83)
		Me.LCompT.Name = "LCompT"
		Me.LCompT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LCompT.Size = New System.Drawing.Size(32, 17)
		Me.LCompT.TabIndex = 67
		Me.LCompT.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_11
		'
		Me.l_m_11.AutoSize = True
		Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_11.Location = New System.Drawing.Point(188, 84)
		Me.l_m_11.Name = "l_m_11"
		Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_11.Size = New System.Drawing.Size(39, 13)
		Me.l_m_11.TabIndex = 66
		Me.l_m_11.Text = "N/mm²"
		'
		'LTen
		'
		Me.LTen.BackColor = System.Drawing.SystemColors.Control
		Me.LTen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LTen.Cursor = System.Windows.Forms.Cursors.Default
		Me.LTen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LTen.Location = New System.Drawing.Point(124, 84)
		Me.LTen.Name = "LTen"
		Me.LTen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LTen.Size = New System.Drawing.Size(61, 17)
		Me.LTen.TabIndex = 65
		Me.LTen.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_10
		'
		Me.l_m_10.AutoSize = True
		Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_10.Location = New System.Drawing.Point(8, 84)
		Me.l_m_10.Name = "l_m_10"
		Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_10.Size = New System.Drawing.Size(88, 13)
		Me.l_m_10.TabIndex = 64
		Me.l_m_10.Text = "Fvd / Sup.Apoyo"
		'
		'l_m_7
		'
		Me.l_m_7.AutoSize = True
		Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_7.Location = New System.Drawing.Point(8, 64)
		Me.l_m_7.Name = "l_m_7"
		Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_7.Size = New System.Drawing.Size(108, 13)
		Me.l_m_7.TabIndex = 63
		Me.l_m_7.Text = "T2d   (Art. 64.1.2.1.1)"
		'
		'LT2d
		'
		Me.LT2d.BackColor = System.Drawing.SystemColors.Control
		Me.LT2d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LT2d.Cursor = System.Windows.Forms.Cursors.Default
		Me.LT2d.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LT2d.Location = New System.Drawing.Point(124, 64)
		Me.LT2d.Name = "LT2d"
		Me.LT2d.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LT2d.Size = New System.Drawing.Size(61, 17)
		Me.LT2d.TabIndex = 62
		Me.LT2d.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_6
		'
		Me.l_m_6.AutoSize = True
		Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_6.Location = New System.Drawing.Point(188, 64)
		Me.l_m_6.Name = "l_m_6"
		Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_6.Size = New System.Drawing.Size(21, 13)
		Me.l_m_6.TabIndex = 61
		Me.l_m_6.Text = "kN"
		'
		'l_m_5
		'
		Me.l_m_5.AutoSize = True
		Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_5.Location = New System.Drawing.Point(8, 44)
		Me.l_m_5.Name = "l_m_5"
		Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_5.Size = New System.Drawing.Size(108, 13)
		Me.l_m_5.TabIndex = 60
		Me.l_m_5.Text = "T1d   (Art. 64.1.2.1.1)"
		'
		'LT1d
		'
		Me.LT1d.BackColor = System.Drawing.SystemColors.Control
		Me.LT1d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LT1d.Cursor = System.Windows.Forms.Cursors.Default
		Me.LT1d.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LT1d.Location = New System.Drawing.Point(124, 44)
		Me.LT1d.Name = "LT1d"
		Me.LT1d.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LT1d.Size = New System.Drawing.Size(61, 17)
		Me.LT1d.TabIndex = 59
		Me.LT1d.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_0
		'
		Me.l_m_0.AutoSize = True
		Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_0.Location = New System.Drawing.Point(188, 44)
		Me.l_m_0.Name = "l_m_0"
		Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_0.Size = New System.Drawing.Size(21, 13)
		Me.l_m_0.TabIndex = 58
		Me.l_m_0.Text = "kN"
		'
		'l_m_4
		'
		Me.l_m_4.AutoSize = True
		Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_4.Location = New System.Drawing.Point(188, 24)
		Me.l_m_4.Name = "l_m_4"
		Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_4.Size = New System.Drawing.Size(39, 13)
		Me.l_m_4.TabIndex = 57
		Me.l_m_4.Text = "N/mm²"
		'
		'LFydT
		'
		Me.LFydT.BackColor = System.Drawing.SystemColors.Control
		Me.LFydT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LFydT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFydT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LFydT.Location = New System.Drawing.Point(124, 24)
		Me.LFydT.Name = "LFydT"
		Me.LFydT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFydT.Size = New System.Drawing.Size(61, 17)
		Me.LFydT.TabIndex = 39
		Me.LFydT.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'l_m_1
		'
		Me.l_m_1.AutoSize = True
		Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
		Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_m_1.Location = New System.Drawing.Point(8, 24)
		Me.l_m_1.Name = "l_m_1"
		Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_m_1.Size = New System.Drawing.Size(107, 13)
		Me.l_m_1.TabIndex = 29
		Me.l_m_1.Text = "fyd tirantes (Art. 40.2)"
		'
		'LInfo
		'
		Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LInfo.Location = New System.Drawing.Point(7, 508)
		Me.LInfo.Name = "LInfo"
		Me.LInfo.Size = New System.Drawing.Size(468, 32)
		Me.LInfo.TabIndex = 79
		Me.LInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(484, 25)
		Me.ToolStrip1.TabIndex = 86
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'TSB_Calcular
		'
		Me.TSB_Calcular.Image = My.Resources.services
		Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Calcular.Name = "TSB_Calcular"
		Me.TSB_Calcular.Size = New System.Drawing.Size(88, 22)
		Me.TSB_Calcular.Text = "(F5) &Calcular"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'TSB_Imprimir
		'
		Me.TSB_Imprimir.Image = My.Resources.PrintHS
		Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Imprimir.Name = "TSB_Imprimir"
		Me.TSB_Imprimir.Size = New System.Drawing.Size(65, 22)
		Me.TSB_Imprimir.Text = "&Imprimir"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'TSB_Cerrar
		'
		Me.TSB_Cerrar.Image = My.Resources.Cerrar16
		Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.TSB_Cerrar.Name = "TSB_Cerrar"
		Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
		Me.TSB_Cerrar.Text = "Cerrar"
		'
		'TTitulo
		'
		Me.TTitulo.AcceptsReturn = True
		Me.TTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TTitulo.BackColor = System.Drawing.Color.White
		Me.TTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TTitulo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTitulo.Location = New System.Drawing.Point(54, 36)
		Me.TTitulo.MaxLength = 0
		Me.TTitulo.Name = "TTitulo"
		Me.TTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTitulo.Size = New System.Drawing.Size(421, 20)
		Me.TTitulo.TabIndex = 88
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(7, 39)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(35, 13)
		Me.Label19.TabIndex = 87
		Me.Label19.Text = "Título"
		'
		'CoSituacion
		'
		Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CoSituacion.FormattingEnabled = True
		Me.CoSituacion.Location = New System.Drawing.Point(60, 75)
		Me.CoSituacion.Name = "CoSituacion"
		Me.CoSituacion.Size = New System.Drawing.Size(93, 21)
		Me.CoSituacion.TabIndex = 58
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(6, 79)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(51, 13)
		Me.Label5.TabIndex = 57
		Me.Label5.Text = "Situación"
		'
		'FMensulaCorta
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(484, 544)
		Me.Controls.Add(Me.TTitulo)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.f_esf)
		Me.Controls.Add(Me.F_datos)
		Me.Controls.Add(Me.P1)
		Me.Controls.Add(Me.FrMaterial)
		Me.Controls.Add(Me.LInfo)
		Me.KeyPreview = True
		Me.Name = "FMensulaCorta"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Mensulas Cortas  EHE08-Art. 64º"
		CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FrMaterial.ResumeLayout(False)
		Me.FrMaterial.PerformLayout()
		Me.F_datos.ResumeLayout(False)
		Me.F_datos.PerformLayout()
		Me.GrApoyo.ResumeLayout(False)
		Me.GrApoyo.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.f_esf.ResumeLayout(False)
		Me.f_esf.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
