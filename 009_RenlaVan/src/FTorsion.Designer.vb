<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTorsion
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
        Me.components = New System.ComponentModel.Container()
        Me.GrSeccion = New System.Windows.Forms.GroupBox()
        Me.L_U = New System.Windows.Forms.Label()
        Me.L_A = New System.Windows.Forms.Label()
        Me.TTeta = New System.Windows.Forms.TextBox()
        Me.ChEstribosInt = New System.Windows.Forms.CheckBox()
        Me.LHUECA_3 = New System.Windows.Forms.Label()
        Me.LHUECA_2 = New System.Windows.Forms.Label()
        Me.T_ho = New System.Windows.Forms.TextBox()
        Me.LHUECA_0 = New System.Windows.Forms.Label()
        Me.LHUECA_1 = New System.Windows.Forms.Label()
        Me.ChHueca = New System.Windows.Forms.CheckBox()
        Me.t_rec = New System.Windows.Forms.TextBox()
        Me.l_m_40 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.GrEsfuerzos = New System.Windows.Forms.GroupBox()
        Me.TNd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_vd = New System.Windows.Forms.TextBox()
        Me.t_td = New System.Windows.Forms.TextBox()
        Me.l_m_46 = New System.Windows.Forms.Label()
        Me.l_m_45 = New System.Windows.Forms.Label()
        Me.l_m_11 = New System.Windows.Forms.Label()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LK = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LSigmaPrimaCd = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LAe = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CoDiametroAs = New System.Windows.Forms.ComboBox()
        Me.CoDiametroAsu = New System.Windows.Forms.ComboBox()
        Me.P_As = New System.Windows.Forms.Label()
        Me.l_longi_2 = New System.Windows.Forms.Label()
        Me.l_l_4 = New System.Windows.Forms.Label()
        Me.l_m_24 = New System.Windows.Forms.Label()
        Me.l_m_23 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.P_Asu = New System.Windows.Forms.Label()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.l_longi_0 = New System.Windows.Forms.Label()
        Me.l_m_32 = New System.Windows.Forms.Label()
        Me.l_m_29 = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.GrTransversal = New System.Windows.Forms.GroupBox()
        Me.LCercos = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoDiametroAt = New System.Windows.Forms.ComboBox()
        Me.l_l_1 = New System.Windows.Forms.Label()
        Me.l_longi_1 = New System.Windows.Forms.Label()
        Me.P_Ats = New System.Windows.Forms.Label()
        Me.l_m_39 = New System.Windows.Forms.Label()
        Me.l_m_38 = New System.Windows.Forms.Label()
        Me.l_l_3 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.L_B = New System.Windows.Forms.Label()
        Me.T_Vu1 = New System.Windows.Forms.TextBox()
        Me.l_m_27 = New System.Windows.Forms.Label()
        Me.l_m_25 = New System.Windows.Forms.Label()
        Me.l_m_18 = New System.Windows.Forms.Label()
        Me.l_m_15 = New System.Windows.Forms.Label()
        Me.LOKCortante = New System.Windows.Forms.Label()
        Me.LCompCortante = New System.Windows.Forms.Label()
        Me.l_m_31 = New System.Windows.Forms.Label()
        Me.l_m_26 = New System.Windows.Forms.Label()
        Me.LBeta = New System.Windows.Forms.Label()
        Me.LOKTu1 = New System.Windows.Forms.Label()
        Me.LTu1 = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.l_m_22 = New System.Windows.Forms.Label()
        Me.l_m_21 = New System.Windows.Forms.Label()
        Me.LUe = New System.Windows.Forms.Label()
        Me.LFytd = New System.Windows.Forms.Label()
        Me.l_m_20 = New System.Windows.Forms.Label()
        Me.l_m_19 = New System.Windows.Forms.Label()
        Me.LF1cd = New System.Windows.Forms.Label()
        Me.l_m_17 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.LAlfa = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.Lhe = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cortante = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GrSeccion.SuspendLayout()
        Me.FrMaterial.SuspendLayout()
        Me.GrEsfuerzos.SuspendLayout()
        Me.GrResultados.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrTransversal.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrSeccion
        '
        Me.GrSeccion.Controls.Add(Me.L_U)
        Me.GrSeccion.Controls.Add(Me.L_A)
        Me.GrSeccion.Controls.Add(Me.TTeta)
        Me.GrSeccion.Controls.Add(Me.ChEstribosInt)
        Me.GrSeccion.Controls.Add(Me.LHUECA_3)
        Me.GrSeccion.Controls.Add(Me.LHUECA_2)
        Me.GrSeccion.Controls.Add(Me.T_ho)
        Me.GrSeccion.Controls.Add(Me.LHUECA_0)
        Me.GrSeccion.Controls.Add(Me.LHUECA_1)
        Me.GrSeccion.Controls.Add(Me.ChHueca)
        Me.GrSeccion.Controls.Add(Me.t_rec)
        Me.GrSeccion.Controls.Add(Me.l_m_40)
        Me.GrSeccion.Controls.Add(Me.Label1)
        Me.GrSeccion.Controls.Add(Me.l_alto)
        Me.GrSeccion.Controls.Add(Me.l_m_1)
        Me.GrSeccion.Controls.Add(Me.l_ancho)
        Me.GrSeccion.Controls.Add(Me.l_m_0)
        Me.GrSeccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSeccion.Location = New System.Drawing.Point(6, 57)
        Me.GrSeccion.Name = "GrSeccion"
        Me.GrSeccion.Size = New System.Drawing.Size(232, 184)
        Me.GrSeccion.TabIndex = 0
        Me.GrSeccion.TabStop = False
        Me.GrSeccion.Text = "Sección"
        '
        'L_U
        '
        Me.L_U.BackColor = System.Drawing.SystemColors.Control
        Me.L_U.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_U.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_U.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_U.Location = New System.Drawing.Point(145, 47)
        Me.L_U.Name = "L_U"
        Me.L_U.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_U.Size = New System.Drawing.Size(52, 21)
        Me.L_U.TabIndex = 68
        Me.L_U.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_A
        '
        Me.L_A.BackColor = System.Drawing.SystemColors.Control
        Me.L_A.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_A.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_A.Location = New System.Drawing.Point(145, 21)
        Me.L_A.Name = "L_A"
        Me.L_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_A.Size = New System.Drawing.Size(52, 21)
        Me.L_A.TabIndex = 67
        Me.L_A.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TTeta
        '
        Me.TTeta.AcceptsReturn = True
        Me.TTeta.BackColor = System.Drawing.Color.White
        Me.TTeta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TTeta.Location = New System.Drawing.Point(144, 160)
        Me.TTeta.MaxLength = 0
        Me.TTeta.Name = "TTeta"
        Me.TTeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTeta.Size = New System.Drawing.Size(53, 20)
        Me.TTeta.TabIndex = 64
        Me.TTeta.Text = "45"
        '
        'ChEstribosInt
        '
        Me.ChEstribosInt.AutoSize = True
        Me.ChEstribosInt.BackColor = System.Drawing.SystemColors.Control
        Me.ChEstribosInt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChEstribosInt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChEstribosInt.Location = New System.Drawing.Point(8, 140)
        Me.ChEstribosInt.Name = "ChEstribosInt"
        Me.ChEstribosInt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChEstribosInt.Size = New System.Drawing.Size(136, 17)
        Me.ChEstribosInt.TabIndex = 63
        Me.ChEstribosInt.Text = "Estribos en cara interior"
        Me.ChEstribosInt.UseVisualStyleBackColor = False
        '
        'LHUECA_3
        '
        Me.LHUECA_3.AutoSize = True
        Me.LHUECA_3.BackColor = System.Drawing.SystemColors.Control
        Me.LHUECA_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHUECA_3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHUECA_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LHUECA_3.Location = New System.Drawing.Point(200, 160)
        Me.LHUECA_3.Name = "LHUECA_3"
        Me.LHUECA_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHUECA_3.Size = New System.Drawing.Size(16, 16)
        Me.LHUECA_3.TabIndex = 66
        Me.LHUECA_3.Text = "º"
        '
        'LHUECA_2
        '
        Me.LHUECA_2.AutoSize = True
        Me.LHUECA_2.BackColor = System.Drawing.SystemColors.Control
        Me.LHUECA_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHUECA_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LHUECA_2.Location = New System.Drawing.Point(4, 160)
        Me.LHUECA_2.Name = "LHUECA_2"
        Me.LHUECA_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHUECA_2.Size = New System.Drawing.Size(116, 13)
        Me.LHUECA_2.TabIndex = 65
        Me.LHUECA_2.Text = "Ang. bielas compresión"
        '
        'T_ho
        '
        Me.T_ho.AcceptsReturn = True
        Me.T_ho.BackColor = System.Drawing.Color.White
        Me.T_ho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_ho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ho.Location = New System.Drawing.Point(144, 120)
        Me.T_ho.MaxLength = 0
        Me.T_ho.Name = "T_ho"
        Me.T_ho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_ho.Size = New System.Drawing.Size(53, 20)
        Me.T_ho.TabIndex = 56
        Me.T_ho.Visible = False
        '
        'LHUECA_0
        '
        Me.LHUECA_0.AutoSize = True
        Me.LHUECA_0.BackColor = System.Drawing.SystemColors.Control
        Me.LHUECA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHUECA_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LHUECA_0.Location = New System.Drawing.Point(4, 120)
        Me.LHUECA_0.Name = "LHUECA_0"
        Me.LHUECA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHUECA_0.Size = New System.Drawing.Size(112, 13)
        Me.LHUECA_0.TabIndex = 58
        Me.LHUECA_0.Text = "Espesor pared exterior"
        Me.LHUECA_0.Visible = False
        '
        'LHUECA_1
        '
        Me.LHUECA_1.AutoSize = True
        Me.LHUECA_1.BackColor = System.Drawing.SystemColors.Control
        Me.LHUECA_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LHUECA_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LHUECA_1.Location = New System.Drawing.Point(200, 120)
        Me.LHUECA_1.Name = "LHUECA_1"
        Me.LHUECA_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LHUECA_1.Size = New System.Drawing.Size(15, 13)
        Me.LHUECA_1.TabIndex = 57
        Me.LHUECA_1.Text = "m"
        Me.LHUECA_1.Visible = False
        '
        'ChHueca
        '
        Me.ChHueca.AutoSize = True
        Me.ChHueca.BackColor = System.Drawing.SystemColors.Control
        Me.ChHueca.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChHueca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChHueca.Location = New System.Drawing.Point(8, 100)
        Me.ChHueca.Name = "ChHueca"
        Me.ChHueca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChHueca.Size = New System.Drawing.Size(98, 17)
        Me.ChHueca.TabIndex = 55
        Me.ChHueca.Text = "Sección hueca"
        Me.ChHueca.UseVisualStyleBackColor = False
        '
        't_rec
        '
        Me.t_rec.AcceptsReturn = True
        Me.t_rec.BackColor = System.Drawing.Color.White
        Me.t_rec.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_rec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_rec.Location = New System.Drawing.Point(144, 72)
        Me.t_rec.MaxLength = 0
        Me.t_rec.Name = "t_rec"
        Me.t_rec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_rec.Size = New System.Drawing.Size(53, 20)
        Me.t_rec.TabIndex = 32
        '
        'l_m_40
        '
        Me.l_m_40.AutoSize = True
        Me.l_m_40.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_40.Location = New System.Drawing.Point(200, 72)
        Me.l_m_40.Name = "l_m_40"
        Me.l_m_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_40.Size = New System.Drawing.Size(21, 13)
        Me.l_m_40.TabIndex = 33
        Me.l_m_40.Text = "cm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(4, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Recubrimiento arm. long."
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.SystemColors.Control
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(4, 48)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(90, 13)
        Me.l_alto.TabIndex = 19
        Me.l_alto.Text = "Perímetro exterior"
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(200, 48)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 18
        Me.l_m_1.Text = "m"
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.SystemColors.Control
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(4, 24)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(123, 13)
        Me.l_ancho.TabIndex = 16
        Me.l_ancho.Text = "Area sección sin huecos"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(200, 24)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(18, 13)
        Me.l_m_0.TabIndex = 15
        Me.l_m_0.Text = "m²"
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.CoSituacion)
        Me.FrMaterial.Controls.Add(Me.Label29)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(242, 57)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(280, 109)
        Me.FrMaterial.TabIndex = 46
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(180, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(53, 21)
        Me.LFyd.TabIndex = 47
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(180, 24)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(52, 21)
        Me.LFcd.TabIndex = 48
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BHormigon
        '
        Me.BHormigon.BackColor = System.Drawing.SystemColors.Control
        Me.BHormigon.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHormigon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BHormigon.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BHormigon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHormigon.Location = New System.Drawing.Point(4, 23)
        Me.BHormigon.Name = "BHormigon"
        Me.BHormigon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHormigon.Size = New System.Drawing.Size(149, 23)
        Me.BHormigon.TabIndex = 46
        Me.BHormigon.UseVisualStyleBackColor = False
        '
        'BAcero
        '
        Me.BAcero.BackColor = System.Drawing.SystemColors.Control
        Me.BAcero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAcero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAcero.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAcero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAcero.Location = New System.Drawing.Point(4, 51)
        Me.BAcero.Name = "BAcero"
        Me.BAcero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAcero.Size = New System.Drawing.Size(149, 23)
        Me.BAcero.TabIndex = 45
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(232, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 52
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(232, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 51
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(156, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 50
        Me.l_m_8.Text = "fyd"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(156, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 49
        Me.l_m_9.Text = "fcd"
        '
        'GrEsfuerzos
        '
        Me.GrEsfuerzos.Controls.Add(Me.TNd)
        Me.GrEsfuerzos.Controls.Add(Me.Label2)
        Me.GrEsfuerzos.Controls.Add(Me.Label3)
        Me.GrEsfuerzos.Controls.Add(Me.t_vd)
        Me.GrEsfuerzos.Controls.Add(Me.t_td)
        Me.GrEsfuerzos.Controls.Add(Me.l_m_46)
        Me.GrEsfuerzos.Controls.Add(Me.l_m_45)
        Me.GrEsfuerzos.Controls.Add(Me.l_m_11)
        Me.GrEsfuerzos.Controls.Add(Me.l_m_12)
        Me.GrEsfuerzos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEsfuerzos.Location = New System.Drawing.Point(244, 172)
        Me.GrEsfuerzos.Name = "GrEsfuerzos"
        Me.GrEsfuerzos.Size = New System.Drawing.Size(280, 69)
        Me.GrEsfuerzos.TabIndex = 122
        Me.GrEsfuerzos.TabStop = False
        Me.GrEsfuerzos.Text = "&Esfuerzos"
        '
        'TNd
        '
        Me.TNd.AcceptsReturn = True
        Me.TNd.BackColor = System.Drawing.Color.White
        Me.TNd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNd.Location = New System.Drawing.Point(155, 20)
        Me.TNd.MaxLength = 0
        Me.TNd.Name = "TNd"
        Me.TNd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNd.Size = New System.Drawing.Size(53, 20)
        Me.TNd.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(134, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Nd"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(211, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "kN"
        '
        't_vd
        '
        Me.t_vd.AcceptsReturn = True
        Me.t_vd.BackColor = System.Drawing.Color.White
        Me.t_vd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_vd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_vd.Location = New System.Drawing.Point(155, 41)
        Me.t_vd.MaxLength = 0
        Me.t_vd.Name = "t_vd"
        Me.t_vd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_vd.Size = New System.Drawing.Size(53, 20)
        Me.t_vd.TabIndex = 35
        '
        't_td
        '
        Me.t_td.AcceptsReturn = True
        Me.t_td.BackColor = System.Drawing.Color.White
        Me.t_td.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_td.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_td.Location = New System.Drawing.Point(28, 20)
        Me.t_td.MaxLength = 0
        Me.t_td.Name = "t_td"
        Me.t_td.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_td.Size = New System.Drawing.Size(53, 20)
        Me.t_td.TabIndex = 34
        '
        'l_m_46
        '
        Me.l_m_46.AutoSize = True
        Me.l_m_46.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_46.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_46.Location = New System.Drawing.Point(135, 45)
        Me.l_m_46.Name = "l_m_46"
        Me.l_m_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_46.Size = New System.Drawing.Size(20, 13)
        Me.l_m_46.TabIndex = 38
        Me.l_m_46.Text = "Vd"
        '
        'l_m_45
        '
        Me.l_m_45.AutoSize = True
        Me.l_m_45.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_45.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_45.Location = New System.Drawing.Point(211, 45)
        Me.l_m_45.Name = "l_m_45"
        Me.l_m_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_45.Size = New System.Drawing.Size(21, 13)
        Me.l_m_45.TabIndex = 39
        Me.l_m_45.Text = "kN"
        '
        'l_m_11
        '
        Me.l_m_11.AutoSize = True
        Me.l_m_11.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_11.Location = New System.Drawing.Point(84, 24)
        Me.l_m_11.Name = "l_m_11"
        Me.l_m_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_11.Size = New System.Drawing.Size(32, 13)
        Me.l_m_11.TabIndex = 37
        Me.l_m_11.Text = "m·kN"
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(8, 24)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(20, 13)
        Me.l_m_12.TabIndex = 36
        Me.l_m_12.Text = "Td"
        '
        'GrResultados
        '
        Me.GrResultados.Controls.Add(Me.Label5)
        Me.GrResultados.Controls.Add(Me.LK)
        Me.GrResultados.Controls.Add(Me.Label8)
        Me.GrResultados.Controls.Add(Me.LSigmaPrimaCd)
        Me.GrResultados.Controls.Add(Me.Label6)
        Me.GrResultados.Controls.Add(Me.LAe)
        Me.GrResultados.Controls.Add(Me.GroupBox1)
        Me.GrResultados.Controls.Add(Me.GrTransversal)
        Me.GrResultados.Controls.Add(Me.Frame1)
        Me.GrResultados.Controls.Add(Me.LOKTu1)
        Me.GrResultados.Controls.Add(Me.LTu1)
        Me.GrResultados.Controls.Add(Me.l_m_10)
        Me.GrResultados.Controls.Add(Me.l_m_14)
        Me.GrResultados.Controls.Add(Me.l_m_22)
        Me.GrResultados.Controls.Add(Me.l_m_21)
        Me.GrResultados.Controls.Add(Me.LUe)
        Me.GrResultados.Controls.Add(Me.LFytd)
        Me.GrResultados.Controls.Add(Me.l_m_20)
        Me.GrResultados.Controls.Add(Me.l_m_19)
        Me.GrResultados.Controls.Add(Me.LF1cd)
        Me.GrResultados.Controls.Add(Me.l_m_17)
        Me.GrResultados.Controls.Add(Me.l_m_7)
        Me.GrResultados.Controls.Add(Me.l_m_6)
        Me.GrResultados.Controls.Add(Me.l_m_5)
        Me.GrResultados.Controls.Add(Me.LAlfa)
        Me.GrResultados.Controls.Add(Me.l_m_4)
        Me.GrResultados.Controls.Add(Me.Lhe)
        Me.GrResultados.Controls.Add(Me.l_m_13)
        Me.GrResultados.Controls.Add(Me.l_m_16)
        Me.GrResultados.Controls.Add(Me.Label4)
        Me.GrResultados.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrResultados.Location = New System.Drawing.Point(6, 245)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(516, 328)
        Me.GrResultados.TabIndex = 124
        Me.GrResultados.TabStop = False
        Me.GrResultados.Text = "Resultados"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Symbol", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(9, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(17, 17)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "s"
        '
        'LK
        '
        Me.LK.BackColor = System.Drawing.SystemColors.Control
        Me.LK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LK.Location = New System.Drawing.Point(56, 163)
        Me.LK.Name = "LK"
        Me.LK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LK.Size = New System.Drawing.Size(80, 17)
        Me.LK.TabIndex = 92
        Me.LK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(8, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "K"
        '
        'LSigmaPrimaCd
        '
        Me.LSigmaPrimaCd.BackColor = System.Drawing.SystemColors.Control
        Me.LSigmaPrimaCd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSigmaPrimaCd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSigmaPrimaCd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSigmaPrimaCd.Location = New System.Drawing.Point(56, 144)
        Me.LSigmaPrimaCd.Name = "LSigmaPrimaCd"
        Me.LSigmaPrimaCd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSigmaPrimaCd.Size = New System.Drawing.Size(80, 17)
        Me.LSigmaPrimaCd.TabIndex = 89
        Me.LSigmaPrimaCd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(136, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "N/mm²"
        '
        'LAe
        '
        Me.LAe.BackColor = System.Drawing.SystemColors.Control
        Me.LAe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAe.Location = New System.Drawing.Point(56, 64)
        Me.LAe.Name = "LAe"
        Me.LAe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAe.Size = New System.Drawing.Size(80, 17)
        Me.LAe.TabIndex = 66
        Me.LAe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CoDiametroAs)
        Me.GroupBox1.Controls.Add(Me.CoDiametroAsu)
        Me.GroupBox1.Controls.Add(Me.P_As)
        Me.GroupBox1.Controls.Add(Me.l_longi_2)
        Me.GroupBox1.Controls.Add(Me.l_l_4)
        Me.GroupBox1.Controls.Add(Me.l_m_24)
        Me.GroupBox1.Controls.Add(Me.l_m_23)
        Me.GroupBox1.Controls.Add(Me.l_l_5)
        Me.GroupBox1.Controls.Add(Me.P_Asu)
        Me.GroupBox1.Controls.Add(Me.l_l_0)
        Me.GroupBox1.Controls.Add(Me.l_longi_0)
        Me.GroupBox1.Controls.Add(Me.l_m_32)
        Me.GroupBox1.Controls.Add(Me.l_m_29)
        Me.GroupBox1.Controls.Add(Me.l_l_2)
        Me.GroupBox1.Location = New System.Drawing.Point(256, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 140)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Longitudinal"
        '
        'CoDiametroAs
        '
        Me.CoDiametroAs.BackColor = System.Drawing.Color.White
        Me.CoDiametroAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroAs.Enabled = False
        Me.CoDiametroAs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroAs.Location = New System.Drawing.Point(204, 108)
        Me.CoDiametroAs.Name = "CoDiametroAs"
        Me.CoDiametroAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroAs.Size = New System.Drawing.Size(44, 21)
        Me.CoDiametroAs.TabIndex = 90
        '
        'CoDiametroAsu
        '
        Me.CoDiametroAsu.BackColor = System.Drawing.Color.White
        Me.CoDiametroAsu.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroAsu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroAsu.Location = New System.Drawing.Point(204, 52)
        Me.CoDiametroAsu.Name = "CoDiametroAsu"
        Me.CoDiametroAsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroAsu.Size = New System.Drawing.Size(44, 21)
        Me.CoDiametroAsu.TabIndex = 89
        '
        'P_As
        '
        Me.P_As.BackColor = System.Drawing.SystemColors.Control
        Me.P_As.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_As.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_As.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_As.Location = New System.Drawing.Point(52, 112)
        Me.P_As.Name = "P_As"
        Me.P_As.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_As.Size = New System.Drawing.Size(48, 17)
        Me.P_As.TabIndex = 88
        Me.P_As.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_longi_2
        '
        Me.l_longi_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_longi_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_longi_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_longi_2.Location = New System.Drawing.Point(132, 112)
        Me.l_longi_2.Name = "l_longi_2"
        Me.l_longi_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_longi_2.Size = New System.Drawing.Size(52, 17)
        Me.l_longi_2.TabIndex = 86
        Me.l_longi_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_4
        '
        Me.l_l_4.AutoSize = True
        Me.l_l_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_4.Location = New System.Drawing.Point(184, 112)
        Me.l_l_4.Name = "l_l_4"
        Me.l_l_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_4.Size = New System.Drawing.Size(15, 13)
        Me.l_l_4.TabIndex = 85
        Me.l_l_4.Text = "Ø"
        '
        'l_m_24
        '
        Me.l_m_24.AutoSize = True
        Me.l_m_24.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_24.Location = New System.Drawing.Point(8, 112)
        Me.l_m_24.Name = "l_m_24"
        Me.l_m_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_24.Size = New System.Drawing.Size(19, 13)
        Me.l_m_24.TabIndex = 84
        Me.l_m_24.Text = "As"
        '
        'l_m_23
        '
        Me.l_m_23.AutoSize = True
        Me.l_m_23.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_23.Location = New System.Drawing.Point(100, 112)
        Me.l_m_23.Name = "l_m_23"
        Me.l_m_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_23.Size = New System.Drawing.Size(24, 13)
        Me.l_m_23.TabIndex = 83
        Me.l_m_23.Text = "cm²"
        '
        'l_l_5
        '
        Me.l_l_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
        Me.l_l_5.Location = New System.Drawing.Point(4, 92)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(192, 13)
        Me.l_l_5.TabIndex = 82
        Me.l_l_5.Text = "Para el contorno completo:"
        '
        'P_Asu
        '
        Me.P_Asu.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asu.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Asu.Location = New System.Drawing.Point(52, 56)
        Me.P_Asu.Name = "P_Asu"
        Me.P_Asu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asu.Size = New System.Drawing.Size(48, 17)
        Me.P_Asu.TabIndex = 74
        Me.P_Asu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_0.Location = New System.Drawing.Point(184, 56)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(15, 13)
        Me.l_l_0.TabIndex = 46
        Me.l_l_0.Text = "Ø"
        '
        'l_longi_0
        '
        Me.l_longi_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_longi_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_longi_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_longi_0.Location = New System.Drawing.Point(144, 56)
        Me.l_longi_0.Name = "l_longi_0"
        Me.l_longi_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_longi_0.Size = New System.Drawing.Size(40, 17)
        Me.l_longi_0.TabIndex = 45
        Me.l_longi_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_32
        '
        Me.l_m_32.AutoSize = True
        Me.l_m_32.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_32.Location = New System.Drawing.Point(100, 56)
        Me.l_m_32.Name = "l_m_32"
        Me.l_m_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_32.Size = New System.Drawing.Size(37, 13)
        Me.l_m_32.TabIndex = 43
        Me.l_m_32.Text = "cm²/m"
        '
        'l_m_29
        '
        Me.l_m_29.AutoSize = True
        Me.l_m_29.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_29.Location = New System.Drawing.Point(8, 56)
        Me.l_m_29.Name = "l_m_29"
        Me.l_m_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_29.Size = New System.Drawing.Size(36, 13)
        Me.l_m_29.TabIndex = 42
        Me.l_m_29.Text = "As/ue"
        '
        'l_l_2
        '
        Me.l_l_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
        Me.l_l_2.Location = New System.Drawing.Point(4, 16)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(244, 29)
        Me.l_l_2.TabIndex = 41
        Me.l_l_2.Text = "Armadura adicional a la de flexión por metro lineal de contorno:"
        '
        'GrTransversal
        '
        Me.GrTransversal.Controls.Add(Me.LCercos)
        Me.GrTransversal.Controls.Add(Me.Label11)
        Me.GrTransversal.Controls.Add(Me.CoDiametroAt)
        Me.GrTransversal.Controls.Add(Me.l_l_1)
        Me.GrTransversal.Controls.Add(Me.l_longi_1)
        Me.GrTransversal.Controls.Add(Me.P_Ats)
        Me.GrTransversal.Controls.Add(Me.l_m_39)
        Me.GrTransversal.Controls.Add(Me.l_m_38)
        Me.GrTransversal.Controls.Add(Me.l_l_3)
        Me.GrTransversal.Location = New System.Drawing.Point(8, 180)
        Me.GrTransversal.Name = "GrTransversal"
        Me.GrTransversal.Size = New System.Drawing.Size(244, 140)
        Me.GrTransversal.TabIndex = 85
        Me.GrTransversal.TabStop = False
        Me.GrTransversal.Text = "Transversal"
        '
        'LCercos
        '
        Me.LCercos.BackColor = System.Drawing.SystemColors.Control
        Me.LCercos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCercos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCercos.Location = New System.Drawing.Point(37, 112)
        Me.LCercos.Name = "LCercos"
        Me.LCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCercos.Size = New System.Drawing.Size(143, 17)
        Me.LCercos.TabIndex = 92
        Me.LCercos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
        Me.Label11.Location = New System.Drawing.Point(6, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(207, 13)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "Resultado, incluyendo separación mínima:"
        '
        'CoDiametroAt
        '
        Me.CoDiametroAt.BackColor = System.Drawing.Color.White
        Me.CoDiametroAt.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroAt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroAt.Location = New System.Drawing.Point(196, 52)
        Me.CoDiametroAt.Name = "CoDiametroAt"
        Me.CoDiametroAt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroAt.Size = New System.Drawing.Size(44, 21)
        Me.CoDiametroAt.TabIndex = 77
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_1.Location = New System.Drawing.Point(180, 56)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(15, 13)
        Me.l_l_1.TabIndex = 74
        Me.l_l_1.Text = "Ø"
        '
        'l_longi_1
        '
        Me.l_longi_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_longi_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_longi_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_longi_1.Location = New System.Drawing.Point(128, 56)
        Me.l_longi_1.Name = "l_longi_1"
        Me.l_longi_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_longi_1.Size = New System.Drawing.Size(52, 17)
        Me.l_longi_1.TabIndex = 76
        Me.l_longi_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Ats
        '
        Me.P_Ats.BackColor = System.Drawing.SystemColors.Control
        Me.P_Ats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ats.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Ats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Ats.Location = New System.Drawing.Point(40, 56)
        Me.P_Ats.Name = "P_Ats"
        Me.P_Ats.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Ats.Size = New System.Drawing.Size(48, 17)
        Me.P_Ats.TabIndex = 73
        Me.P_Ats.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_39
        '
        Me.l_m_39.AutoSize = True
        Me.l_m_39.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_39.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_39.Location = New System.Drawing.Point(4, 56)
        Me.l_m_39.Name = "l_m_39"
        Me.l_m_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_39.Size = New System.Drawing.Size(30, 13)
        Me.l_m_39.TabIndex = 44
        Me.l_m_39.Text = "At/st"
        '
        'l_m_38
        '
        Me.l_m_38.AutoSize = True
        Me.l_m_38.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_38.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_38.Location = New System.Drawing.Point(88, 56)
        Me.l_m_38.Name = "l_m_38"
        Me.l_m_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_38.Size = New System.Drawing.Size(37, 13)
        Me.l_m_38.TabIndex = 43
        Me.l_m_38.Text = "cm²/m"
        '
        'l_l_3
        '
        Me.l_l_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_3.ForeColor = System.Drawing.Color.FromArgb(128, 0, 0)
        Me.l_l_3.Location = New System.Drawing.Point(4, 16)
        Me.l_l_3.Name = "l_l_3"
        Me.l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_3.Size = New System.Drawing.Size(236, 32)
        Me.l_l_3.TabIndex = 42
        Me.l_l_3.Text = "Armadura adicional a la de cortante por metro lineal de elemento"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.L_B)
        Me.Frame1.Controls.Add(Me.T_Vu1)
        Me.Frame1.Controls.Add(Me.l_m_27)
        Me.Frame1.Controls.Add(Me.l_m_25)
        Me.Frame1.Controls.Add(Me.l_m_18)
        Me.Frame1.Controls.Add(Me.l_m_15)
        Me.Frame1.Controls.Add(Me.LOKCortante)
        Me.Frame1.Controls.Add(Me.LCompCortante)
        Me.Frame1.Controls.Add(Me.l_m_31)
        Me.Frame1.Controls.Add(Me.l_m_26)
        Me.Frame1.Controls.Add(Me.LBeta)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(208, 44)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(233, 117)
        Me.Frame1.TabIndex = 84
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Torsión combinada con cortante:"
        '
        'L_B
        '
        Me.L_B.BackColor = System.Drawing.SystemColors.Control
        Me.L_B.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_B.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_B.Location = New System.Drawing.Point(116, 16)
        Me.L_B.Name = "L_B"
        Me.L_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_B.Size = New System.Drawing.Size(53, 21)
        Me.L_B.TabIndex = 95
        Me.L_B.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'T_Vu1
        '
        Me.T_Vu1.AcceptsReturn = True
        Me.T_Vu1.BackColor = System.Drawing.Color.White
        Me.T_Vu1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Vu1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Vu1.Location = New System.Drawing.Point(116, 40)
        Me.T_Vu1.MaxLength = 0
        Me.T_Vu1.Name = "T_Vu1"
        Me.T_Vu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Vu1.Size = New System.Drawing.Size(53, 20)
        Me.T_Vu1.TabIndex = 93
        '
        'l_m_27
        '
        Me.l_m_27.AutoSize = True
        Me.l_m_27.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_27.Location = New System.Drawing.Point(172, 43)
        Me.l_m_27.Name = "l_m_27"
        Me.l_m_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_27.Size = New System.Drawing.Size(21, 13)
        Me.l_m_27.TabIndex = 94
        Me.l_m_27.Text = "kN"
        '
        'l_m_25
        '
        Me.l_m_25.AutoSize = True
        Me.l_m_25.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_25.Location = New System.Drawing.Point(84, 43)
        Me.l_m_25.Name = "l_m_25"
        Me.l_m_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_25.Size = New System.Drawing.Size(26, 13)
        Me.l_m_25.TabIndex = 92
        Me.l_m_25.Text = "Vu1"
        '
        'l_m_18
        '
        Me.l_m_18.AutoSize = True
        Me.l_m_18.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_18.Location = New System.Drawing.Point(172, 19)
        Me.l_m_18.Name = "l_m_18"
        Me.l_m_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_18.Size = New System.Drawing.Size(15, 13)
        Me.l_m_18.TabIndex = 91
        Me.l_m_18.Text = "m"
        '
        'l_m_15
        '
        Me.l_m_15.AutoSize = True
        Me.l_m_15.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_15.Location = New System.Drawing.Point(4, 19)
        Me.l_m_15.Name = "l_m_15"
        Me.l_m_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_15.Size = New System.Drawing.Size(93, 13)
        Me.l_m_15.TabIndex = 89
        Me.l_m_15.Text = "Ancho sección   b"
        '
        'LOKCortante
        '
        Me.LOKCortante.BackColor = System.Drawing.SystemColors.Control
        Me.LOKCortante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LOKCortante.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOKCortante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOKCortante.Location = New System.Drawing.Point(204, 88)
        Me.LOKCortante.Name = "LOKCortante"
        Me.LOKCortante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOKCortante.Size = New System.Drawing.Size(25, 17)
        Me.LOKCortante.TabIndex = 88
        Me.LOKCortante.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LCompCortante
        '
        Me.LCompCortante.BackColor = System.Drawing.SystemColors.Control
        Me.LCompCortante.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCompCortante.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCompCortante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCompCortante.Location = New System.Drawing.Point(148, 88)
        Me.LCompCortante.Name = "LCompCortante"
        Me.LCompCortante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCompCortante.Size = New System.Drawing.Size(53, 17)
        Me.LCompCortante.TabIndex = 87
        Me.LCompCortante.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_31
        '
        Me.l_m_31.AutoSize = True
        Me.l_m_31.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_31.Location = New System.Drawing.Point(4, 92)
        Me.l_m_31.Name = "l_m_31"
        Me.l_m_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_31.Size = New System.Drawing.Size(129, 13)
        Me.l_m_31.TabIndex = 86
        Me.l_m_31.Text = "(Td/Tu1)^ß + (Vd/Vu1)^ß"
        '
        'l_m_26
        '
        Me.l_m_26.AutoSize = True
        Me.l_m_26.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_26.Location = New System.Drawing.Point(8, 64)
        Me.l_m_26.Name = "l_m_26"
        Me.l_m_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_26.Size = New System.Drawing.Size(69, 13)
        Me.l_m_26.TabIndex = 85
        Me.l_m_26.Text = "Coeficiente ß"
        '
        'LBeta
        '
        Me.LBeta.BackColor = System.Drawing.SystemColors.Control
        Me.LBeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBeta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBeta.Location = New System.Drawing.Point(116, 64)
        Me.LBeta.Name = "LBeta"
        Me.LBeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBeta.Size = New System.Drawing.Size(53, 17)
        Me.LBeta.TabIndex = 84
        Me.LBeta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LOKTu1
        '
        Me.LOKTu1.BackColor = System.Drawing.SystemColors.Control
        Me.LOKTu1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LOKTu1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOKTu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOKTu1.Location = New System.Drawing.Point(356, 24)
        Me.LOKTu1.Name = "LOKTu1"
        Me.LOKTu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOKTu1.Size = New System.Drawing.Size(29, 17)
        Me.LOKTu1.TabIndex = 82
        Me.LOKTu1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTu1
        '
        Me.LTu1.BackColor = System.Drawing.SystemColors.Control
        Me.LTu1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTu1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTu1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTu1.Location = New System.Drawing.Point(240, 24)
        Me.LTu1.Name = "LTu1"
        Me.LTu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTu1.Size = New System.Drawing.Size(65, 17)
        Me.LTu1.TabIndex = 81
        Me.LTu1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LTu1, "Máximo momento torsor que pueden resistir las bielas comprimidas de hormigón")
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(208, 24)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(26, 13)
        Me.l_m_10.TabIndex = 79
        Me.l_m_10.Text = "Tu1"
        Me.ToolTip1.SetToolTip(Me.l_m_10, "Máximo momento torsor que pueden resistir las bielas comprimidas de hormigón")
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(308, 24)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(32, 13)
        Me.l_m_14.TabIndex = 80
        Me.l_m_14.Text = "m·kN"
        '
        'l_m_22
        '
        Me.l_m_22.AutoSize = True
        Me.l_m_22.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_22.Location = New System.Drawing.Point(140, 124)
        Me.l_m_22.Name = "l_m_22"
        Me.l_m_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_22.Size = New System.Drawing.Size(15, 13)
        Me.l_m_22.TabIndex = 78
        Me.l_m_22.Text = "m"
        '
        'l_m_21
        '
        Me.l_m_21.AutoSize = True
        Me.l_m_21.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_21.Location = New System.Drawing.Point(8, 124)
        Me.l_m_21.Name = "l_m_21"
        Me.l_m_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_21.Size = New System.Drawing.Size(48, 13)
        Me.l_m_21.TabIndex = 77
        Me.l_m_21.Text = "ue aprox"
        '
        'LUe
        '
        Me.LUe.BackColor = System.Drawing.SystemColors.Control
        Me.LUe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUe.Location = New System.Drawing.Point(56, 124)
        Me.LUe.Name = "LUe"
        Me.LUe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUe.Size = New System.Drawing.Size(80, 17)
        Me.LUe.TabIndex = 76
        Me.LUe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFytd
        '
        Me.LFytd.BackColor = System.Drawing.SystemColors.Control
        Me.LFytd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFytd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFytd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFytd.Location = New System.Drawing.Point(56, 104)
        Me.LFytd.Name = "LFytd"
        Me.LFytd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFytd.Size = New System.Drawing.Size(80, 17)
        Me.LFytd.TabIndex = 75
        Me.LFytd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_20
        '
        Me.l_m_20.AutoSize = True
        Me.l_m_20.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_20.Location = New System.Drawing.Point(8, 104)
        Me.l_m_20.Name = "l_m_20"
        Me.l_m_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_20.Size = New System.Drawing.Size(47, 13)
        Me.l_m_20.TabIndex = 74
        Me.l_m_20.Text = "fyd calc."
        '
        'l_m_19
        '
        Me.l_m_19.AutoSize = True
        Me.l_m_19.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_19.Location = New System.Drawing.Point(136, 104)
        Me.l_m_19.Name = "l_m_19"
        Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_19.Size = New System.Drawing.Size(39, 13)
        Me.l_m_19.TabIndex = 73
        Me.l_m_19.Text = "N/mm²"
        '
        'LF1cd
        '
        Me.LF1cd.BackColor = System.Drawing.SystemColors.Control
        Me.LF1cd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LF1cd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LF1cd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LF1cd.Location = New System.Drawing.Point(56, 84)
        Me.LF1cd.Name = "LF1cd"
        Me.LF1cd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LF1cd.Size = New System.Drawing.Size(80, 17)
        Me.LF1cd.TabIndex = 72
        Me.LF1cd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_17
        '
        Me.l_m_17.AutoSize = True
        Me.l_m_17.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_17.Location = New System.Drawing.Point(8, 84)
        Me.l_m_17.Name = "l_m_17"
        Me.l_m_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_17.Size = New System.Drawing.Size(28, 13)
        Me.l_m_17.TabIndex = 71
        Me.l_m_17.Text = "f1cd"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(136, 84)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(39, 13)
        Me.l_m_7.TabIndex = 70
        Me.l_m_7.Text = "N/mm²"
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = True
        Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(140, 64)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(18, 13)
        Me.l_m_6.TabIndex = 68
        Me.l_m_6.Text = "m²"
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(8, 64)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(52, 13)
        Me.l_m_5.TabIndex = 67
        Me.l_m_5.Text = "Ae aprox."
        '
        'LAlfa
        '
        Me.LAlfa.BackColor = System.Drawing.SystemColors.Control
        Me.LAlfa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAlfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAlfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAlfa.Location = New System.Drawing.Point(56, 44)
        Me.LAlfa.Name = "LAlfa"
        Me.LAlfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAlfa.Size = New System.Drawing.Size(80, 17)
        Me.LAlfa.TabIndex = 61
        Me.LAlfa.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(8, 44)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(13, 13)
        Me.l_m_4.TabIndex = 60
        Me.l_m_4.Text = "a"
        '
        'Lhe
        '
        Me.Lhe.BackColor = System.Drawing.SystemColors.Control
        Me.Lhe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lhe.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lhe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lhe.Location = New System.Drawing.Point(56, 24)
        Me.Lhe.Name = "Lhe"
        Me.Lhe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lhe.Size = New System.Drawing.Size(80, 17)
        Me.Lhe.TabIndex = 59
        Me.Lhe.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Lhe, "Espesor eficaz de la pared de la sección de cálculo")
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(8, 24)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(19, 13)
        Me.l_m_13.TabIndex = 57
        Me.l_m_13.Text = "he"
        Me.ToolTip1.SetToolTip(Me.l_m_13, "Espesor eficaz de la pared de la sección de cálculo")
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = True
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(140, 24)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(15, 13)
        Me.l_m_16.TabIndex = 58
        Me.l_m_16.Text = "m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(22, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "'cd"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.TSB_Material, Me.TSB_Seccion, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cortante, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(528, 25)
        Me.ToolStrip1.TabIndex = 132
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Calcular.Text = "(F5) &Calcular"
        '
        'TSB_Material
        '
        Me.TSB_Material.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Material.Image = My.Resources.Resources.Material
        Me.TSB_Material.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Material.Name = "TSB_Material"
        Me.TSB_Material.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Material.Text = "Modificar materiales"
        '
        'TSB_Seccion
        '
        Me.TSB_Seccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Seccion.Image = My.Resources.Resources.Seccion_16
        Me.TSB_Seccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seccion.Name = "TSB_Seccion"
        Me.TSB_Seccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Seccion.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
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
        'TSB_Cortante
        '
        Me.TSB_Cortante.Image = My.Resources.Resources.Cortante_16
        Me.TSB_Cortante.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cortante.Name = "TSB_Cortante"
        Me.TSB_Cortante.Size = New System.Drawing.Size(70, 22)
        Me.TSB_Cortante.Text = "Cortante"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 581)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(528, 22)
        Me.StatusStrip1.TabIndex = 133
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(64, 17)
        Me.LInfo.Text = "Información"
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
        Me.TTitulo.Location = New System.Drawing.Point(51, 31)
        Me.TTitulo.MaxLength = 0
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTitulo.Size = New System.Drawing.Size(471, 20)
        Me.TTitulo.TabIndex = 135
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(10, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "Título"
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(113, 80)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(120, 21)
        Me.CoSituacion.TabIndex = 142
        Me.CoSituacion.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(17, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 141
        Me.Label29.Text = "Situación proyecto"
        '
        'FTorsion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 603)
        Me.Controls.Add(Me.TTitulo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrResultados)
        Me.Controls.Add(Me.GrEsfuerzos)
        Me.Controls.Add(Me.FrMaterial)
        Me.Controls.Add(Me.GrSeccion)
        Me.KeyPreview = True
        Me.Name = "FTorsion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Torsión en elementos lineales (EHE Art.45º)"
        Me.GrSeccion.ResumeLayout(False)
        Me.GrSeccion.PerformLayout()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.GrEsfuerzos.ResumeLayout(False)
        Me.GrEsfuerzos.PerformLayout()
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrTransversal.ResumeLayout(False)
        Me.GrTransversal.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrSeccion As System.Windows.Forms.GroupBox
    Public WithEvents l_ancho As System.Windows.Forms.Label
    Public WithEvents l_m_0 As System.Windows.Forms.Label
    Public WithEvents l_alto As System.Windows.Forms.Label
    Public WithEvents l_m_1 As System.Windows.Forms.Label
    Public WithEvents t_rec As System.Windows.Forms.TextBox
    Public WithEvents l_m_40 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ChHueca As System.Windows.Forms.CheckBox
    Public WithEvents T_ho As System.Windows.Forms.TextBox
    Public WithEvents LHUECA_0 As System.Windows.Forms.Label
    Public WithEvents LHUECA_1 As System.Windows.Forms.Label
    Public WithEvents TTeta As System.Windows.Forms.TextBox
    Public WithEvents ChEstribosInt As System.Windows.Forms.CheckBox
    Public WithEvents LHUECA_3 As System.Windows.Forms.Label
    Public WithEvents LHUECA_2 As System.Windows.Forms.Label
    Public WithEvents FrMaterial As System.Windows.Forms.GroupBox
    Public WithEvents LFyd As System.Windows.Forms.Label
    Public WithEvents LFcd As System.Windows.Forms.Label
    Public WithEvents BHormigon As System.Windows.Forms.Button
    Public WithEvents BAcero As System.Windows.Forms.Button
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents l_m_8 As System.Windows.Forms.Label
    Public WithEvents l_m_9 As System.Windows.Forms.Label
    Friend WithEvents GrEsfuerzos As System.Windows.Forms.GroupBox
    Public WithEvents t_vd As System.Windows.Forms.TextBox
    Public WithEvents t_td As System.Windows.Forms.TextBox
    Public WithEvents l_m_46 As System.Windows.Forms.Label
    Public WithEvents l_m_45 As System.Windows.Forms.Label
    Public WithEvents l_m_11 As System.Windows.Forms.Label
    Public WithEvents l_m_12 As System.Windows.Forms.Label
    Friend WithEvents GrResultados As System.Windows.Forms.GroupBox
    Public WithEvents Lhe As System.Windows.Forms.Label
    Public WithEvents l_m_13 As System.Windows.Forms.Label
    Public WithEvents l_m_16 As System.Windows.Forms.Label
    Public WithEvents LAlfa As System.Windows.Forms.Label
    Public WithEvents l_m_4 As System.Windows.Forms.Label
    Public WithEvents l_m_6 As System.Windows.Forms.Label
    Public WithEvents l_m_5 As System.Windows.Forms.Label
    Public WithEvents LAe As System.Windows.Forms.Label
    Public WithEvents LF1cd As System.Windows.Forms.Label
    Public WithEvents l_m_17 As System.Windows.Forms.Label
    Public WithEvents l_m_7 As System.Windows.Forms.Label
    Public WithEvents LFytd As System.Windows.Forms.Label
    Public WithEvents l_m_20 As System.Windows.Forms.Label
    Public WithEvents l_m_19 As System.Windows.Forms.Label
    Public WithEvents l_m_22 As System.Windows.Forms.Label
    Public WithEvents l_m_21 As System.Windows.Forms.Label
    Public WithEvents LUe As System.Windows.Forms.Label
    Public WithEvents LOKTu1 As System.Windows.Forms.Label
    Public WithEvents LTu1 As System.Windows.Forms.Label
    Public WithEvents l_m_10 As System.Windows.Forms.Label
    Public WithEvents l_m_14 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents T_Vu1 As System.Windows.Forms.TextBox
    Public WithEvents l_m_27 As System.Windows.Forms.Label
    Public WithEvents l_m_25 As System.Windows.Forms.Label
    Public WithEvents l_m_18 As System.Windows.Forms.Label
    Public WithEvents l_m_15 As System.Windows.Forms.Label
    Public WithEvents LOKCortante As System.Windows.Forms.Label
    Public WithEvents LCompCortante As System.Windows.Forms.Label
    Public WithEvents l_m_31 As System.Windows.Forms.Label
    Public WithEvents l_m_26 As System.Windows.Forms.Label
    Public WithEvents LBeta As System.Windows.Forms.Label
    Friend WithEvents GrTransversal As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents l_l_3 As System.Windows.Forms.Label
    Public WithEvents l_l_2 As System.Windows.Forms.Label
    Public WithEvents l_m_39 As System.Windows.Forms.Label
    Public WithEvents l_m_38 As System.Windows.Forms.Label
    Public WithEvents P_Ats As System.Windows.Forms.Label
    Public WithEvents l_l_1 As System.Windows.Forms.Label
    Public WithEvents l_longi_1 As System.Windows.Forms.Label
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents l_longi_0 As System.Windows.Forms.Label
    Public WithEvents l_m_32 As System.Windows.Forms.Label
    Public WithEvents l_m_29 As System.Windows.Forms.Label
    Public WithEvents P_Asu As System.Windows.Forms.Label
    Public WithEvents l_l_5 As System.Windows.Forms.Label
    Public WithEvents l_longi_2 As System.Windows.Forms.Label
    Public WithEvents l_l_4 As System.Windows.Forms.Label
    Public WithEvents l_m_24 As System.Windows.Forms.Label
    Public WithEvents l_m_23 As System.Windows.Forms.Label
    Public WithEvents P_As As System.Windows.Forms.Label
    Public WithEvents CoDiametroAt As System.Windows.Forms.ComboBox
    Public WithEvents CoDiametroAsu As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Material As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cortante As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents TTitulo As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents TNd As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LK As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LSigmaPrimaCd As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LCercos As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TSB_Seccion As System.Windows.Forms.ToolStripButton
    Public WithEvents L_A As System.Windows.Forms.Label
    Public WithEvents L_U As System.Windows.Forms.Label
    Public WithEvents L_B As System.Windows.Forms.Label
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents CoDiametroAs As System.Windows.Forms.ComboBox
End Class
