<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FApoyos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._f_ff_2 = New System.Windows.Forms.GroupBox()
        Me._t_f_4 = New System.Windows.Forms.TextBox()
        Me._t_f_5 = New System.Windows.Forms.TextBox()
        Me._t_f_6 = New System.Windows.Forms.TextBox()
        Me._c_f_1 = New System.Windows.Forms.CheckBox()
        Me._c_f_2 = New System.Windows.Forms.CheckBox()
        Me._c_f_3 = New System.Windows.Forms.CheckBox()
        Me._c_f_4 = New System.Windows.Forms.CheckBox()
        Me._c_f_5 = New System.Windows.Forms.CheckBox()
        Me._c_f_6 = New System.Windows.Forms.CheckBox()
        Me._t_f_1 = New System.Windows.Forms.TextBox()
        Me._t_f_2 = New System.Windows.Forms.TextBox()
        Me._t_f_3 = New System.Windows.Forms.TextBox()
        Me.l_d = New System.Windows.Forms.Label()
        Me._f_ff_1 = New System.Windows.Forms.GroupBox()
        Me._c_e_1 = New System.Windows.Forms.CheckBox()
        Me._c_e_2 = New System.Windows.Forms.CheckBox()
        Me._c_e_3 = New System.Windows.Forms.CheckBox()
        Me._c_e_4 = New System.Windows.Forms.CheckBox()
        Me._c_e_5 = New System.Windows.Forms.CheckBox()
        Me._c_e_6 = New System.Windows.Forms.CheckBox()
        Me._t_e_1 = New System.Windows.Forms.TextBox()
        Me._t_e_2 = New System.Windows.Forms.TextBox()
        Me._t_e_3 = New System.Windows.Forms.TextBox()
        Me._t_e_4 = New System.Windows.Forms.TextBox()
        Me._t_e_5 = New System.Windows.Forms.TextBox()
        Me._t_e_6 = New System.Windows.Forms.TextBox()
        Me.l_k = New System.Windows.Forms.Label()
        Me._f_ff_0 = New System.Windows.Forms.GroupBox()
        Me._c_s_1 = New System.Windows.Forms.CheckBox()
        Me._c_s_2 = New System.Windows.Forms.CheckBox()
        Me._c_s_3 = New System.Windows.Forms.CheckBox()
        Me._c_s_4 = New System.Windows.Forms.CheckBox()
        Me._c_s_5 = New System.Windows.Forms.CheckBox()
        Me._c_s_6 = New System.Windows.Forms.CheckBox()
        Me.b_cancel = New System.Windows.Forms.Button()
        Me.b_ok = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._f_ff_2.SuspendLayout()
        Me._f_ff_1.SuspendLayout()
        Me._f_ff_0.SuspendLayout()
        Me.SuspendLayout()
        '
        '_f_ff_2
        '
        Me._f_ff_2.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_2.Controls.Add(Me._t_f_4)
        Me._f_ff_2.Controls.Add(Me._t_f_5)
        Me._f_ff_2.Controls.Add(Me._t_f_6)
        Me._f_ff_2.Controls.Add(Me._c_f_1)
        Me._f_ff_2.Controls.Add(Me._c_f_2)
        Me._f_ff_2.Controls.Add(Me._c_f_3)
        Me._f_ff_2.Controls.Add(Me._c_f_4)
        Me._f_ff_2.Controls.Add(Me._c_f_5)
        Me._f_ff_2.Controls.Add(Me._c_f_6)
        Me._f_ff_2.Controls.Add(Me._t_f_1)
        Me._f_ff_2.Controls.Add(Me._t_f_2)
        Me._f_ff_2.Controls.Add(Me._t_f_3)
        Me._f_ff_2.Controls.Add(Me.l_d)
        Me._f_ff_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._f_ff_2.Location = New System.Drawing.Point(264, 12)
        Me._f_ff_2.Name = "_f_ff_2"
        Me._f_ff_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_2.Size = New System.Drawing.Size(133, 177)
        Me._f_ff_2.TabIndex = 2
        Me._f_ff_2.TabStop = False
        Me._f_ff_2.Tag = "Fixed displacement"
        Me._f_ff_2.Text = "Desplazamiento fijo"
        '
        '_t_f_4
        '
        Me._t_f_4.AcceptsReturn = True
        Me._t_f_4.BackColor = System.Drawing.Color.White
        Me._t_f_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_4.Location = New System.Drawing.Point(68, 104)
        Me._t_f_4.MaxLength = 0
        Me._t_f_4.Name = "_t_f_4"
        Me._t_f_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_4.Size = New System.Drawing.Size(57, 20)
        Me._t_f_4.TabIndex = 31
        Me._t_f_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_f_5
        '
        Me._t_f_5.AcceptsReturn = True
        Me._t_f_5.BackColor = System.Drawing.Color.White
        Me._t_f_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_5.Location = New System.Drawing.Point(68, 128)
        Me._t_f_5.MaxLength = 0
        Me._t_f_5.Name = "_t_f_5"
        Me._t_f_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_5.Size = New System.Drawing.Size(57, 20)
        Me._t_f_5.TabIndex = 33
        Me._t_f_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_f_6
        '
        Me._t_f_6.AcceptsReturn = True
        Me._t_f_6.BackColor = System.Drawing.Color.White
        Me._t_f_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_6.Location = New System.Drawing.Point(68, 152)
        Me._t_f_6.MaxLength = 0
        Me._t_f_6.Name = "_t_f_6"
        Me._t_f_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_6.Size = New System.Drawing.Size(57, 20)
        Me._t_f_6.TabIndex = 35
        Me._t_f_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_c_f_1
        '
        Me._c_f_1.AutoSize = True
        Me._c_f_1.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_1.Location = New System.Drawing.Point(12, 32)
        Me._c_f_1.Name = "_c_f_1"
        Me._c_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_1.Size = New System.Drawing.Size(33, 17)
        Me._c_f_1.TabIndex = 24
        Me._c_f_1.Text = "X"
        Me._c_f_1.UseVisualStyleBackColor = False
        '
        '_c_f_2
        '
        Me._c_f_2.AutoSize = True
        Me._c_f_2.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_2.Location = New System.Drawing.Point(12, 56)
        Me._c_f_2.Name = "_c_f_2"
        Me._c_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_2.Size = New System.Drawing.Size(33, 17)
        Me._c_f_2.TabIndex = 26
        Me._c_f_2.Text = "Y"
        Me._c_f_2.UseVisualStyleBackColor = False
        '
        '_c_f_3
        '
        Me._c_f_3.AutoSize = True
        Me._c_f_3.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_3.Location = New System.Drawing.Point(12, 80)
        Me._c_f_3.Name = "_c_f_3"
        Me._c_f_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_3.Size = New System.Drawing.Size(33, 17)
        Me._c_f_3.TabIndex = 28
        Me._c_f_3.Text = "Z"
        Me._c_f_3.UseVisualStyleBackColor = False
        '
        '_c_f_4
        '
        Me._c_f_4.AutoSize = True
        Me._c_f_4.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_4.Location = New System.Drawing.Point(12, 104)
        Me._c_f_4.Name = "_c_f_4"
        Me._c_f_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_4.Size = New System.Drawing.Size(58, 17)
        Me._c_f_4.TabIndex = 30
        Me._c_f_4.Tag = "Rot. X"
        Me._c_f_4.Text = "Giro  X"
        Me._c_f_4.UseVisualStyleBackColor = False
        '
        '_c_f_5
        '
        Me._c_f_5.AutoSize = True
        Me._c_f_5.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_5.Location = New System.Drawing.Point(12, 128)
        Me._c_f_5.Name = "_c_f_5"
        Me._c_f_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_5.Size = New System.Drawing.Size(55, 17)
        Me._c_f_5.TabIndex = 32
        Me._c_f_5.Tag = "Rot. Y"
        Me._c_f_5.Text = "Giro Y"
        Me._c_f_5.UseVisualStyleBackColor = False
        '
        '_c_f_6
        '
        Me._c_f_6.AutoSize = True
        Me._c_f_6.BackColor = System.Drawing.SystemColors.Control
        Me._c_f_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_f_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_f_6.Location = New System.Drawing.Point(12, 152)
        Me._c_f_6.Name = "_c_f_6"
        Me._c_f_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_f_6.Size = New System.Drawing.Size(55, 17)
        Me._c_f_6.TabIndex = 34
        Me._c_f_6.Tag = "Rot. Z"
        Me._c_f_6.Text = "Giro Z"
        Me._c_f_6.UseVisualStyleBackColor = False
        '
        '_t_f_1
        '
        Me._t_f_1.AcceptsReturn = True
        Me._t_f_1.BackColor = System.Drawing.Color.White
        Me._t_f_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_1.Location = New System.Drawing.Point(68, 32)
        Me._t_f_1.MaxLength = 0
        Me._t_f_1.Name = "_t_f_1"
        Me._t_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_1.Size = New System.Drawing.Size(57, 20)
        Me._t_f_1.TabIndex = 25
        Me._t_f_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_f_2
        '
        Me._t_f_2.AcceptsReturn = True
        Me._t_f_2.BackColor = System.Drawing.Color.White
        Me._t_f_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_2.Location = New System.Drawing.Point(68, 56)
        Me._t_f_2.MaxLength = 0
        Me._t_f_2.Name = "_t_f_2"
        Me._t_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_2.Size = New System.Drawing.Size(57, 20)
        Me._t_f_2.TabIndex = 27
        Me._t_f_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_f_3
        '
        Me._t_f_3.AcceptsReturn = True
        Me._t_f_3.BackColor = System.Drawing.Color.White
        Me._t_f_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_f_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_f_3.Location = New System.Drawing.Point(68, 80)
        Me._t_f_3.MaxLength = 0
        Me._t_f_3.Name = "_t_f_3"
        Me._t_f_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_f_3.Size = New System.Drawing.Size(57, 20)
        Me._t_f_3.TabIndex = 29
        Me._t_f_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'l_d
        '
        Me.l_d.AutoSize = True
        Me.l_d.BackColor = System.Drawing.SystemColors.Control
        Me.l_d.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_d.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_d.Location = New System.Drawing.Point(68, 16)
        Me.l_d.Name = "l_d"
        Me.l_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_d.Size = New System.Drawing.Size(18, 13)
        Me.l_d.TabIndex = 23
        Me.l_d.Text = "D:"
        '
        '_f_ff_1
        '
        Me._f_ff_1.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_1.Controls.Add(Me._c_e_1)
        Me._f_ff_1.Controls.Add(Me._c_e_2)
        Me._f_ff_1.Controls.Add(Me._c_e_3)
        Me._f_ff_1.Controls.Add(Me._c_e_4)
        Me._f_ff_1.Controls.Add(Me._c_e_5)
        Me._f_ff_1.Controls.Add(Me._c_e_6)
        Me._f_ff_1.Controls.Add(Me._t_e_1)
        Me._f_ff_1.Controls.Add(Me._t_e_2)
        Me._f_ff_1.Controls.Add(Me._t_e_3)
        Me._f_ff_1.Controls.Add(Me._t_e_4)
        Me._f_ff_1.Controls.Add(Me._t_e_5)
        Me._f_ff_1.Controls.Add(Me._t_e_6)
        Me._f_ff_1.Controls.Add(Me.l_k)
        Me._f_ff_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._f_ff_1.Location = New System.Drawing.Point(120, 12)
        Me._f_ff_1.Name = "_f_ff_1"
        Me._f_ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_1.Size = New System.Drawing.Size(141, 177)
        Me._f_ff_1.TabIndex = 1
        Me._f_ff_1.TabStop = False
        Me._f_ff_1.Tag = "Elastic DOF"
        Me._f_ff_1.Text = "Apoyos elásticos"
        '
        '_c_e_1
        '
        Me._c_e_1.AutoSize = True
        Me._c_e_1.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_1.Location = New System.Drawing.Point(12, 32)
        Me._c_e_1.Name = "_c_e_1"
        Me._c_e_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_1.Size = New System.Drawing.Size(33, 17)
        Me._c_e_1.TabIndex = 10
        Me._c_e_1.Text = "X"
        Me._c_e_1.UseVisualStyleBackColor = False
        '
        '_c_e_2
        '
        Me._c_e_2.AutoSize = True
        Me._c_e_2.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_2.Location = New System.Drawing.Point(12, 56)
        Me._c_e_2.Name = "_c_e_2"
        Me._c_e_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_2.Size = New System.Drawing.Size(33, 17)
        Me._c_e_2.TabIndex = 12
        Me._c_e_2.Text = "Y"
        Me._c_e_2.UseVisualStyleBackColor = False
        '
        '_c_e_3
        '
        Me._c_e_3.AutoSize = True
        Me._c_e_3.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_3.Location = New System.Drawing.Point(12, 80)
        Me._c_e_3.Name = "_c_e_3"
        Me._c_e_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_3.Size = New System.Drawing.Size(33, 17)
        Me._c_e_3.TabIndex = 14
        Me._c_e_3.Text = "Z"
        Me._c_e_3.UseVisualStyleBackColor = False
        '
        '_c_e_4
        '
        Me._c_e_4.AutoSize = True
        Me._c_e_4.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_4.Location = New System.Drawing.Point(12, 104)
        Me._c_e_4.Name = "_c_e_4"
        Me._c_e_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_4.Size = New System.Drawing.Size(58, 17)
        Me._c_e_4.TabIndex = 16
        Me._c_e_4.Tag = "Rot. X"
        Me._c_e_4.Text = "Giro  X"
        Me._c_e_4.UseVisualStyleBackColor = False
        '
        '_c_e_5
        '
        Me._c_e_5.AutoSize = True
        Me._c_e_5.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_5.Location = New System.Drawing.Point(12, 128)
        Me._c_e_5.Name = "_c_e_5"
        Me._c_e_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_5.Size = New System.Drawing.Size(55, 17)
        Me._c_e_5.TabIndex = 18
        Me._c_e_5.Tag = "Rot. Y"
        Me._c_e_5.Text = "Giro Y"
        Me._c_e_5.UseVisualStyleBackColor = False
        '
        '_c_e_6
        '
        Me._c_e_6.AutoSize = True
        Me._c_e_6.BackColor = System.Drawing.SystemColors.Control
        Me._c_e_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_e_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_e_6.Location = New System.Drawing.Point(12, 152)
        Me._c_e_6.Name = "_c_e_6"
        Me._c_e_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_e_6.Size = New System.Drawing.Size(55, 17)
        Me._c_e_6.TabIndex = 20
        Me._c_e_6.Tag = "Rot. Z"
        Me._c_e_6.Text = "Giro Z"
        Me._c_e_6.UseVisualStyleBackColor = False
        '
        '_t_e_1
        '
        Me._t_e_1.AcceptsReturn = True
        Me._t_e_1.BackColor = System.Drawing.Color.White
        Me._t_e_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_1.Location = New System.Drawing.Point(76, 32)
        Me._t_e_1.MaxLength = 0
        Me._t_e_1.Name = "_t_e_1"
        Me._t_e_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_1.Size = New System.Drawing.Size(57, 20)
        Me._t_e_1.TabIndex = 11
        Me._t_e_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_e_2
        '
        Me._t_e_2.AcceptsReturn = True
        Me._t_e_2.BackColor = System.Drawing.Color.White
        Me._t_e_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_2.Location = New System.Drawing.Point(76, 56)
        Me._t_e_2.MaxLength = 0
        Me._t_e_2.Name = "_t_e_2"
        Me._t_e_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_2.Size = New System.Drawing.Size(57, 20)
        Me._t_e_2.TabIndex = 13
        Me._t_e_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_e_3
        '
        Me._t_e_3.AcceptsReturn = True
        Me._t_e_3.BackColor = System.Drawing.Color.White
        Me._t_e_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_3.Location = New System.Drawing.Point(76, 80)
        Me._t_e_3.MaxLength = 0
        Me._t_e_3.Name = "_t_e_3"
        Me._t_e_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_3.Size = New System.Drawing.Size(57, 20)
        Me._t_e_3.TabIndex = 15
        Me._t_e_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_e_4
        '
        Me._t_e_4.AcceptsReturn = True
        Me._t_e_4.BackColor = System.Drawing.Color.White
        Me._t_e_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_4.Location = New System.Drawing.Point(76, 104)
        Me._t_e_4.MaxLength = 0
        Me._t_e_4.Name = "_t_e_4"
        Me._t_e_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_4.Size = New System.Drawing.Size(57, 20)
        Me._t_e_4.TabIndex = 17
        Me._t_e_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_e_5
        '
        Me._t_e_5.AcceptsReturn = True
        Me._t_e_5.BackColor = System.Drawing.Color.White
        Me._t_e_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_5.Location = New System.Drawing.Point(76, 128)
        Me._t_e_5.MaxLength = 0
        Me._t_e_5.Name = "_t_e_5"
        Me._t_e_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_5.Size = New System.Drawing.Size(57, 20)
        Me._t_e_5.TabIndex = 19
        Me._t_e_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_t_e_6
        '
        Me._t_e_6.AcceptsReturn = True
        Me._t_e_6.BackColor = System.Drawing.Color.White
        Me._t_e_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._t_e_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._t_e_6.Location = New System.Drawing.Point(76, 152)
        Me._t_e_6.MaxLength = 0
        Me._t_e_6.Name = "_t_e_6"
        Me._t_e_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._t_e_6.Size = New System.Drawing.Size(57, 20)
        Me._t_e_6.TabIndex = 21
        Me._t_e_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'l_k
        '
        Me.l_k.AutoSize = True
        Me.l_k.BackColor = System.Drawing.SystemColors.Control
        Me.l_k.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_k.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_k.Location = New System.Drawing.Point(76, 16)
        Me.l_k.Name = "l_k"
        Me.l_k.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_k.Size = New System.Drawing.Size(17, 13)
        Me.l_k.TabIndex = 0
        Me.l_k.Text = "K:"
        '
        '_f_ff_0
        '
        Me._f_ff_0.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_0.Controls.Add(Me._c_s_1)
        Me._f_ff_0.Controls.Add(Me._c_s_2)
        Me._f_ff_0.Controls.Add(Me._c_s_3)
        Me._f_ff_0.Controls.Add(Me._c_s_4)
        Me._f_ff_0.Controls.Add(Me._c_s_5)
        Me._f_ff_0.Controls.Add(Me._c_s_6)
        Me._f_ff_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._f_ff_0.Location = New System.Drawing.Point(12, 12)
        Me._f_ff_0.Name = "_f_ff_0"
        Me._f_ff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_0.Size = New System.Drawing.Size(105, 177)
        Me._f_ff_0.TabIndex = 0
        Me._f_ff_0.TabStop = False
        Me._f_ff_0.Tag = "Fixed DOF"
        Me._f_ff_0.Text = "Apoyos fijos"
        '
        '_c_s_1
        '
        Me._c_s_1.AutoSize = True
        Me._c_s_1.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_1.Checked = True
        Me._c_s_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_1.Location = New System.Drawing.Point(12, 32)
        Me._c_s_1.Name = "_c_s_1"
        Me._c_s_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_1.Size = New System.Drawing.Size(33, 17)
        Me._c_s_1.TabIndex = 0
        Me._c_s_1.Text = "X"
        Me._c_s_1.UseVisualStyleBackColor = False
        '
        '_c_s_2
        '
        Me._c_s_2.AutoSize = True
        Me._c_s_2.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_2.Checked = True
        Me._c_s_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_2.Location = New System.Drawing.Point(12, 56)
        Me._c_s_2.Name = "_c_s_2"
        Me._c_s_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_2.Size = New System.Drawing.Size(33, 17)
        Me._c_s_2.TabIndex = 1
        Me._c_s_2.Text = "Y"
        Me._c_s_2.UseVisualStyleBackColor = False
        '
        '_c_s_3
        '
        Me._c_s_3.AutoSize = True
        Me._c_s_3.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_3.Checked = True
        Me._c_s_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_3.Location = New System.Drawing.Point(12, 80)
        Me._c_s_3.Name = "_c_s_3"
        Me._c_s_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_3.Size = New System.Drawing.Size(33, 17)
        Me._c_s_3.TabIndex = 2
        Me._c_s_3.Text = "Z"
        Me._c_s_3.UseVisualStyleBackColor = False
        '
        '_c_s_4
        '
        Me._c_s_4.AutoSize = True
        Me._c_s_4.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_4.Checked = True
        Me._c_s_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_4.Location = New System.Drawing.Point(12, 104)
        Me._c_s_4.Name = "_c_s_4"
        Me._c_s_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_4.Size = New System.Drawing.Size(58, 17)
        Me._c_s_4.TabIndex = 3
        Me._c_s_4.Tag = "Rotation X"
        Me._c_s_4.Text = "Giro  X"
        Me._c_s_4.UseVisualStyleBackColor = False
        '
        '_c_s_5
        '
        Me._c_s_5.AutoSize = True
        Me._c_s_5.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_5.Checked = True
        Me._c_s_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_5.Location = New System.Drawing.Point(12, 128)
        Me._c_s_5.Name = "_c_s_5"
        Me._c_s_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_5.Size = New System.Drawing.Size(55, 17)
        Me._c_s_5.TabIndex = 4
        Me._c_s_5.Tag = "Rotation Y"
        Me._c_s_5.Text = "Giro Y"
        Me._c_s_5.UseVisualStyleBackColor = False
        '
        '_c_s_6
        '
        Me._c_s_6.AutoSize = True
        Me._c_s_6.BackColor = System.Drawing.SystemColors.Control
        Me._c_s_6.Checked = True
        Me._c_s_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me._c_s_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._c_s_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._c_s_6.Location = New System.Drawing.Point(12, 152)
        Me._c_s_6.Name = "_c_s_6"
        Me._c_s_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._c_s_6.Size = New System.Drawing.Size(55, 17)
        Me._c_s_6.TabIndex = 5
        Me._c_s_6.Tag = "Rotation Z"
        Me._c_s_6.Text = "Giro Z"
        Me._c_s_6.UseVisualStyleBackColor = False
        '
        'b_cancel
        '
        Me.b_cancel.BackColor = System.Drawing.SystemColors.Control
        Me.b_cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.b_cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_cancel.Image = My.Resources.Resources.Cancelar
        Me.b_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.b_cancel.Location = New System.Drawing.Point(216, 240)
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_cancel.Size = New System.Drawing.Size(91, 33)
        Me.b_cancel.TabIndex = 6
        Me.b_cancel.Tag = "&Cancel"
        Me.b_cancel.Text = "&Cancelar"
        Me.b_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b_cancel.UseVisualStyleBackColor = False
        '
        'b_ok
        '
        Me.b_ok.BackColor = System.Drawing.SystemColors.Control
        Me.b_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_ok.Image = My.Resources.Resources.Aceptar_16
        Me.b_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.b_ok.Location = New System.Drawing.Point(102, 240)
        Me.b_ok.Name = "b_ok"
        Me.b_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_ok.Size = New System.Drawing.Size(91, 33)
        Me.b_ok.TabIndex = 5
        Me.b_ok.Text = "(F3) &Aceptar"
        Me.b_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b_ok.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(12, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(319, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Tag = "Global directions"
        Me.Label2.Text = "Los desplazamientos impuestos afectarán a cada estado de carga"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(182, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "Global directions"
        Me.Label1.Text = "Direcciones de los EJES GLOBALES"
        '
        'FApoyos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.b_cancel
        Me.ClientSize = New System.Drawing.Size(410, 296)
        Me.ControlBox = False
        Me.Controls.Add(Me._f_ff_2)
        Me.Controls.Add(Me._f_ff_1)
        Me.Controls.Add(Me._f_ff_0)
        Me.Controls.Add(Me.b_cancel)
        Me.Controls.Add(Me.b_ok)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "FApoyos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apoyos"
        Me._f_ff_2.ResumeLayout(False)
        Me._f_ff_2.PerformLayout()
        Me._f_ff_1.ResumeLayout(False)
        Me._f_ff_1.PerformLayout()
        Me._f_ff_0.ResumeLayout(False)
        Me._f_ff_0.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _f_ff_2 As System.Windows.Forms.GroupBox
    Public WithEvents _t_f_4 As System.Windows.Forms.TextBox
    Public WithEvents _t_f_5 As System.Windows.Forms.TextBox
    Public WithEvents _t_f_6 As System.Windows.Forms.TextBox
    Public WithEvents _c_f_1 As System.Windows.Forms.CheckBox
    Public WithEvents _c_f_2 As System.Windows.Forms.CheckBox
    Public WithEvents _c_f_3 As System.Windows.Forms.CheckBox
    Public WithEvents _c_f_4 As System.Windows.Forms.CheckBox
    Public WithEvents _c_f_5 As System.Windows.Forms.CheckBox
    Public WithEvents _c_f_6 As System.Windows.Forms.CheckBox
    Public WithEvents _t_f_1 As System.Windows.Forms.TextBox
    Public WithEvents _t_f_2 As System.Windows.Forms.TextBox
    Public WithEvents _t_f_3 As System.Windows.Forms.TextBox
    Public WithEvents l_d As System.Windows.Forms.Label
    Public WithEvents _f_ff_1 As System.Windows.Forms.GroupBox
    Public WithEvents _c_e_1 As System.Windows.Forms.CheckBox
    Public WithEvents _c_e_2 As System.Windows.Forms.CheckBox
    Public WithEvents _c_e_3 As System.Windows.Forms.CheckBox
    Public WithEvents _c_e_4 As System.Windows.Forms.CheckBox
    Public WithEvents _c_e_5 As System.Windows.Forms.CheckBox
    Public WithEvents _c_e_6 As System.Windows.Forms.CheckBox
    Public WithEvents _t_e_1 As System.Windows.Forms.TextBox
    Public WithEvents _t_e_2 As System.Windows.Forms.TextBox
    Public WithEvents _t_e_3 As System.Windows.Forms.TextBox
    Public WithEvents _t_e_4 As System.Windows.Forms.TextBox
    Public WithEvents _t_e_5 As System.Windows.Forms.TextBox
    Public WithEvents _t_e_6 As System.Windows.Forms.TextBox
    Public WithEvents l_k As System.Windows.Forms.Label
    Public WithEvents _f_ff_0 As System.Windows.Forms.GroupBox
    Public WithEvents _c_s_1 As System.Windows.Forms.CheckBox
    Public WithEvents _c_s_2 As System.Windows.Forms.CheckBox
    Public WithEvents _c_s_3 As System.Windows.Forms.CheckBox
    Public WithEvents _c_s_4 As System.Windows.Forms.CheckBox
    Public WithEvents _c_s_5 As System.Windows.Forms.CheckBox
    Public WithEvents _c_s_6 As System.Windows.Forms.CheckBox
    Public WithEvents b_cancel As System.Windows.Forms.Button
    Public WithEvents b_ok As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
