<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCargasBarras
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents p_rep2 As System.Windows.Forms.GroupBox
    Public WithEvents ChPermitirExterior As System.Windows.Forms.CheckBox
    Public WithEvents T_L2 As System.Windows.Forms.TextBox
    Public WithEvents T_L1 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents pict_cargas As System.Windows.Forms.PictureBox
    Public WithEvents b_tipo_car As System.Windows.Forms.Button
    Public WithEvents p_seli As System.Windows.Forms.GroupBox
    Public WithEvents t_barra_car As System.Windows.Forms.TextBox
    Public WithEvents o_barra As System.Windows.Forms.RadioButton
    Public WithEvents o_selecc As System.Windows.Forms.RadioButton
    Public WithEvents p_s As System.Windows.Forms.GroupBox
    Public WithEvents o_local As System.Windows.Forms.RadioButton
    Public WithEvents o_global As System.Windows.Forms.RadioButton
    Public WithEvents p_carg As System.Windows.Forms.GroupBox
    Public WithEvents _o_carg_6 As System.Windows.Forms.RadioButton
    Public WithEvents _o_carg_3 As System.Windows.Forms.RadioButton
    Public WithEvents _o_carg_5 As System.Windows.Forms.RadioButton
    Public WithEvents _o_carg_2 As System.Windows.Forms.RadioButton
    Public WithEvents _o_carg_4 As System.Windows.Forms.RadioButton
    Public WithEvents _o_carg_1 As System.Windows.Forms.RadioButton
    Public WithEvents p_vaa As System.Windows.Forms.GroupBox
    Public WithEvents _t_carga_0 As System.Windows.Forms.TextBox
    Public WithEvents _t_carga_1 As System.Windows.Forms.TextBox
    Public WithEvents l_carga_b As System.Windows.Forms.Label
    Public WithEvents b_ana_car As System.Windows.Forms.Button
    Public WithEvents p_tipo_sel As System.Windows.Forms.Label
    Public WithEvents p_dist As System.Windows.Forms.GroupBox
    Public WithEvents HS_dist As System.Windows.Forms.HScrollBar
    Public WithEvents t_distancia As System.Windows.Forms.TextBox
    Public WithEvents l_dist As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.p_rep2 = New System.Windows.Forms.GroupBox()
        Me.ChPermitirExterior = New System.Windows.Forms.CheckBox()
        Me.T_L2 = New System.Windows.Forms.TextBox()
        Me.T_L1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pict_cargas = New System.Windows.Forms.PictureBox()
        Me.b_tipo_car = New System.Windows.Forms.Button()
        Me.p_seli = New System.Windows.Forms.GroupBox()
        Me.t_barra_car = New System.Windows.Forms.TextBox()
        Me.o_barra = New System.Windows.Forms.RadioButton()
        Me.o_selecc = New System.Windows.Forms.RadioButton()
        Me.p_s = New System.Windows.Forms.GroupBox()
        Me.o_local = New System.Windows.Forms.RadioButton()
        Me.o_global = New System.Windows.Forms.RadioButton()
        Me.p_carg = New System.Windows.Forms.GroupBox()
        Me._o_carg_6 = New System.Windows.Forms.RadioButton()
        Me._o_carg_3 = New System.Windows.Forms.RadioButton()
        Me._o_carg_5 = New System.Windows.Forms.RadioButton()
        Me._o_carg_2 = New System.Windows.Forms.RadioButton()
        Me._o_carg_4 = New System.Windows.Forms.RadioButton()
        Me._o_carg_1 = New System.Windows.Forms.RadioButton()
        Me.p_vaa = New System.Windows.Forms.GroupBox()
        Me._t_carga_0 = New System.Windows.Forms.TextBox()
        Me._t_carga_1 = New System.Windows.Forms.TextBox()
        Me.l_carga_b = New System.Windows.Forms.Label()
        Me.b_ana_car = New System.Windows.Forms.Button()
        Me.p_tipo_sel = New System.Windows.Forms.Label()
        Me.p_dist = New System.Windows.Forms.GroupBox()
        Me.HS_dist = New System.Windows.Forms.HScrollBar()
        Me.t_distancia = New System.Windows.Forms.TextBox()
        Me.l_dist = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.p_rep2.SuspendLayout()
        CType(Me.pict_cargas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_seli.SuspendLayout()
        Me.p_s.SuspendLayout()
        Me.p_carg.SuspendLayout()
        Me.p_vaa.SuspendLayout()
        Me.p_dist.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(1, 421)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(117, 21)
        Me.BCerrar.TabIndex = 40
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'p_rep2
        '
        Me.p_rep2.BackColor = System.Drawing.SystemColors.Control
        Me.p_rep2.Controls.Add(Me.ChPermitirExterior)
        Me.p_rep2.Controls.Add(Me.T_L2)
        Me.p_rep2.Controls.Add(Me.T_L1)
        Me.p_rep2.Controls.Add(Me.Label5)
        Me.p_rep2.Controls.Add(Me.Label4)
        Me.p_rep2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_rep2.Location = New System.Drawing.Point(1, 261)
        Me.p_rep2.Name = "p_rep2"
        Me.p_rep2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_rep2.Size = New System.Drawing.Size(117, 73)
        Me.p_rep2.TabIndex = 41
        Me.p_rep2.TabStop = False
        Me.p_rep2.Visible = False
        '
        'ChPermitirExterior
        '
        Me.ChPermitirExterior.AutoSize = True
        Me.ChPermitirExterior.BackColor = System.Drawing.SystemColors.Control
        Me.ChPermitirExterior.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPermitirExterior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPermitirExterior.Location = New System.Drawing.Point(4, 53)
        Me.ChPermitirExterior.Name = "ChPermitirExterior"
        Me.ChPermitirExterior.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPermitirExterior.Size = New System.Drawing.Size(109, 17)
        Me.ChPermitirExterior.TabIndex = 32
        Me.ChPermitirExterior.Text = "Permitir valores>L"
        Me.ChPermitirExterior.UseVisualStyleBackColor = False
        '
        'T_L2
        '
        Me.T_L2.AcceptsReturn = True
        Me.T_L2.BackColor = System.Drawing.Color.White
        Me.T_L2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_L2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_L2.Location = New System.Drawing.Point(32, 33)
        Me.T_L2.MaxLength = 0
        Me.T_L2.Name = "T_L2"
        Me.T_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_L2.Size = New System.Drawing.Size(77, 20)
        Me.T_L2.TabIndex = 23
        '
        'T_L1
        '
        Me.T_L1.AcceptsReturn = True
        Me.T_L1.BackColor = System.Drawing.Color.White
        Me.T_L1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_L1.Location = New System.Drawing.Point(32, 12)
        Me.T_L1.MaxLength = 0
        Me.T_L1.Name = "T_L1"
        Me.T_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_L1.Size = New System.Drawing.Size(77, 20)
        Me.T_L1.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "L2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "L1"
        '
        'pict_cargas
        '
        Me.pict_cargas.BackColor = System.Drawing.Color.White
        Me.pict_cargas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pict_cargas.Cursor = System.Windows.Forms.Cursors.Default
        Me.pict_cargas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pict_cargas.Location = New System.Drawing.Point(1, 1)
        Me.pict_cargas.Name = "pict_cargas"
        Me.pict_cargas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pict_cargas.Size = New System.Drawing.Size(117, 80)
        Me.pict_cargas.TabIndex = 32
        Me.pict_cargas.TabStop = False
        '
        'b_tipo_car
        '
        Me.b_tipo_car.BackColor = System.Drawing.SystemColors.Control
        Me.b_tipo_car.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_tipo_car.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_tipo_car.Location = New System.Drawing.Point(1, 81)
        Me.b_tipo_car.Name = "b_tipo_car"
        Me.b_tipo_car.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_tipo_car.Size = New System.Drawing.Size(117, 20)
        Me.b_tipo_car.TabIndex = 33
        Me.b_tipo_car.Text = "&Tipo de carga"
        Me.b_tipo_car.UseVisualStyleBackColor = False
        '
        'p_seli
        '
        Me.p_seli.BackColor = System.Drawing.SystemColors.Control
        Me.p_seli.Controls.Add(Me.t_barra_car)
        Me.p_seli.Controls.Add(Me.o_barra)
        Me.p_seli.Controls.Add(Me.o_selecc)
        Me.p_seli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_seli.Location = New System.Drawing.Point(1, 205)
        Me.p_seli.Name = "p_seli"
        Me.p_seli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_seli.Size = New System.Drawing.Size(117, 53)
        Me.p_seli.TabIndex = 37
        Me.p_seli.TabStop = False
        Me.p_seli.Visible = False
        '
        't_barra_car
        '
        Me.t_barra_car.AcceptsReturn = True
        Me.t_barra_car.BackColor = System.Drawing.Color.White
        Me.t_barra_car.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_barra_car.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_barra_car.Location = New System.Drawing.Point(52, 28)
        Me.t_barra_car.MaxLength = 0
        Me.t_barra_car.Name = "t_barra_car"
        Me.t_barra_car.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_barra_car.Size = New System.Drawing.Size(61, 20)
        Me.t_barra_car.TabIndex = 16
        '
        'o_barra
        '
        Me.o_barra.AutoSize = True
        Me.o_barra.BackColor = System.Drawing.SystemColors.Control
        Me.o_barra.Checked = True
        Me.o_barra.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_barra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_barra.Location = New System.Drawing.Point(4, 32)
        Me.o_barra.Name = "o_barra"
        Me.o_barra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_barra.Size = New System.Drawing.Size(50, 17)
        Me.o_barra.TabIndex = 15
        Me.o_barra.TabStop = True
        Me.o_barra.Text = "Barra"
        Me.o_barra.UseVisualStyleBackColor = False
        '
        'o_selecc
        '
        Me.o_selecc.AutoSize = True
        Me.o_selecc.BackColor = System.Drawing.SystemColors.Control
        Me.o_selecc.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_selecc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_selecc.Location = New System.Drawing.Point(4, 12)
        Me.o_selecc.Name = "o_selecc"
        Me.o_selecc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_selecc.Size = New System.Drawing.Size(72, 17)
        Me.o_selecc.TabIndex = 14
        Me.o_selecc.Text = "Selección"
        Me.o_selecc.UseVisualStyleBackColor = False
        '
        'p_s
        '
        Me.p_s.BackColor = System.Drawing.SystemColors.Control
        Me.p_s.Controls.Add(Me.o_local)
        Me.p_s.Controls.Add(Me.o_global)
        Me.p_s.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_s.Location = New System.Drawing.Point(1, 171)
        Me.p_s.Name = "p_s"
        Me.p_s.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_s.Size = New System.Drawing.Size(117, 33)
        Me.p_s.TabIndex = 36
        Me.p_s.TabStop = False
        Me.p_s.Visible = False
        '
        'o_local
        '
        Me.o_local.AutoSize = True
        Me.o_local.BackColor = System.Drawing.SystemColors.Control
        Me.o_local.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_local.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_local.Location = New System.Drawing.Point(4, 12)
        Me.o_local.Name = "o_local"
        Me.o_local.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_local.Size = New System.Drawing.Size(51, 17)
        Me.o_local.TabIndex = 11
        Me.o_local.Text = "&Local"
        Me.o_local.UseVisualStyleBackColor = False
        '
        'o_global
        '
        Me.o_global.AutoSize = True
        Me.o_global.BackColor = System.Drawing.SystemColors.Control
        Me.o_global.Checked = True
        Me.o_global.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_global.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_global.Location = New System.Drawing.Point(56, 12)
        Me.o_global.Name = "o_global"
        Me.o_global.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_global.Size = New System.Drawing.Size(55, 17)
        Me.o_global.TabIndex = 12
        Me.o_global.TabStop = True
        Me.o_global.Text = "&Global"
        Me.o_global.UseVisualStyleBackColor = False
        '
        'p_carg
        '
        Me.p_carg.BackColor = System.Drawing.SystemColors.Control
        Me.p_carg.Controls.Add(Me._o_carg_6)
        Me.p_carg.Controls.Add(Me._o_carg_3)
        Me.p_carg.Controls.Add(Me._o_carg_5)
        Me.p_carg.Controls.Add(Me._o_carg_2)
        Me.p_carg.Controls.Add(Me._o_carg_4)
        Me.p_carg.Controls.Add(Me._o_carg_1)
        Me.p_carg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_carg.Location = New System.Drawing.Point(1, 121)
        Me.p_carg.Name = "p_carg"
        Me.p_carg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_carg.Size = New System.Drawing.Size(117, 50)
        Me.p_carg.TabIndex = 35
        Me.p_carg.TabStop = False
        Me.p_carg.Visible = False
        '
        '_o_carg_6
        '
        Me._o_carg_6.AutoSize = True
        Me._o_carg_6.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_6.Location = New System.Drawing.Point(76, 28)
        Me._o_carg_6.Name = "_o_carg_6"
        Me._o_carg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_6.Size = New System.Drawing.Size(39, 17)
        Me._o_carg_6.TabIndex = 9
        Me._o_carg_6.Text = "Mz"
        Me._o_carg_6.UseVisualStyleBackColor = False
        '
        '_o_carg_3
        '
        Me._o_carg_3.AutoSize = True
        Me._o_carg_3.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_3.Checked = True
        Me._o_carg_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_3.Location = New System.Drawing.Point(76, 12)
        Me._o_carg_3.Name = "_o_carg_3"
        Me._o_carg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_3.Size = New System.Drawing.Size(37, 17)
        Me._o_carg_3.TabIndex = 6
        Me._o_carg_3.TabStop = True
        Me._o_carg_3.Text = "Pz"
        Me._o_carg_3.UseVisualStyleBackColor = False
        '
        '_o_carg_5
        '
        Me._o_carg_5.AutoSize = True
        Me._o_carg_5.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_5.Location = New System.Drawing.Point(40, 28)
        Me._o_carg_5.Name = "_o_carg_5"
        Me._o_carg_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_5.Size = New System.Drawing.Size(39, 17)
        Me._o_carg_5.TabIndex = 8
        Me._o_carg_5.Text = "My"
        Me._o_carg_5.UseVisualStyleBackColor = False
        '
        '_o_carg_2
        '
        Me._o_carg_2.AutoSize = True
        Me._o_carg_2.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_2.Location = New System.Drawing.Point(40, 12)
        Me._o_carg_2.Name = "_o_carg_2"
        Me._o_carg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_2.Size = New System.Drawing.Size(37, 17)
        Me._o_carg_2.TabIndex = 5
        Me._o_carg_2.Text = "Py"
        Me._o_carg_2.UseVisualStyleBackColor = False
        '
        '_o_carg_4
        '
        Me._o_carg_4.AutoSize = True
        Me._o_carg_4.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_4.Location = New System.Drawing.Point(4, 28)
        Me._o_carg_4.Name = "_o_carg_4"
        Me._o_carg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_4.Size = New System.Drawing.Size(39, 17)
        Me._o_carg_4.TabIndex = 7
        Me._o_carg_4.Text = "Mx"
        Me._o_carg_4.UseVisualStyleBackColor = False
        '
        '_o_carg_1
        '
        Me._o_carg_1.AutoSize = True
        Me._o_carg_1.BackColor = System.Drawing.SystemColors.Control
        Me._o_carg_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_carg_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_carg_1.Location = New System.Drawing.Point(4, 12)
        Me._o_carg_1.Name = "_o_carg_1"
        Me._o_carg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_carg_1.Size = New System.Drawing.Size(37, 17)
        Me._o_carg_1.TabIndex = 4
        Me._o_carg_1.Text = "Px"
        Me._o_carg_1.UseVisualStyleBackColor = False
        '
        'p_vaa
        '
        Me.p_vaa.BackColor = System.Drawing.SystemColors.Control
        Me.p_vaa.Controls.Add(Me._t_carga_0)
        Me.p_vaa.Controls.Add(Me._t_carga_1)
        Me.p_vaa.Controls.Add(Me.l_carga_b)
        Me.p_vaa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_vaa.Location = New System.Drawing.Point(1, 337)
        Me.p_vaa.Name = "p_vaa"
        Me.p_vaa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_vaa.Size = New System.Drawing.Size(117, 57)
        Me.p_vaa.TabIndex = 38
        Me.p_vaa.TabStop = False
        Me.p_vaa.Visible = False
        '
        '_t_carga_0
        '
        Me._t_carga_0.AcceptsReturn = True
        Me._t_carga_0.BackColor = System.Drawing.Color.White
        Me._t_carga_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_carga_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_carga_0.Location = New System.Drawing.Point(32, 12)
        Me._t_carga_0.MaxLength = 0
        Me._t_carga_0.Name = "_t_carga_0"
        Me._t_carga_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_carga_0.Size = New System.Drawing.Size(77, 20)
        Me._t_carga_0.TabIndex = 26
        '
        '_t_carga_1
        '
        Me._t_carga_1.AcceptsReturn = True
        Me._t_carga_1.BackColor = System.Drawing.Color.White
        Me._t_carga_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_carga_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_carga_1.Location = New System.Drawing.Point(32, 33)
        Me._t_carga_1.MaxLength = 0
        Me._t_carga_1.Name = "_t_carga_1"
        Me._t_carga_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_carga_1.Size = New System.Drawing.Size(77, 20)
        Me._t_carga_1.TabIndex = 27
        '
        'l_carga_b
        '
        Me.l_carga_b.AutoSize = True
        Me.l_carga_b.BackColor = System.Drawing.SystemColors.Control
        Me.l_carga_b.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_carga_b.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_carga_b.Location = New System.Drawing.Point(4, 16)
        Me.l_carga_b.Name = "l_carga_b"
        Me.l_carga_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_carga_b.Size = New System.Drawing.Size(34, 13)
        Me.l_carga_b.TabIndex = 25
        Me.l_carga_b.Text = "&Valor:"
        '
        'b_ana_car
        '
        Me.b_ana_car.BackColor = System.Drawing.SystemColors.Control
        Me.b_ana_car.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_ana_car.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_ana_car.Location = New System.Drawing.Point(1, 397)
        Me.b_ana_car.Name = "b_ana_car"
        Me.b_ana_car.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_ana_car.Size = New System.Drawing.Size(117, 21)
        Me.b_ana_car.TabIndex = 39
        Me.b_ana_car.Text = "Añadir cargas"
        Me.b_ana_car.UseVisualStyleBackColor = False
        '
        'p_tipo_sel
        '
        Me.p_tipo_sel.BackColor = System.Drawing.SystemColors.Control
        Me.p_tipo_sel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_tipo_sel.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_tipo_sel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_tipo_sel.Location = New System.Drawing.Point(1, 101)
        Me.p_tipo_sel.Name = "p_tipo_sel"
        Me.p_tipo_sel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_tipo_sel.Size = New System.Drawing.Size(117, 19)
        Me.p_tipo_sel.TabIndex = 34
        Me.p_tipo_sel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'p_dist
        '
        Me.p_dist.BackColor = System.Drawing.SystemColors.Control
        Me.p_dist.Controls.Add(Me.HS_dist)
        Me.p_dist.Controls.Add(Me.t_distancia)
        Me.p_dist.Controls.Add(Me.l_dist)
        Me.p_dist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_dist.Location = New System.Drawing.Point(1, 273)
        Me.p_dist.Name = "p_dist"
        Me.p_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_dist.Size = New System.Drawing.Size(117, 57)
        Me.p_dist.TabIndex = 42
        Me.p_dist.TabStop = False
        '
        'HS_dist
        '
        Me.HS_dist.Cursor = System.Windows.Forms.Cursors.Default
        Me.HS_dist.LargeChange = 2
        Me.HS_dist.Location = New System.Drawing.Point(4, 36)
        Me.HS_dist.Maximum = 32768
        Me.HS_dist.Name = "HS_dist"
        Me.HS_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HS_dist.Size = New System.Drawing.Size(105, 16)
        Me.HS_dist.TabIndex = 19
        Me.HS_dist.TabStop = True
        '
        't_distancia
        '
        Me.t_distancia.AcceptsReturn = True
        Me.t_distancia.BackColor = System.Drawing.Color.White
        Me.t_distancia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_distancia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_distancia.Location = New System.Drawing.Point(40, 12)
        Me.t_distancia.MaxLength = 0
        Me.t_distancia.Name = "t_distancia"
        Me.t_distancia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_distancia.Size = New System.Drawing.Size(69, 20)
        Me.t_distancia.TabIndex = 18
        '
        'l_dist
        '
        Me.l_dist.BackColor = System.Drawing.SystemColors.Control
        Me.l_dist.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_dist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_dist.Location = New System.Drawing.Point(4, 16)
        Me.l_dist.Name = "l_dist"
        Me.l_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_dist.Size = New System.Drawing.Size(29, 13)
        Me.l_dist.TabIndex = 17
        Me.l_dist.Text = "Dist."
        '
        'FCargasBarras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(119, 443)
        Me.Controls.Add(Me.p_dist)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.p_rep2)
        Me.Controls.Add(Me.pict_cargas)
        Me.Controls.Add(Me.b_tipo_car)
        Me.Controls.Add(Me.p_seli)
        Me.Controls.Add(Me.p_s)
        Me.Controls.Add(Me.p_carg)
        Me.Controls.Add(Me.p_vaa)
        Me.Controls.Add(Me.b_ana_car)
        Me.Controls.Add(Me.p_tipo_sel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FCargasBarras"
        Me.Text = "Cargas en barras"
        Me.p_rep2.ResumeLayout(False)
        Me.p_rep2.PerformLayout()
        CType(Me.pict_cargas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_seli.ResumeLayout(False)
        Me.p_seli.PerformLayout()
        Me.p_s.ResumeLayout(False)
        Me.p_s.PerformLayout()
        Me.p_carg.ResumeLayout(False)
        Me.p_carg.PerformLayout()
        Me.p_vaa.ResumeLayout(False)
        Me.p_vaa.PerformLayout()
        Me.p_dist.ResumeLayout(False)
        Me.p_dist.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
