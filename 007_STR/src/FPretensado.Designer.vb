<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPretensado
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _T_1_0 As System.Windows.Forms.TextBox
	Public WithEvents _T_1_1 As System.Windows.Forms.TextBox
	Public WithEvents _t_2_1 As System.Windows.Forms.TextBox
	Public WithEvents _t_2_0 As System.Windows.Forms.TextBox
	Public WithEvents b_n_t As System.Windows.Forms.Button
	Public WithEvents l_tr As System.Windows.Forms.ListBox
	Public WithEvents b_g_t As System.Windows.Forms.Button
	Public WithEvents BBorrarTramo As System.Windows.Forms.Button
	Public WithEvents t_pp As System.Windows.Forms.TextBox
	Public WithEvents LTramo As System.Windows.Forms.Label
	Public WithEvents _l_z_1 As System.Windows.Forms.Label
	Public WithEvents _l_x_1 As System.Windows.Forms.Label
	Public WithEvents _l_x_0 As System.Windows.Forms.Label
	Public WithEvents _l_z_0 As System.Windows.Forms.Label
	Public WithEvents _l_z_2 As System.Windows.Forms.Label
	Public WithEvents TBarra As System.Windows.Forms.TextBox
	Public WithEvents b_cerrar As System.Windows.Forms.Button
	Public WithEvents p_p As System.Windows.Forms.PictureBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents LEstado As System.Windows.Forms.Label
	Public WithEvents LLong As System.Windows.Forms.Label
	Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
	Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._T_1_0 = New System.Windows.Forms.TextBox()
		Me._T_1_1 = New System.Windows.Forms.TextBox()
		Me._t_2_1 = New System.Windows.Forms.TextBox()
		Me._t_2_0 = New System.Windows.Forms.TextBox()
		Me.b_n_t = New System.Windows.Forms.Button()
		Me.l_tr = New System.Windows.Forms.ListBox()
		Me.b_g_t = New System.Windows.Forms.Button()
		Me.BBorrarTramo = New System.Windows.Forms.Button()
		Me.t_pp = New System.Windows.Forms.TextBox()
		Me.LTramo = New System.Windows.Forms.Label()
		Me._l_z_1 = New System.Windows.Forms.Label()
		Me._l_x_1 = New System.Windows.Forms.Label()
		Me._l_x_0 = New System.Windows.Forms.Label()
		Me._l_z_0 = New System.Windows.Forms.Label()
		Me._l_z_2 = New System.Windows.Forms.Label()
		Me.TBarra = New System.Windows.Forms.TextBox()
		Me.b_cerrar = New System.Windows.Forms.Button()
		Me.p_p = New System.Windows.Forms.PictureBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.LEstado = New System.Windows.Forms.Label()
		Me.LLong = New System.Windows.Forms.Label()
		Me.GrDatos = New System.Windows.Forms.GroupBox()
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.Frame1.SuspendLayout()
		CType(Me.p_p, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GrDatos.SuspendLayout()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.GrDatos)
		Me.Frame1.Controls.Add(Me.b_n_t)
		Me.Frame1.Controls.Add(Me.l_tr)
		Me.Frame1.Controls.Add(Me.b_g_t)
		Me.Frame1.Controls.Add(Me.BBorrarTramo)
		Me.Frame1.Controls.Add(Me.LTramo)
		Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(785, 251)
		Me.Frame1.TabIndex = 14
		Me.Frame1.TabStop = False
		'
		'_T_1_0
		'
		Me._T_1_0.AcceptsReturn = True
		Me._T_1_0.BackColor = System.Drawing.Color.White
		Me._T_1_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._T_1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._T_1_0.Location = New System.Drawing.Point(117, 13)
		Me._T_1_0.MaxLength = 0
		Me._T_1_0.Name = "_T_1_0"
		Me._T_1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._T_1_0.Size = New System.Drawing.Size(41, 20)
		Me._T_1_0.TabIndex = 18
		'
		'_T_1_1
		'
		Me._T_1_1.AcceptsReturn = True
		Me._T_1_1.BackColor = System.Drawing.Color.White
		Me._T_1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._T_1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._T_1_1.Location = New System.Drawing.Point(177, 13)
		Me._T_1_1.MaxLength = 0
		Me._T_1_1.Name = "_T_1_1"
		Me._T_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._T_1_1.Size = New System.Drawing.Size(41, 20)
		Me._T_1_1.TabIndex = 17
		'
		'_t_2_1
		'
		Me._t_2_1.AcceptsReturn = True
		Me._t_2_1.BackColor = System.Drawing.Color.White
		Me._t_2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._t_2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._t_2_1.Location = New System.Drawing.Point(308, 13)
		Me._t_2_1.MaxLength = 0
		Me._t_2_1.Name = "_t_2_1"
		Me._t_2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._t_2_1.Size = New System.Drawing.Size(41, 20)
		Me._t_2_1.TabIndex = 16
		'
		'_t_2_0
		'
		Me._t_2_0.AcceptsReturn = True
		Me._t_2_0.BackColor = System.Drawing.Color.White
		Me._t_2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._t_2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._t_2_0.Location = New System.Drawing.Point(241, 13)
		Me._t_2_0.MaxLength = 0
		Me._t_2_0.Name = "_t_2_0"
		Me._t_2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._t_2_0.Size = New System.Drawing.Size(41, 20)
		Me._t_2_0.TabIndex = 15
		'
		'b_n_t
		'
		Me.b_n_t.BackColor = System.Drawing.SystemColors.Control
		Me.b_n_t.Cursor = System.Windows.Forms.Cursors.Default
		Me.b_n_t.ForeColor = System.Drawing.SystemColors.ControlText
		Me.b_n_t.Image = My.Resources.NewDocumentHS
		Me.b_n_t.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.b_n_t.Location = New System.Drawing.Point(369, 15)
		Me.b_n_t.Name = "b_n_t"
		Me.b_n_t.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.b_n_t.Size = New System.Drawing.Size(113, 38)
		Me.b_n_t.TabIndex = 14
		Me.b_n_t.Text = "Nuevo &tramo recto"
		Me.b_n_t.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.b_n_t.UseVisualStyleBackColor = False
		'
		'l_tr
		'
		Me.l_tr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.l_tr.BackColor = System.Drawing.Color.White
		Me.l_tr.Cursor = System.Windows.Forms.Cursors.Default
		Me.l_tr.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.l_tr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.l_tr.ItemHeight = 14
		Me.l_tr.Location = New System.Drawing.Point(7, 57)
		Me.l_tr.Name = "l_tr"
		Me.l_tr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.l_tr.Size = New System.Drawing.Size(772, 186)
		Me.l_tr.TabIndex = 13
		'
		'b_g_t
		'
		Me.b_g_t.BackColor = System.Drawing.SystemColors.Control
		Me.b_g_t.Cursor = System.Windows.Forms.Cursors.Default
		Me.b_g_t.ForeColor = System.Drawing.SystemColors.ControlText
		Me.b_g_t.Location = New System.Drawing.Point(607, 15)
		Me.b_g_t.Name = "b_g_t"
		Me.b_g_t.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.b_g_t.Size = New System.Drawing.Size(146, 38)
		Me.b_g_t.TabIndex = 12
		Me.b_g_t.Text = "&Generar tramos rectos con parabola cúbica"
		Me.b_g_t.UseVisualStyleBackColor = False
		'
		'BBorrarTramo
		'
		Me.BBorrarTramo.BackColor = System.Drawing.SystemColors.Control
		Me.BBorrarTramo.Cursor = System.Windows.Forms.Cursors.Default
		Me.BBorrarTramo.Enabled = False
		Me.BBorrarTramo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BBorrarTramo.Image = My.Resources.DeleteHS
		Me.BBorrarTramo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BBorrarTramo.Location = New System.Drawing.Point(488, 15)
		Me.BBorrarTramo.Name = "BBorrarTramo"
		Me.BBorrarTramo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BBorrarTramo.Size = New System.Drawing.Size(113, 38)
		Me.BBorrarTramo.TabIndex = 11
		Me.BBorrarTramo.Text = "Borrar tramo recto"
		Me.BBorrarTramo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BBorrarTramo.UseVisualStyleBackColor = False
		'
		't_pp
		'
		Me.t_pp.AcceptsReturn = True
		Me.t_pp.BackColor = System.Drawing.Color.White
		Me.t_pp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.t_pp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.t_pp.Location = New System.Drawing.Point(51, 13)
		Me.t_pp.MaxLength = 0
		Me.t_pp.Name = "t_pp"
		Me.t_pp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.t_pp.Size = New System.Drawing.Size(41, 20)
		Me.t_pp.TabIndex = 10
		'
		'LTramo
		'
		Me.LTramo.BackColor = System.Drawing.SystemColors.Control
		Me.LTramo.Cursor = System.Windows.Forms.Cursors.Default
		Me.LTramo.ForeColor = System.Drawing.SystemColors.GrayText
		Me.LTramo.Location = New System.Drawing.Point(4, 72)
		Me.LTramo.Name = "LTramo"
		Me.LTramo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LTramo.Size = New System.Drawing.Size(21, 33)
		Me.LTramo.TabIndex = 28
		'
		'_l_z_1
		'
		Me._l_z_1.AutoSize = True
		Me._l_z_1.BackColor = System.Drawing.SystemColors.Control
		Me._l_z_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._l_z_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._l_z_1.Location = New System.Drawing.Point(288, 16)
		Me._l_z_1.Name = "_l_z_1"
		Me._l_z_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._l_z_1.Size = New System.Drawing.Size(18, 13)
		Me._l_z_1.TabIndex = 3
		Me._l_z_1.Text = "z2"
		'
		'_l_x_1
		'
		Me._l_x_1.AutoSize = True
		Me._l_x_1.BackColor = System.Drawing.SystemColors.Control
		Me._l_x_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._l_x_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._l_x_1.Location = New System.Drawing.Point(224, 16)
		Me._l_x_1.Name = "_l_x_1"
		Me._l_x_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._l_x_1.Size = New System.Drawing.Size(18, 13)
		Me._l_x_1.TabIndex = 5
		Me._l_x_1.Text = "x2"
		'
		'_l_x_0
		'
		Me._l_x_0.AutoSize = True
		Me._l_x_0.BackColor = System.Drawing.SystemColors.Control
		Me._l_x_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._l_x_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._l_x_0.Location = New System.Drawing.Point(98, 16)
		Me._l_x_0.Name = "_l_x_0"
		Me._l_x_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._l_x_0.Size = New System.Drawing.Size(18, 13)
		Me._l_x_0.TabIndex = 6
		Me._l_x_0.Text = "x1"
		'
		'_l_z_0
		'
		Me._l_z_0.AutoSize = True
		Me._l_z_0.BackColor = System.Drawing.SystemColors.Control
		Me._l_z_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._l_z_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._l_z_0.Location = New System.Drawing.Point(160, 16)
		Me._l_z_0.Name = "_l_z_0"
		Me._l_z_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._l_z_0.Size = New System.Drawing.Size(18, 13)
		Me._l_z_0.TabIndex = 20
		Me._l_z_0.Text = "z1"
		'
		'_l_z_2
		'
		Me._l_z_2.AutoSize = True
		Me._l_z_2.BackColor = System.Drawing.SystemColors.Control
		Me._l_z_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._l_z_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._l_z_2.Location = New System.Drawing.Point(6, 16)
		Me._l_z_2.Name = "_l_z_2"
		Me._l_z_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._l_z_2.Size = New System.Drawing.Size(39, 13)
		Me._l_z_2.TabIndex = 19
		Me._l_z_2.Text = "Fuerza"
		'
		'TBarra
		'
		Me.TBarra.AcceptsReturn = True
		Me.TBarra.BackColor = System.Drawing.Color.White
		Me.TBarra.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TBarra.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TBarra.Location = New System.Drawing.Point(56, 21)
		Me.TBarra.MaxLength = 0
		Me.TBarra.Name = "TBarra"
		Me.TBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TBarra.Size = New System.Drawing.Size(45, 20)
		Me.TBarra.TabIndex = 12
		'
		'b_cerrar
		'
		Me.b_cerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.b_cerrar.BackColor = System.Drawing.SystemColors.Control
		Me.b_cerrar.Cursor = System.Windows.Forms.Cursors.Default
		Me.b_cerrar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.b_cerrar.Image = My.Resources.Cerrar16
		Me.b_cerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.b_cerrar.Location = New System.Drawing.Point(703, 17)
		Me.b_cerrar.Name = "b_cerrar"
		Me.b_cerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.b_cerrar.Size = New System.Drawing.Size(73, 29)
		Me.b_cerrar.TabIndex = 11
		Me.b_cerrar.Text = "&Cerrar"
		Me.b_cerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.b_cerrar.UseVisualStyleBackColor = False
		'
		'p_p
		'
		Me.p_p.BackColor = System.Drawing.Color.White
		Me.p_p.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.p_p.Cursor = System.Windows.Forms.Cursors.Default
		Me.p_p.Dock = System.Windows.Forms.DockStyle.Fill
		Me.p_p.ForeColor = System.Drawing.SystemColors.ControlText
		Me.p_p.Location = New System.Drawing.Point(0, 0)
		Me.p_p.Name = "p_p"
		Me.p_p.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.p_p.Size = New System.Drawing.Size(785, 247)
		Me.p_p.TabIndex = 10
		Me.p_p.TabStop = False
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(12, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(32, 13)
		Me.Label4.TabIndex = 13
		Me.Label4.Text = "Barra"
		'
		'LEstado
		'
		Me.LEstado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LEstado.BackColor = System.Drawing.SystemColors.Control
		Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
		Me.LEstado.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LEstado.Location = New System.Drawing.Point(188, 24)
		Me.LEstado.Name = "LEstado"
		Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LEstado.Size = New System.Drawing.Size(494, 17)
		Me.LEstado.TabIndex = 15
		Me.LEstado.Text = "..."
		'
		'LLong
		'
		Me.LLong.BackColor = System.Drawing.SystemColors.Control
		Me.LLong.Cursor = System.Windows.Forms.Cursors.Default
		Me.LLong.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LLong.Location = New System.Drawing.Point(112, 24)
		Me.LLong.Name = "LLong"
		Me.LLong.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LLong.Size = New System.Drawing.Size(70, 17)
		Me.LLong.TabIndex = 16
		Me.LLong.Text = "..."
		'
		'GrDatos
		'
		Me.GrDatos.Controls.Add(Me.t_pp)
		Me.GrDatos.Controls.Add(Me._t_2_1)
		Me.GrDatos.Controls.Add(Me._T_1_1)
		Me.GrDatos.Controls.Add(Me._t_2_0)
		Me.GrDatos.Controls.Add(Me._T_1_0)
		Me.GrDatos.Controls.Add(Me._l_z_2)
		Me.GrDatos.Controls.Add(Me._l_x_0)
		Me.GrDatos.Controls.Add(Me._l_z_0)
		Me.GrDatos.Controls.Add(Me._l_z_1)
		Me.GrDatos.Controls.Add(Me._l_x_1)
		Me.GrDatos.Enabled = False
		Me.GrDatos.Location = New System.Drawing.Point(6, 11)
		Me.GrDatos.Name = "GrDatos"
		Me.GrDatos.Size = New System.Drawing.Size(357, 40)
		Me.GrDatos.TabIndex = 29
		Me.GrDatos.TabStop = False
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.SplitContainer1.Location = New System.Drawing.Point(3, 52)
		Me.SplitContainer1.Name = "SplitContainer1"
		Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.Frame1)
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.p_p)
		Me.SplitContainer1.Size = New System.Drawing.Size(785, 502)
		Me.SplitContainer1.SplitterDistance = 251
		Me.SplitContainer1.TabIndex = 17
		'
		'FPretensado
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(792, 566)
		Me.Controls.Add(Me.SplitContainer1)
		Me.Controls.Add(Me.LLong)
		Me.Controls.Add(Me.LEstado)
		Me.Controls.Add(Me.TBarra)
		Me.Controls.Add(Me.b_cerrar)
		Me.Controls.Add(Me.Label4)
		Me.Name = "FPretensado"
		Me.Text = "Pretensado"
		Me.Frame1.ResumeLayout(False)
		CType(Me.p_p, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GrDatos.ResumeLayout(False)
		Me.GrDatos.PerformLayout()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		Me.SplitContainer1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub

#End Region
End Class
