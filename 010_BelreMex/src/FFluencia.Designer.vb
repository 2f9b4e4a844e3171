<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFluencia
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFluencia))
        Me.Frame3D3 = New System.Windows.Forms.GroupBox()
        Me.p_eps = New System.Windows.Forms.Label()
        Me.p_e3 = New System.Windows.Forms.Label()
        Me.p_e2 = New System.Windows.Forms.Label()
        Me.p_e1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Frame3D2 = New System.Windows.Forms.GroupBox()
        Me.p_fi = New System.Windows.Forms.Label()
        Me.p_b3 = New System.Windows.Forms.Label()
        Me.p_b2 = New System.Windows.Forms.Label()
        Me.p_b1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.frame3D1 = New System.Windows.Forms.GroupBox()
        Me.p_e = New System.Windows.Forms.Label()
        Me.p_l = New System.Windows.Forms.Label()
        Me.p_f = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.f_seccion = New System.Windows.Forms.GroupBox()
        Me.TIniRetraccion = New System.Windows.Forms.TextBox()
        Me.t_p = New System.Windows.Forms.TextBox()
        Me.t_a = New System.Windows.Forms.TextBox()
        Me.t_h = New System.Windows.Forms.TextBox()
        Me.TCalculo = New System.Windows.Forms.TextBox()
        Me.TIniFluencia = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.p_info = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.Frame3D3.SuspendLayout()
        Me.Frame3D2.SuspendLayout()
        Me.frame3D1.SuspendLayout()
        Me.f_seccion.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3D3
        '
        Me.Frame3D3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3D3.Controls.Add(Me.p_eps)
        Me.Frame3D3.Controls.Add(Me.p_e3)
        Me.Frame3D3.Controls.Add(Me.p_e2)
        Me.Frame3D3.Controls.Add(Me.p_e1)
        Me.Frame3D3.Controls.Add(Me.Label14)
        Me.Frame3D3.Controls.Add(Me.Label12)
        Me.Frame3D3.Controls.Add(Me.Label11)
        Me.Frame3D3.Controls.Add(Me.Label10)
        Me.Frame3D3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 128)
        Me.Frame3D3.Location = New System.Drawing.Point(256, 203)
        Me.Frame3D3.Name = "Frame3D3"
        Me.Frame3D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3D3.Size = New System.Drawing.Size(236, 109)
        Me.Frame3D3.TabIndex = 4
        Me.Frame3D3.TabStop = False
        Me.Frame3D3.Text = "Retracción"
        '
        'p_eps
        '
        Me.p_eps.BackColor = System.Drawing.SystemColors.Control
        Me.p_eps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_eps.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_eps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_eps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_eps.Location = New System.Drawing.Point(132, 84)
        Me.p_eps.Name = "p_eps"
        Me.p_eps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_eps.Size = New System.Drawing.Size(89, 17)
        Me.p_eps.TabIndex = 7
        Me.p_eps.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_e3
        '
        Me.p_e3.BackColor = System.Drawing.SystemColors.Control
        Me.p_e3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_e3.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_e3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_e3.Location = New System.Drawing.Point(132, 64)
        Me.p_e3.Name = "p_e3"
        Me.p_e3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_e3.Size = New System.Drawing.Size(89, 17)
        Me.p_e3.TabIndex = 5
        Me.p_e3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_e2
        '
        Me.p_e2.BackColor = System.Drawing.SystemColors.Control
        Me.p_e2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_e2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_e2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_e2.Location = New System.Drawing.Point(132, 44)
        Me.p_e2.Name = "p_e2"
        Me.p_e2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_e2.Size = New System.Drawing.Size(89, 17)
        Me.p_e2.TabIndex = 3
        Me.p_e2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_e1
        '
        Me.p_e1.BackColor = System.Drawing.SystemColors.Control
        Me.p_e1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_e1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_e1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_e1.Location = New System.Drawing.Point(132, 24)
        Me.p_e1.Name = "p_e1"
        Me.p_e1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_e1.Size = New System.Drawing.Size(89, 17)
        Me.p_e1.TabIndex = 1
        Me.p_e1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(8, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(103, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Epsilon cs(t,to) ="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(8, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "[ ßs(t) - ßs(to) ] ="
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(8, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Epsilon cs2 ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(8, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Epsilon cs1 ="
        '
        'Frame3D2
        '
        Me.Frame3D2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3D2.Controls.Add(Me.p_fi)
        Me.Frame3D2.Controls.Add(Me.p_b3)
        Me.Frame3D2.Controls.Add(Me.p_b2)
        Me.Frame3D2.Controls.Add(Me.p_b1)
        Me.Frame3D2.Controls.Add(Me.Label13)
        Me.Frame3D2.Controls.Add(Me.Label9)
        Me.Frame3D2.Controls.Add(Me.Label5)
        Me.Frame3D2.Controls.Add(Me.Label4)
        Me.Frame3D2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 128)
        Me.Frame3D2.Location = New System.Drawing.Point(8, 203)
        Me.Frame3D2.Name = "Frame3D2"
        Me.Frame3D2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3D2.Size = New System.Drawing.Size(241, 109)
        Me.Frame3D2.TabIndex = 3
        Me.Frame3D2.TabStop = False
        Me.Frame3D2.Text = "Fluencia"
        '
        'p_fi
        '
        Me.p_fi.BackColor = System.Drawing.SystemColors.Control
        Me.p_fi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_fi.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_fi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p_fi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_fi.Location = New System.Drawing.Point(152, 84)
        Me.p_fi.Name = "p_fi"
        Me.p_fi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_fi.Size = New System.Drawing.Size(81, 17)
        Me.p_fi.TabIndex = 7
        Me.p_fi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_b3
        '
        Me.p_b3.BackColor = System.Drawing.SystemColors.Control
        Me.p_b3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_b3.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_b3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_b3.Location = New System.Drawing.Point(152, 64)
        Me.p_b3.Name = "p_b3"
        Me.p_b3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_b3.Size = New System.Drawing.Size(81, 17)
        Me.p_b3.TabIndex = 5
        Me.p_b3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_b2
        '
        Me.p_b2.BackColor = System.Drawing.SystemColors.Control
        Me.p_b2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_b2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_b2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_b2.Location = New System.Drawing.Point(152, 44)
        Me.p_b2.Name = "p_b2"
        Me.p_b2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_b2.Size = New System.Drawing.Size(81, 17)
        Me.p_b2.TabIndex = 3
        Me.p_b2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_b1
        '
        Me.p_b1.BackColor = System.Drawing.SystemColors.Control
        Me.p_b1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_b1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_b1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_b1.Location = New System.Drawing.Point(152, 24)
        Me.p_b1.Name = "p_b1"
        Me.p_b1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_b1.Size = New System.Drawing.Size(81, 17)
        Me.p_b1.TabIndex = 1
        Me.p_b1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(8, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Ø(t,to) ="
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ßa(t,to) ="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(8, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ød · ßd(t-to) ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(137, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Ø01 · Ø02 · [ ßf(t) - ßf(to) ] ="
        '
        'frame3D1
        '
        Me.frame3D1.BackColor = System.Drawing.SystemColors.Control
        Me.frame3D1.Controls.Add(Me.p_e)
        Me.frame3D1.Controls.Add(Me.p_l)
        Me.frame3D1.Controls.Add(Me.p_f)
        Me.frame3D1.Controls.Add(Me.Label6)
        Me.frame3D1.Controls.Add(Me.Label7)
        Me.frame3D1.Controls.Add(Me.Label8)
        Me.frame3D1.Controls.Add(Me.Label16)
        Me.frame3D1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 128)
        Me.frame3D1.Location = New System.Drawing.Point(256, 28)
        Me.frame3D1.Name = "frame3D1"
        Me.frame3D1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame3D1.Size = New System.Drawing.Size(236, 93)
        Me.frame3D1.TabIndex = 1
        Me.frame3D1.TabStop = False
        Me.frame3D1.Text = "Parámetros"
        '
        'p_e
        '
        Me.p_e.BackColor = System.Drawing.SystemColors.Control
        Me.p_e.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_e.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_e.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_e.Location = New System.Drawing.Point(128, 64)
        Me.p_e.Name = "p_e"
        Me.p_e.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_e.Size = New System.Drawing.Size(96, 17)
        Me.p_e.TabIndex = 6
        Me.p_e.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_l
        '
        Me.p_l.BackColor = System.Drawing.SystemColors.Control
        Me.p_l.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_l.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_l.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_l.Location = New System.Drawing.Point(128, 44)
        Me.p_l.Name = "p_l"
        Me.p_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_l.Size = New System.Drawing.Size(96, 17)
        Me.p_l.TabIndex = 4
        Me.p_l.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_f
        '
        Me.p_f.BackColor = System.Drawing.SystemColors.Control
        Me.p_f.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_f.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_f.Location = New System.Drawing.Point(128, 24)
        Me.p_f.Name = "p_f"
        Me.p_f.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_f.Size = New System.Drawing.Size(96, 17)
        Me.p_f.TabIndex = 2
        Me.p_f.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(8, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Espesor ficticio ="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Symbol", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(8, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(23, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "l ="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "f(to) / f"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(44, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "¥ ="
        '
        'f_seccion
        '
        Me.f_seccion.BackColor = System.Drawing.SystemColors.Control
        Me.f_seccion.Controls.Add(Me.TIniRetraccion)
        Me.f_seccion.Controls.Add(Me.t_p)
        Me.f_seccion.Controls.Add(Me.t_a)
        Me.f_seccion.Controls.Add(Me.t_h)
        Me.f_seccion.Controls.Add(Me.TCalculo)
        Me.f_seccion.Controls.Add(Me.TIniFluencia)
        Me.f_seccion.Controls.Add(Me.Label15)
        Me.f_seccion.Controls.Add(Me.l_m_5)
        Me.f_seccion.Controls.Add(Me.l_m_4)
        Me.f_seccion.Controls.Add(Me.Label3)
        Me.f_seccion.Controls.Add(Me.l_m_3)
        Me.f_seccion.Controls.Add(Me.Label2)
        Me.f_seccion.Controls.Add(Me.l_m_2)
        Me.f_seccion.Controls.Add(Me.Label1)
        Me.f_seccion.Controls.Add(Me.l_m_1)
        Me.f_seccion.Controls.Add(Me.l_m_0)
        Me.f_seccion.Controls.Add(Me.l_alto)
        Me.f_seccion.Controls.Add(Me.l_ancho)
        Me.f_seccion.ForeColor = System.Drawing.Color.FromArgb(0, 0, 128)
        Me.f_seccion.Location = New System.Drawing.Point(8, 28)
        Me.f_seccion.Name = "f_seccion"
        Me.f_seccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_seccion.Size = New System.Drawing.Size(241, 169)
        Me.f_seccion.TabIndex = 0
        Me.f_seccion.TabStop = False
        Me.f_seccion.Text = "&Datos"
        '
        'TIniRetraccion
        '
        Me.TIniRetraccion.AcceptsReturn = True
        Me.TIniRetraccion.BackColor = System.Drawing.Color.White
        Me.TIniRetraccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIniRetraccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIniRetraccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIniRetraccion.Location = New System.Drawing.Point(152, 44)
        Me.TIniRetraccion.MaxLength = 0
        Me.TIniRetraccion.Name = "TIniRetraccion"
        Me.TIniRetraccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIniRetraccion.Size = New System.Drawing.Size(45, 20)
        Me.TIniRetraccion.TabIndex = 4
        '
        't_p
        '
        Me.t_p.AcceptsReturn = True
        Me.t_p.BackColor = System.Drawing.Color.White
        Me.t_p.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_p.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_p.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_p.Location = New System.Drawing.Point(152, 140)
        Me.t_p.MaxLength = 0
        Me.t_p.Name = "t_p"
        Me.t_p.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_p.Size = New System.Drawing.Size(45, 20)
        Me.t_p.TabIndex = 16
        '
        't_a
        '
        Me.t_a.AcceptsReturn = True
        Me.t_a.BackColor = System.Drawing.Color.White
        Me.t_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_a.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_a.Location = New System.Drawing.Point(152, 116)
        Me.t_a.MaxLength = 0
        Me.t_a.Name = "t_a"
        Me.t_a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_a.Size = New System.Drawing.Size(45, 20)
        Me.t_a.TabIndex = 13
        '
        't_h
        '
        Me.t_h.AcceptsReturn = True
        Me.t_h.BackColor = System.Drawing.Color.White
        Me.t_h.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_h.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_h.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_h.Location = New System.Drawing.Point(152, 92)
        Me.t_h.MaxLength = 0
        Me.t_h.Name = "t_h"
        Me.t_h.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_h.Size = New System.Drawing.Size(45, 20)
        Me.t_h.TabIndex = 10
        Me.t_h.Text = "70"
        '
        'TCalculo
        '
        Me.TCalculo.AcceptsReturn = True
        Me.TCalculo.BackColor = System.Drawing.Color.White
        Me.TCalculo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCalculo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCalculo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCalculo.Location = New System.Drawing.Point(152, 68)
        Me.TCalculo.MaxLength = 0
        Me.TCalculo.Name = "TCalculo"
        Me.TCalculo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCalculo.Size = New System.Drawing.Size(45, 20)
        Me.TCalculo.TabIndex = 7
        '
        'TIniFluencia
        '
        Me.TIniFluencia.AcceptsReturn = True
        Me.TIniFluencia.BackColor = System.Drawing.Color.White
        Me.TIniFluencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIniFluencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIniFluencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIniFluencia.Location = New System.Drawing.Point(152, 20)
        Me.TIniFluencia.MaxLength = 0
        Me.TIniFluencia.Name = "TIniFluencia"
        Me.TIniFluencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIniFluencia.Size = New System.Drawing.Size(45, 20)
        Me.TIniFluencia.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(8, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Tiempo inicial retracción ="
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(203, 48)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(28, 13)
        Me.l_m_5.TabIndex = 5
        Me.l_m_5.Text = "días"
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(204, 142)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(15, 13)
        Me.l_m_4.TabIndex = 17
        Me.l_m_4.Text = "m"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(8, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Perímetro expuesto ="
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(204, 118)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(18, 13)
        Me.l_m_3.TabIndex = 14
        Me.l_m_3.Text = "m²"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Area de sección ="
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(204, 94)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(15, 13)
        Me.l_m_2.TabIndex = 11
        Me.l_m_2.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Humedad ="
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(203, 72)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(28, 13)
        Me.l_m_1.TabIndex = 8
        Me.l_m_1.Text = "días"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(203, 24)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(28, 13)
        Me.l_m_0.TabIndex = 2
        Me.l_m_0.Text = "días"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(8, 72)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(97, 13)
        Me.l_alto.TabIndex = 6
        Me.l_alto.Text = "Tiempo cálculo  t ="
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.SystemColors.Control
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(8, 24)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(120, 13)
        Me.l_ancho.TabIndex = 0
        Me.l_ancho.Text = "Tiempo inicial fluencia ="
        '
        'p_info
        '
        Me.p_info.BackColor = System.Drawing.SystemColors.Control
        Me.p_info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_info.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_info.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_info.Location = New System.Drawing.Point(256, 135)
        Me.p_info.Name = "p_info"
        Me.p_info.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_info.Size = New System.Drawing.Size(236, 29)
        Me.p_info.TabIndex = 2
        Me.p_info.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(500, 25)
        Me.ToolStrip1.TabIndex = 5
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
        'FFluencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(500, 323)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Frame3D3)
        Me.Controls.Add(Me.Frame3D2)
        Me.Controls.Add(Me.frame3D1)
        Me.Controls.Add(Me.f_seccion)
        Me.Controls.Add(Me.p_info)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FFluencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Retracción y Fluencia"
        Me.Frame3D3.ResumeLayout(False)
        Me.Frame3D3.PerformLayout()
        Me.Frame3D2.ResumeLayout(False)
        Me.Frame3D2.PerformLayout()
        Me.frame3D1.ResumeLayout(False)
        Me.frame3D1.PerformLayout()
        Me.f_seccion.ResumeLayout(False)
        Me.f_seccion.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Frame3D3 As System.Windows.Forms.GroupBox
    Public WithEvents p_eps As System.Windows.Forms.Label
    Public WithEvents p_e3 As System.Windows.Forms.Label
    Public WithEvents p_e2 As System.Windows.Forms.Label
    Public WithEvents p_e1 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Frame3D2 As System.Windows.Forms.GroupBox
    Public WithEvents p_fi As System.Windows.Forms.Label
    Public WithEvents p_b3 As System.Windows.Forms.Label
    Public WithEvents p_b2 As System.Windows.Forms.Label
    Public WithEvents p_b1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents frame3D1 As System.Windows.Forms.GroupBox
    Public WithEvents p_e As System.Windows.Forms.Label
    Public WithEvents p_l As System.Windows.Forms.Label
    Public WithEvents p_f As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents f_seccion As System.Windows.Forms.GroupBox
    Public WithEvents t_p As System.Windows.Forms.TextBox
    Public WithEvents t_a As System.Windows.Forms.TextBox
    Public WithEvents t_h As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents l_m_5 As System.Windows.Forms.Label
    Public WithEvents l_m_4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents l_m_1 As System.Windows.Forms.Label
    Public WithEvents l_m_0 As System.Windows.Forms.Label
    Public WithEvents l_alto As System.Windows.Forms.Label
    Public WithEvents l_ancho As System.Windows.Forms.Label
    Public WithEvents p_info As System.Windows.Forms.Label
    Public WithEvents TIniRetraccion As System.Windows.Forms.TextBox
    Public WithEvents TCalculo As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents TIniFluencia As System.Windows.Forms.TextBox
End Class
