<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVista3D
	Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	Public Sub New()
		MyBase.New()
		'Llamada necesaria para el Diseñador de Windows Forms.
		InitializeComponent()
	End Sub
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
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _f_ff_1 As System.Windows.Forms.GroupBox
	Public WithEvents _T_R_4 As System.Windows.Forms.TextBox
	Public WithEvents _T_R_3 As System.Windows.Forms.TextBox
	Public WithEvents Panel3D3 As System.Windows.Forms.Label
	Public WithEvents Panel3D4 As System.Windows.Forms.Label
	Public WithEvents _f_ff_0 As System.Windows.Forms.GroupBox
	Public WithEvents _T_R_0 As System.Windows.Forms.TextBox
	Public WithEvents _T_R_1 As System.Windows.Forms.TextBox
	Public WithEvents _T_R_2 As System.Windows.Forms.TextBox
	Public WithEvents _o_z_0 As System.Windows.Forms.RadioButton
	Public WithEvents _o_z_1 As System.Windows.Forms.RadioButton
	Public WithEvents l_z As System.Windows.Forms.Label
	Public WithEvents l_y As System.Windows.Forms.Label
	Public WithEvents l_x As System.Windows.Forms.Label
	Public WithEvents o_axonometrica As System.Windows.Forms.RadioButton
	Public WithEvents o_caballera As System.Windows.Forms.RadioButton
	Public WithEvents o_isometrica As System.Windows.Forms.RadioButton
	Public WithEvents o_elevyz As System.Windows.Forms.RadioButton
	Public WithEvents o_elevxz As System.Windows.Forms.RadioButton
	Public WithEvents o_top As System.Windows.Forms.RadioButton
	Public WithEvents P_diana As System.Windows.Forms.PictureBox
	Public WithEvents b_cancel As System.Windows.Forms.Button
	Public WithEvents b_ok As System.Windows.Forms.Button
	Public WithEvents P_view As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._f_ff_1 = New System.Windows.Forms.GroupBox()
        Me._T_R_4 = New System.Windows.Forms.TextBox()
        Me._T_R_3 = New System.Windows.Forms.TextBox()
        Me.Panel3D3 = New System.Windows.Forms.Label()
        Me.Panel3D4 = New System.Windows.Forms.Label()
        Me._f_ff_0 = New System.Windows.Forms.GroupBox()
        Me._T_R_0 = New System.Windows.Forms.TextBox()
        Me._T_R_1 = New System.Windows.Forms.TextBox()
        Me._T_R_2 = New System.Windows.Forms.TextBox()
        Me._o_z_0 = New System.Windows.Forms.RadioButton()
        Me._o_z_1 = New System.Windows.Forms.RadioButton()
        Me.l_z = New System.Windows.Forms.Label()
        Me.l_y = New System.Windows.Forms.Label()
        Me.l_x = New System.Windows.Forms.Label()
        Me.o_axonometrica = New System.Windows.Forms.RadioButton()
        Me.o_caballera = New System.Windows.Forms.RadioButton()
        Me.o_isometrica = New System.Windows.Forms.RadioButton()
        Me.o_elevyz = New System.Windows.Forms.RadioButton()
        Me.o_elevxz = New System.Windows.Forms.RadioButton()
        Me.o_top = New System.Windows.Forms.RadioButton()
        Me.P_diana = New System.Windows.Forms.PictureBox()
        Me.b_cancel = New System.Windows.Forms.Button()
        Me.b_ok = New System.Windows.Forms.Button()
        Me.P_view = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._f_ff_1.SuspendLayout()
        Me._f_ff_0.SuspendLayout()
        CType(Me.P_diana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_f_ff_1
        '
        Me._f_ff_1.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_1.Controls.Add(Me._T_R_4)
        Me._f_ff_1.Controls.Add(Me._T_R_3)
        Me._f_ff_1.Controls.Add(Me.Panel3D3)
        Me._f_ff_1.Controls.Add(Me.Panel3D4)
        Me._f_ff_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._f_ff_1.Location = New System.Drawing.Point(2, 139)
        Me._f_ff_1.Name = "_f_ff_1"
        Me._f_ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_1.Size = New System.Drawing.Size(157, 33)
        Me._f_ff_1.TabIndex = 33
        Me._f_ff_1.TabStop = False
        '
        '_T_R_4
        '
        Me._T_R_4.AcceptsReturn = True
        Me._T_R_4.BackColor = System.Drawing.Color.White
        Me._T_R_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_R_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_R_4.Location = New System.Drawing.Point(96, 8)
        Me._T_R_4.MaxLength = 0
        Me._T_R_4.Name = "_T_R_4"
        Me._T_R_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_R_4.Size = New System.Drawing.Size(41, 20)
        Me._T_R_4.TabIndex = 17
        Me._T_R_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_T_R_3
        '
        Me._T_R_3.AcceptsReturn = True
        Me._T_R_3.BackColor = System.Drawing.Color.White
        Me._T_R_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_R_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_R_3.Location = New System.Drawing.Point(16, 8)
        Me._T_R_3.MaxLength = 0
        Me._T_R_3.Name = "_T_R_3"
        Me._T_R_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_R_3.Size = New System.Drawing.Size(41, 20)
        Me._T_R_3.TabIndex = 16
        Me._T_R_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3D3
        '
        Me.Panel3D3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3D3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3D3.Location = New System.Drawing.Point(4, 8)
        Me.Panel3D3.Name = "Panel3D3"
        Me.Panel3D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D3.Size = New System.Drawing.Size(13, 17)
        Me.Panel3D3.TabIndex = 23
        Me.Panel3D3.Text = "a"
        '
        'Panel3D4
        '
        Me.Panel3D4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3D4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3D4.Location = New System.Drawing.Point(84, 8)
        Me.Panel3D4.Name = "Panel3D4"
        Me.Panel3D4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D4.Size = New System.Drawing.Size(13, 17)
        Me.Panel3D4.TabIndex = 22
        Me.Panel3D4.Text = "b"
        '
        '_f_ff_0
        '
        Me._f_ff_0.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_0.Controls.Add(Me._T_R_0)
        Me._f_ff_0.Controls.Add(Me._T_R_1)
        Me._f_ff_0.Controls.Add(Me._T_R_2)
        Me._f_ff_0.Controls.Add(Me._o_z_0)
        Me._f_ff_0.Controls.Add(Me._o_z_1)
        Me._f_ff_0.Controls.Add(Me.l_z)
        Me._f_ff_0.Controls.Add(Me.l_y)
        Me._f_ff_0.Controls.Add(Me.l_x)
        Me._f_ff_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._f_ff_0.Location = New System.Drawing.Point(2, 57)
        Me._f_ff_0.Name = "_f_ff_0"
        Me._f_ff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_0.Size = New System.Drawing.Size(157, 74)
        Me._f_ff_0.TabIndex = 29
        Me._f_ff_0.TabStop = False
        '
        '_T_R_0
        '
        Me._T_R_0.AcceptsReturn = True
        Me._T_R_0.BackColor = System.Drawing.Color.White
        Me._T_R_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_R_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_R_0.Location = New System.Drawing.Point(24, 8)
        Me._T_R_0.MaxLength = 0
        Me._T_R_0.Name = "_T_R_0"
        Me._T_R_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_R_0.Size = New System.Drawing.Size(49, 20)
        Me._T_R_0.TabIndex = 9
        Me._T_R_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_T_R_1
        '
        Me._T_R_1.AcceptsReturn = True
        Me._T_R_1.BackColor = System.Drawing.Color.White
        Me._T_R_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_R_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_R_1.Location = New System.Drawing.Point(24, 29)
        Me._T_R_1.MaxLength = 0
        Me._T_R_1.Name = "_T_R_1"
        Me._T_R_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_R_1.Size = New System.Drawing.Size(49, 20)
        Me._T_R_1.TabIndex = 11
        Me._T_R_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_T_R_2
        '
        Me._T_R_2.AcceptsReturn = True
        Me._T_R_2.BackColor = System.Drawing.Color.White
        Me._T_R_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_R_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_R_2.Location = New System.Drawing.Point(24, 50)
        Me._T_R_2.MaxLength = 0
        Me._T_R_2.Name = "_T_R_2"
        Me._T_R_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_R_2.Size = New System.Drawing.Size(49, 20)
        Me._T_R_2.TabIndex = 13
        Me._T_R_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_o_z_0
        '
        Me._o_z_0.AutoSize = True
        Me._o_z_0.BackColor = System.Drawing.SystemColors.Control
        Me._o_z_0.Checked = True
        Me._o_z_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_z_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_z_0.Location = New System.Drawing.Point(96, 51)
        Me._o_z_0.Name = "_o_z_0"
        Me._o_z_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_z_0.Size = New System.Drawing.Size(58, 17)
        Me._o_z_0.TabIndex = 15
        Me._o_z_0.TabStop = True
        Me._o_z_0.Text = "Zdown"
        Me._o_z_0.UseVisualStyleBackColor = False
        Me._o_z_0.Visible = False
        '
        '_o_z_1
        '
        Me._o_z_1.AutoSize = True
        Me._o_z_1.BackColor = System.Drawing.SystemColors.Control
        Me._o_z_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_z_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_z_1.Location = New System.Drawing.Point(96, 35)
        Me._o_z_1.Name = "_o_z_1"
        Me._o_z_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_z_1.Size = New System.Drawing.Size(44, 17)
        Me._o_z_1.TabIndex = 14
        Me._o_z_1.Text = "Zup"
        Me._o_z_1.UseVisualStyleBackColor = False
        Me._o_z_1.Visible = False
        '
        'l_z
        '
        Me.l_z.BackColor = System.Drawing.SystemColors.Control
        Me.l_z.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_z.Location = New System.Drawing.Point(4, 50)
        Me.l_z.Name = "l_z"
        Me.l_z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_z.Size = New System.Drawing.Size(17, 17)
        Me.l_z.TabIndex = 12
        Me.l_z.Text = "Z :"
        '
        'l_y
        '
        Me.l_y.BackColor = System.Drawing.SystemColors.Control
        Me.l_y.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_y.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_y.Location = New System.Drawing.Point(4, 29)
        Me.l_y.Name = "l_y"
        Me.l_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_y.Size = New System.Drawing.Size(17, 17)
        Me.l_y.TabIndex = 10
        Me.l_y.Text = "Y :"
        '
        'l_x
        '
        Me.l_x.BackColor = System.Drawing.SystemColors.Control
        Me.l_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_x.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_x.Location = New System.Drawing.Point(4, 8)
        Me.l_x.Name = "l_x"
        Me.l_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_x.Size = New System.Drawing.Size(17, 17)
        Me.l_x.TabIndex = 8
        Me.l_x.Text = "X :"
        '
        'o_axonometrica
        '
        Me.o_axonometrica.AutoSize = True
        Me.o_axonometrica.BackColor = System.Drawing.SystemColors.Control
        Me.o_axonometrica.Checked = True
        Me.o_axonometrica.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_axonometrica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_axonometrica.Location = New System.Drawing.Point(2, 2)
        Me.o_axonometrica.Name = "o_axonometrica"
        Me.o_axonometrica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_axonometrica.Size = New System.Drawing.Size(89, 17)
        Me.o_axonometrica.TabIndex = 23
        Me.o_axonometrica.TabStop = True
        Me.o_axonometrica.Text = "Axonometrica"
        Me.o_axonometrica.UseVisualStyleBackColor = False
        '
        'o_caballera
        '
        Me.o_caballera.AutoSize = True
        Me.o_caballera.BackColor = System.Drawing.SystemColors.Control
        Me.o_caballera.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_caballera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_caballera.Location = New System.Drawing.Point(2, 36)
        Me.o_caballera.Name = "o_caballera"
        Me.o_caballera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_caballera.Size = New System.Drawing.Size(69, 17)
        Me.o_caballera.TabIndex = 25
        Me.o_caballera.Text = "Caballera"
        Me.o_caballera.UseVisualStyleBackColor = False
        '
        'o_isometrica
        '
        Me.o_isometrica.AutoSize = True
        Me.o_isometrica.BackColor = System.Drawing.SystemColors.Control
        Me.o_isometrica.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_isometrica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_isometrica.Location = New System.Drawing.Point(2, 19)
        Me.o_isometrica.Name = "o_isometrica"
        Me.o_isometrica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_isometrica.Size = New System.Drawing.Size(73, 17)
        Me.o_isometrica.TabIndex = 24
        Me.o_isometrica.Text = "Isometrica"
        Me.o_isometrica.UseVisualStyleBackColor = False
        '
        'o_elevyz
        '
        Me.o_elevyz.AutoSize = True
        Me.o_elevyz.BackColor = System.Drawing.SystemColors.Control
        Me.o_elevyz.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_elevyz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_elevyz.Location = New System.Drawing.Point(91, 2)
        Me.o_elevyz.Name = "o_elevyz"
        Me.o_elevyz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_elevyz.Size = New System.Drawing.Size(74, 17)
        Me.o_elevyz.TabIndex = 26
        Me.o_elevyz.Text = "Alzado YZ"
        Me.o_elevyz.UseVisualStyleBackColor = False
        '
        'o_elevxz
        '
        Me.o_elevxz.AutoSize = True
        Me.o_elevxz.BackColor = System.Drawing.SystemColors.Control
        Me.o_elevxz.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_elevxz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_elevxz.Location = New System.Drawing.Point(91, 19)
        Me.o_elevxz.Name = "o_elevxz"
        Me.o_elevxz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_elevxz.Size = New System.Drawing.Size(74, 17)
        Me.o_elevxz.TabIndex = 27
        Me.o_elevxz.Text = "Alzado XZ"
        Me.o_elevxz.UseVisualStyleBackColor = False
        '
        'o_top
        '
        Me.o_top.AutoSize = True
        Me.o_top.BackColor = System.Drawing.SystemColors.Control
        Me.o_top.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_top.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_top.Location = New System.Drawing.Point(91, 36)
        Me.o_top.Name = "o_top"
        Me.o_top.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_top.Size = New System.Drawing.Size(55, 17)
        Me.o_top.TabIndex = 28
        Me.o_top.Text = "Planta"
        Me.o_top.UseVisualStyleBackColor = False
        '
        'P_diana
        '
        Me.P_diana.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_diana.BackColor = System.Drawing.Color.White
        Me.P_diana.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_diana.Cursor = System.Windows.Forms.Cursors.Cross
        Me.P_diana.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_diana.Location = New System.Drawing.Point(2, 290)
        Me.P_diana.Name = "P_diana"
        Me.P_diana.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_diana.Size = New System.Drawing.Size(157, 129)
        Me.P_diana.TabIndex = 32
        Me.P_diana.TabStop = False
        '
        'b_cancel
        '
        Me.b_cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_cancel.BackColor = System.Drawing.SystemColors.Control
        Me.b_cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.b_cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_cancel.Location = New System.Drawing.Point(94, 422)
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_cancel.Size = New System.Drawing.Size(65, 29)
        Me.b_cancel.TabIndex = 30
        Me.b_cancel.Text = "&Cancelar"
        Me.b_cancel.UseVisualStyleBackColor = False
        '
        'b_ok
        '
        Me.b_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_ok.BackColor = System.Drawing.SystemColors.Control
        Me.b_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_ok.Location = New System.Drawing.Point(2, 422)
        Me.b_ok.Name = "b_ok"
        Me.b_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_ok.Size = New System.Drawing.Size(85, 29)
        Me.b_ok.TabIndex = 31
        Me.b_ok.Text = "&Aceptar"
        Me.b_ok.UseVisualStyleBackColor = False
        '
        'P_view
        '
        Me.P_view.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_view.BackColor = System.Drawing.Color.White
        Me.P_view.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_view.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_view.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_view.Location = New System.Drawing.Point(2, 178)
        Me.P_view.Name = "P_view"
        Me.P_view.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_view.Size = New System.Drawing.Size(157, 109)
        Me.P_view.TabIndex = 22
        Me.P_view.TabStop = False
        '
        'FVista3D
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(166, 453)
        Me.Controls.Add(Me._f_ff_1)
        Me.Controls.Add(Me._f_ff_0)
        Me.Controls.Add(Me.o_axonometrica)
        Me.Controls.Add(Me.o_caballera)
        Me.Controls.Add(Me.o_isometrica)
        Me.Controls.Add(Me.o_elevyz)
        Me.Controls.Add(Me.o_elevxz)
        Me.Controls.Add(Me.o_top)
        Me.Controls.Add(Me.P_diana)
        Me.Controls.Add(Me.b_cancel)
        Me.Controls.Add(Me.b_ok)
        Me.Controls.Add(Me.P_view)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FVista3D"
        Me.Text = "Vista 3D"
        Me._f_ff_1.ResumeLayout(False)
        Me._f_ff_1.PerformLayout()
        Me._f_ff_0.ResumeLayout(False)
        Me._f_ff_0.PerformLayout()
        CType(Me.P_diana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
