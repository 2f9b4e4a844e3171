<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDiagrama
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
        Me.FrSeccionConcomitante = New System.Windows.Forms.GroupBox()
        Me.Tx = New System.Windows.Forms.TextBox()
        Me.TBarra = New System.Windows.Forms.TextBox()
        Me._OSeccion_1 = New System.Windows.Forms.RadioButton()
        Me._OSeccion_0 = New System.Windows.Forms.RadioButton()
        Me.Lx = New System.Windows.Forms.Label()
        Me.LBarra = New System.Windows.Forms.Label()
        Me.CEsfMax = New System.Windows.Forms.ComboBox()
        Me.CConco = New System.Windows.Forms.CheckBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.p_tipos_esf = New System.Windows.Forms.GroupBox()
        Me._o_diagram_5 = New System.Windows.Forms.RadioButton()
        Me.FrTensiones = New System.Windows.Forms.GroupBox()
        Me._OFibra_3 = New System.Windows.Forms.RadioButton()
        Me._OFibra_2 = New System.Windows.Forms.RadioButton()
        Me._OFibra_1 = New System.Windows.Forms.RadioButton()
        Me._OFibra_0 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_7 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_4 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_3 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_2 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_6 = New System.Windows.Forms.RadioButton()
        Me.FrDespla = New System.Windows.Forms.GroupBox()
        Me._o_dir_def_3 = New System.Windows.Forms.RadioButton()
        Me._o_dir_def_2 = New System.Windows.Forms.RadioButton()
        Me._o_dir_def_1 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_0 = New System.Windows.Forms.RadioButton()
        Me._o_diagram_1 = New System.Windows.Forms.RadioButton()
        Me.ch_tipo_def = New System.Windows.Forms.CheckBox()
        Me.FrSeccionConcomitante.SuspendLayout()
        Me.p_tipos_esf.SuspendLayout()
        Me.FrTensiones.SuspendLayout()
        Me.FrDespla.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrSeccionConcomitante
        '
        Me.FrSeccionConcomitante.BackColor = System.Drawing.SystemColors.Control
        Me.FrSeccionConcomitante.Controls.Add(Me.Tx)
        Me.FrSeccionConcomitante.Controls.Add(Me.TBarra)
        Me.FrSeccionConcomitante.Controls.Add(Me._OSeccion_1)
        Me.FrSeccionConcomitante.Controls.Add(Me._OSeccion_0)
        Me.FrSeccionConcomitante.Controls.Add(Me.Lx)
        Me.FrSeccionConcomitante.Controls.Add(Me.LBarra)
        Me.FrSeccionConcomitante.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrSeccionConcomitante.Location = New System.Drawing.Point(4, 251)
        Me.FrSeccionConcomitante.Name = "FrSeccionConcomitante"
        Me.FrSeccionConcomitante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSeccionConcomitante.Size = New System.Drawing.Size(185, 67)
        Me.FrSeccionConcomitante.TabIndex = 27
        Me.FrSeccionConcomitante.TabStop = False
        Me.FrSeccionConcomitante.Text = "Calculado en:"
        Me.FrSeccionConcomitante.Visible = False
        '
        'Tx
        '
        Me.Tx.AcceptsReturn = True
        Me.Tx.BackColor = System.Drawing.SystemColors.Window
        Me.Tx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tx.Location = New System.Drawing.Point(136, 35)
        Me.Tx.MaxLength = 0
        Me.Tx.Name = "Tx"
        Me.Tx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tx.Size = New System.Drawing.Size(45, 20)
        Me.Tx.TabIndex = 28
        Me.Tx.Visible = False
        '
        'TBarra
        '
        Me.TBarra.AcceptsReturn = True
        Me.TBarra.BackColor = System.Drawing.SystemColors.Window
        Me.TBarra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBarra.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBarra.Location = New System.Drawing.Point(136, 13)
        Me.TBarra.MaxLength = 0
        Me.TBarra.Name = "TBarra"
        Me.TBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBarra.Size = New System.Drawing.Size(45, 20)
        Me.TBarra.TabIndex = 26
        Me.TBarra.Visible = False
        '
        '_OSeccion_1
        '
        Me._OSeccion_1.AutoSize = True
        Me._OSeccion_1.BackColor = System.Drawing.SystemColors.Control
        Me._OSeccion_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OSeccion_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OSeccion_1.Location = New System.Drawing.Point(8, 36)
        Me._OSeccion_1.Name = "_OSeccion_1"
        Me._OSeccion_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OSeccion_1.Size = New System.Drawing.Size(94, 17)
        Me._OSeccion_1.TabIndex = 24
        Me._OSeccion_1.TabStop = True
        Me._OSeccion_1.Text = "Sección dada:"
        Me._OSeccion_1.UseVisualStyleBackColor = False
        '
        '_OSeccion_0
        '
        Me._OSeccion_0.AutoSize = True
        Me._OSeccion_0.BackColor = System.Drawing.SystemColors.Control
        Me._OSeccion_0.Checked = True
        Me._OSeccion_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OSeccion_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OSeccion_0.Location = New System.Drawing.Point(8, 16)
        Me._OSeccion_0.Name = "_OSeccion_0"
        Me._OSeccion_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OSeccion_0.Size = New System.Drawing.Size(90, 17)
        Me._OSeccion_0.TabIndex = 23
        Me._OSeccion_0.TabStop = True
        Me._OSeccion_0.Text = "Cada sección"
        Me._OSeccion_0.UseVisualStyleBackColor = False
        '
        'Lx
        '
        Me.Lx.AutoSize = True
        Me.Lx.BackColor = System.Drawing.SystemColors.Control
        Me.Lx.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lx.Location = New System.Drawing.Point(116, 38)
        Me.Lx.Name = "Lx"
        Me.Lx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lx.Size = New System.Drawing.Size(18, 13)
        Me.Lx.TabIndex = 27
        Me.Lx.Text = "x="
        Me.Lx.Visible = False
        '
        'LBarra
        '
        Me.LBarra.AutoSize = True
        Me.LBarra.BackColor = System.Drawing.SystemColors.Control
        Me.LBarra.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBarra.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBarra.Location = New System.Drawing.Point(106, 18)
        Me.LBarra.Name = "LBarra"
        Me.LBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBarra.Size = New System.Drawing.Size(32, 13)
        Me.LBarra.TabIndex = 25
        Me.LBarra.Text = "Barra"
        Me.LBarra.Visible = False
        '
        'CEsfMax
        '
        Me.CEsfMax.BackColor = System.Drawing.SystemColors.Window
        Me.CEsfMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.CEsfMax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CEsfMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEsfMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CEsfMax.Location = New System.Drawing.Point(4, 227)
        Me.CEsfMax.Name = "CEsfMax"
        Me.CEsfMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CEsfMax.Size = New System.Drawing.Size(185, 22)
        Me.CEsfMax.TabIndex = 25
        Me.CEsfMax.Visible = False
        '
        'CConco
        '
        Me.CConco.AutoSize = True
        Me.CConco.BackColor = System.Drawing.SystemColors.Control
        Me.CConco.Cursor = System.Windows.Forms.Cursors.Default
        Me.CConco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CConco.Location = New System.Drawing.Point(4, 211)
        Me.CConco.Name = "CConco"
        Me.CConco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CConco.Size = New System.Drawing.Size(91, 17)
        Me.CConco.TabIndex = 24
        Me.CConco.Text = "Concomitante"
        Me.CConco.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(4, 324)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(185, 29)
        Me.BCerrar.TabIndex = 26
        Me.BCerrar.Tag = "&Close"
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'p_tipos_esf
        '
        Me.p_tipos_esf.BackColor = System.Drawing.SystemColors.Control
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_5)
        Me.p_tipos_esf.Controls.Add(Me.FrTensiones)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_7)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_4)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_3)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_2)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_6)
        Me.p_tipos_esf.Controls.Add(Me.FrDespla)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_0)
        Me.p_tipos_esf.Controls.Add(Me._o_diagram_1)
        Me.p_tipos_esf.Controls.Add(Me.ch_tipo_def)
        Me.p_tipos_esf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_tipos_esf.Location = New System.Drawing.Point(0, 3)
        Me.p_tipos_esf.Name = "p_tipos_esf"
        Me.p_tipos_esf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_tipos_esf.Size = New System.Drawing.Size(191, 205)
        Me.p_tipos_esf.TabIndex = 23
        Me.p_tipos_esf.TabStop = False
        '
        '_o_diagram_5
        '
        Me._o_diagram_5.AutoSize = True
        Me._o_diagram_5.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_5.Location = New System.Drawing.Point(40, 120)
        Me._o_diagram_5.Name = "_o_diagram_5"
        Me._o_diagram_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_5.Size = New System.Drawing.Size(80, 17)
        Me._o_diagram_5.TabIndex = 11
        Me._o_diagram_5.TabStop = True
        Me._o_diagram_5.Tag = "My - Bending"
        Me._o_diagram_5.Text = "My - Flector"
        Me._o_diagram_5.UseVisualStyleBackColor = False
        '
        'FrTensiones
        '
        Me.FrTensiones.BackColor = System.Drawing.SystemColors.Control
        Me.FrTensiones.Controls.Add(Me._OFibra_3)
        Me.FrTensiones.Controls.Add(Me._OFibra_2)
        Me.FrTensiones.Controls.Add(Me._OFibra_1)
        Me.FrTensiones.Controls.Add(Me._OFibra_0)
        Me.FrTensiones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTensiones.Location = New System.Drawing.Point(52, 165)
        Me.FrTensiones.Name = "FrTensiones"
        Me.FrTensiones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTensiones.Size = New System.Drawing.Size(133, 37)
        Me.FrTensiones.TabIndex = 17
        Me.FrTensiones.TabStop = False
        Me.FrTensiones.Tag = "Stress fiver"
        Me.FrTensiones.Text = "Fibra de cálculo"
        Me.FrTensiones.Visible = False
        '
        '_OFibra_3
        '
        Me._OFibra_3.AutoSize = True
        Me._OFibra_3.BackColor = System.Drawing.SystemColors.Control
        Me._OFibra_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OFibra_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OFibra_3.Location = New System.Drawing.Point(96, 16)
        Me._OFibra_3.Name = "_OFibra_3"
        Me._OFibra_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OFibra_3.Size = New System.Drawing.Size(36, 17)
        Me._OFibra_3.TabIndex = 21
        Me._OFibra_3.TabStop = True
        Me._OFibra_3.Text = "y+"
        Me._OFibra_3.UseVisualStyleBackColor = False
        '
        '_OFibra_2
        '
        Me._OFibra_2.AutoSize = True
        Me._OFibra_2.BackColor = System.Drawing.SystemColors.Control
        Me._OFibra_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OFibra_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OFibra_2.Location = New System.Drawing.Point(64, 16)
        Me._OFibra_2.Name = "_OFibra_2"
        Me._OFibra_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OFibra_2.Size = New System.Drawing.Size(36, 17)
        Me._OFibra_2.TabIndex = 20
        Me._OFibra_2.TabStop = True
        Me._OFibra_2.Text = "y- "
        Me._OFibra_2.UseVisualStyleBackColor = False
        '
        '_OFibra_1
        '
        Me._OFibra_1.AutoSize = True
        Me._OFibra_1.BackColor = System.Drawing.SystemColors.Control
        Me._OFibra_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OFibra_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OFibra_1.Location = New System.Drawing.Point(32, 16)
        Me._OFibra_1.Name = "_OFibra_1"
        Me._OFibra_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OFibra_1.Size = New System.Drawing.Size(36, 17)
        Me._OFibra_1.TabIndex = 19
        Me._OFibra_1.TabStop = True
        Me._OFibra_1.Text = "z+"
        Me._OFibra_1.UseVisualStyleBackColor = False
        '
        '_OFibra_0
        '
        Me._OFibra_0.AutoSize = True
        Me._OFibra_0.BackColor = System.Drawing.SystemColors.Control
        Me._OFibra_0.Checked = True
        Me._OFibra_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OFibra_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OFibra_0.Location = New System.Drawing.Point(4, 16)
        Me._OFibra_0.Name = "_OFibra_0"
        Me._OFibra_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OFibra_0.Size = New System.Drawing.Size(36, 17)
        Me._OFibra_0.TabIndex = 18
        Me._OFibra_0.TabStop = True
        Me._OFibra_0.Text = "z- "
        Me._OFibra_0.UseVisualStyleBackColor = False
        '
        '_o_diagram_7
        '
        Me._o_diagram_7.AutoSize = True
        Me._o_diagram_7.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_7.Location = New System.Drawing.Point(4, 152)
        Me._o_diagram_7.Name = "_o_diagram_7"
        Me._o_diagram_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_7.Size = New System.Drawing.Size(74, 17)
        Me._o_diagram_7.TabIndex = 13
        Me._o_diagram_7.TabStop = True
        Me._o_diagram_7.Tag = "Stresses"
        Me._o_diagram_7.Text = "Tensiones"
        Me._o_diagram_7.UseVisualStyleBackColor = False
        '
        '_o_diagram_4
        '
        Me._o_diagram_4.AutoSize = True
        Me._o_diagram_4.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_4.Location = New System.Drawing.Point(40, 104)
        Me._o_diagram_4.Name = "_o_diagram_4"
        Me._o_diagram_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_4.Size = New System.Drawing.Size(76, 17)
        Me._o_diagram_4.TabIndex = 10
        Me._o_diagram_4.TabStop = True
        Me._o_diagram_4.Tag = "Tx - Torsion"
        Me._o_diagram_4.Text = "Tx - Torsor"
        Me._o_diagram_4.UseVisualStyleBackColor = False
        '
        '_o_diagram_3
        '
        Me._o_diagram_3.AutoSize = True
        Me._o_diagram_3.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_3.Location = New System.Drawing.Point(40, 88)
        Me._o_diagram_3.Name = "_o_diagram_3"
        Me._o_diagram_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_3.Size = New System.Drawing.Size(87, 17)
        Me._o_diagram_3.TabIndex = 9
        Me._o_diagram_3.TabStop = True
        Me._o_diagram_3.Tag = "Qz - Shear"
        Me._o_diagram_3.Text = "Qz - Cortante"
        Me._o_diagram_3.UseVisualStyleBackColor = False
        '
        '_o_diagram_2
        '
        Me._o_diagram_2.AutoSize = True
        Me._o_diagram_2.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_2.Location = New System.Drawing.Point(40, 72)
        Me._o_diagram_2.Name = "_o_diagram_2"
        Me._o_diagram_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_2.Size = New System.Drawing.Size(87, 17)
        Me._o_diagram_2.TabIndex = 8
        Me._o_diagram_2.TabStop = True
        Me._o_diagram_2.Tag = "Qy - Shear"
        Me._o_diagram_2.Text = "Qy - Cortante"
        Me._o_diagram_2.UseVisualStyleBackColor = False
        '
        '_o_diagram_6
        '
        Me._o_diagram_6.AutoSize = True
        Me._o_diagram_6.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_6.Location = New System.Drawing.Point(40, 136)
        Me._o_diagram_6.Name = "_o_diagram_6"
        Me._o_diagram_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_6.Size = New System.Drawing.Size(80, 17)
        Me._o_diagram_6.TabIndex = 12
        Me._o_diagram_6.TabStop = True
        Me._o_diagram_6.Tag = "Mz - Bending"
        Me._o_diagram_6.Text = "Mz - Flector"
        Me._o_diagram_6.UseVisualStyleBackColor = False
        '
        'FrDespla
        '
        Me.FrDespla.BackColor = System.Drawing.SystemColors.Control
        Me.FrDespla.Controls.Add(Me._o_dir_def_3)
        Me.FrDespla.Controls.Add(Me._o_dir_def_2)
        Me.FrDespla.Controls.Add(Me._o_dir_def_1)
        Me.FrDespla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDespla.Location = New System.Drawing.Point(80, 8)
        Me.FrDespla.Name = "FrDespla"
        Me.FrDespla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDespla.Size = New System.Drawing.Size(105, 29)
        Me.FrDespla.TabIndex = 2
        Me.FrDespla.TabStop = False
        Me.FrDespla.Visible = False
        '
        '_o_dir_def_3
        '
        Me._o_dir_def_3.AutoSize = True
        Me._o_dir_def_3.BackColor = System.Drawing.SystemColors.Control
        Me._o_dir_def_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_dir_def_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_dir_def_3.Location = New System.Drawing.Point(68, 10)
        Me._o_dir_def_3.Name = "_o_dir_def_3"
        Me._o_dir_def_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_dir_def_3.Size = New System.Drawing.Size(32, 17)
        Me._o_dir_def_3.TabIndex = 5
        Me._o_dir_def_3.TabStop = True
        Me._o_dir_def_3.Text = "Z"
        Me._o_dir_def_3.UseVisualStyleBackColor = False
        '
        '_o_dir_def_2
        '
        Me._o_dir_def_2.AutoSize = True
        Me._o_dir_def_2.BackColor = System.Drawing.SystemColors.Control
        Me._o_dir_def_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_dir_def_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_dir_def_2.Location = New System.Drawing.Point(36, 10)
        Me._o_dir_def_2.Name = "_o_dir_def_2"
        Me._o_dir_def_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_dir_def_2.Size = New System.Drawing.Size(32, 17)
        Me._o_dir_def_2.TabIndex = 4
        Me._o_dir_def_2.Text = "Y"
        Me._o_dir_def_2.UseVisualStyleBackColor = False
        '
        '_o_dir_def_1
        '
        Me._o_dir_def_1.AutoSize = True
        Me._o_dir_def_1.BackColor = System.Drawing.SystemColors.Control
        Me._o_dir_def_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_dir_def_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_dir_def_1.Location = New System.Drawing.Point(4, 10)
        Me._o_dir_def_1.Name = "_o_dir_def_1"
        Me._o_dir_def_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_dir_def_1.Size = New System.Drawing.Size(32, 17)
        Me._o_dir_def_1.TabIndex = 3
        Me._o_dir_def_1.Text = "X"
        Me._o_dir_def_1.UseVisualStyleBackColor = False
        '
        '_o_diagram_0
        '
        Me._o_diagram_0.AutoSize = True
        Me._o_diagram_0.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_0.Location = New System.Drawing.Point(4, 16)
        Me._o_diagram_0.Name = "_o_diagram_0"
        Me._o_diagram_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_0.Size = New System.Drawing.Size(77, 17)
        Me._o_diagram_0.TabIndex = 1
        Me._o_diagram_0.TabStop = True
        Me._o_diagram_0.Tag = "Deformation shape"
        Me._o_diagram_0.Text = "Deformada"
        Me._o_diagram_0.UseVisualStyleBackColor = False
        '
        '_o_diagram_1
        '
        Me._o_diagram_1.AutoSize = True
        Me._o_diagram_1.BackColor = System.Drawing.SystemColors.Control
        Me._o_diagram_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_diagram_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_diagram_1.Location = New System.Drawing.Point(40, 56)
        Me._o_diagram_1.Name = "_o_diagram_1"
        Me._o_diagram_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_diagram_1.Size = New System.Drawing.Size(63, 17)
        Me._o_diagram_1.TabIndex = 7
        Me._o_diagram_1.TabStop = True
        Me._o_diagram_1.Tag = "Nx - Axial force"
        Me._o_diagram_1.Text = "Nx - Axil"
        Me._o_diagram_1.UseVisualStyleBackColor = False
        '
        'ch_tipo_def
        '
        Me.ch_tipo_def.AutoSize = True
        Me.ch_tipo_def.BackColor = System.Drawing.SystemColors.Control
        Me.ch_tipo_def.Cursor = System.Windows.Forms.Cursors.Default
        Me.ch_tipo_def.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ch_tipo_def.Location = New System.Drawing.Point(4, 37)
        Me.ch_tipo_def.Name = "ch_tipo_def"
        Me.ch_tipo_def.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ch_tipo_def.Size = New System.Drawing.Size(168, 17)
        Me.ch_tipo_def.TabIndex = 6
        Me.ch_tipo_def.Tag = "Show other displacements"
        Me.ch_tipo_def.Text = "Mostrar resto desplazamientos"
        Me.ch_tipo_def.UseVisualStyleBackColor = False
        '
        'FDiagrama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(195, 363)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrSeccionConcomitante)
        Me.Controls.Add(Me.CEsfMax)
        Me.Controls.Add(Me.CConco)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.p_tipos_esf)
        Me.Name = "FDiagrama"
        Me.Text = "Diagrama"
        Me.FrSeccionConcomitante.ResumeLayout(False)
        Me.FrSeccionConcomitante.PerformLayout()
        Me.p_tipos_esf.ResumeLayout(False)
        Me.p_tipos_esf.PerformLayout()
        Me.FrTensiones.ResumeLayout(False)
        Me.FrTensiones.PerformLayout()
        Me.FrDespla.ResumeLayout(False)
        Me.FrDespla.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents FrSeccionConcomitante As System.Windows.Forms.GroupBox
    Public WithEvents Tx As System.Windows.Forms.TextBox
    Public WithEvents TBarra As System.Windows.Forms.TextBox
    Public WithEvents _OSeccion_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OSeccion_0 As System.Windows.Forms.RadioButton
    Public WithEvents Lx As System.Windows.Forms.Label
    Public WithEvents LBarra As System.Windows.Forms.Label
    Public WithEvents CEsfMax As System.Windows.Forms.ComboBox
    Public WithEvents CConco As System.Windows.Forms.CheckBox
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents p_tipos_esf As System.Windows.Forms.GroupBox
    Public WithEvents _o_diagram_5 As System.Windows.Forms.RadioButton
    Public WithEvents FrTensiones As System.Windows.Forms.GroupBox
    Public WithEvents _OFibra_3 As System.Windows.Forms.RadioButton
    Public WithEvents _OFibra_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OFibra_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OFibra_0 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_7 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_4 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_3 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_2 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_6 As System.Windows.Forms.RadioButton
    Public WithEvents FrDespla As System.Windows.Forms.GroupBox
    Public WithEvents _o_dir_def_3 As System.Windows.Forms.RadioButton
    Public WithEvents _o_dir_def_2 As System.Windows.Forms.RadioButton
    Public WithEvents _o_dir_def_1 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_0 As System.Windows.Forms.RadioButton
    Public WithEvents _o_diagram_1 As System.Windows.Forms.RadioButton
    Public WithEvents ch_tipo_def As System.Windows.Forms.CheckBox
End Class
