<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInerciaFisurada
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Armado = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrSeccion = New System.Windows.Forms.GroupBox()
        Me.PictSeccion = New System.Windows.Forms.PictureBox()
        Me.LAreaBruta = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LInerciaBruta = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LProfGSeccionBruta = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.C_Compuesta = New System.Windows.Forms.CheckBox()
        Me.GrTipoCargas = New System.Windows.Forms.GroupBox()
        Me._o_cargas_1 = New System.Windows.Forms.RadioButton()
        Me._o_cargas_0 = New System.Windows.Forms.RadioButton()
        Me.GrFluencia = New System.Windows.Forms.GroupBox()
        Me.BFluencia = New System.Windows.Forms.Button()
        Me.t_fl = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.F_Compuesta = New System.Windows.Forms.GroupBox()
        Me.t_n = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GrFlechas = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._p_inercia_3 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.t_ma = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LInerciaEquivalente = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LInerciaFisurada = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.T_X = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.P_MFis = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GrMateriales = New System.Windows.Forms.GroupBox()
        Me.P_m = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.P_Ej = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.P_fcf = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.P_Fcmj = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.P_Fcm = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.P_fckj = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.t_dias = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.P_Fck = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ChEsHormigonArmado = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GrSeccion.SuspendLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipoCargas.SuspendLayout()
        Me.GrFluencia.SuspendLayout()
        Me.F_Compuesta.SuspendLayout()
        Me.GrFlechas.SuspendLayout()
        Me.GrMateriales.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator1, Me.TSB_Seccion, Me.TSB_Armado, Me.TSB_Material, Me.ToolStripSeparator3, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(644, 25)
        Me.ToolStrip1.TabIndex = 133
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(93, 22)
        Me.TSB_Calcular.Text = "(F5) &Calcular"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Seccion
        '
        Me.TSB_Seccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Seccion.Image = My.Resources.Resources.Seccion_16
        Me.TSB_Seccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seccion.Name = "TSB_Seccion"
        Me.TSB_Seccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Seccion.Text = "Modificar sección"
        '
        'TSB_Armado
        '
        Me.TSB_Armado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Armado.Image = My.Resources.Resources.Armadura
        Me.TSB_Armado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Armado.Name = "TSB_Armado"
        Me.TSB_Armado.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Armado.Text = "Armado"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "&Imprimir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'GrSeccion
        '
        Me.GrSeccion.Controls.Add(Me.PictSeccion)
        Me.GrSeccion.Controls.Add(Me.LAreaBruta)
        Me.GrSeccion.Controls.Add(Me.Label36)
        Me.GrSeccion.Controls.Add(Me.Label38)
        Me.GrSeccion.Controls.Add(Me.Label35)
        Me.GrSeccion.Controls.Add(Me.LInerciaBruta)
        Me.GrSeccion.Controls.Add(Me.Label4)
        Me.GrSeccion.Controls.Add(Me.Label5)
        Me.GrSeccion.Controls.Add(Me.Label7)
        Me.GrSeccion.Controls.Add(Me.LProfGSeccionBruta)
        Me.GrSeccion.Controls.Add(Me.Label6)
        Me.GrSeccion.Location = New System.Drawing.Point(12, 37)
        Me.GrSeccion.Name = "GrSeccion"
        Me.GrSeccion.Size = New System.Drawing.Size(283, 219)
        Me.GrSeccion.TabIndex = 151
        Me.GrSeccion.TabStop = False
        Me.GrSeccion.Text = "Sección"
        '
        'PictSeccion
        '
        Me.PictSeccion.BackColor = System.Drawing.SystemColors.HighlightText
        Me.PictSeccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictSeccion.Location = New System.Drawing.Point(8, 82)
        Me.PictSeccion.Name = "PictSeccion"
        Me.PictSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictSeccion.Size = New System.Drawing.Size(269, 130)
        Me.PictSeccion.TabIndex = 108
        Me.PictSeccion.TabStop = False
        '
        'LAreaBruta
        '
        Me.LAreaBruta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAreaBruta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAreaBruta.Location = New System.Drawing.Point(109, 16)
        Me.LAreaBruta.Name = "LAreaBruta"
        Me.LAreaBruta.Size = New System.Drawing.Size(140, 20)
        Me.LAreaBruta.TabIndex = 91
        Me.LAreaBruta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(6, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 13)
        Me.Label36.TabIndex = 92
        Me.Label36.Text = "Area bruta"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(265, 34)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(9, 9)
        Me.Label38.TabIndex = 113
        Me.Label38.Text = "4"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(253, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 13)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "m²"
        '
        'LInerciaBruta
        '
        Me.LInerciaBruta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInerciaBruta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInerciaBruta.Location = New System.Drawing.Point(109, 38)
        Me.LInerciaBruta.Name = "LInerciaBruta"
        Me.LInerciaBruta.Size = New System.Drawing.Size(140, 20)
        Me.LInerciaBruta.TabIndex = 80
        Me.LInerciaBruta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Inercia bruta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(253, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "m"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Prof. g"
        '
        'LProfGSeccionBruta
        '
        Me.LProfGSeccionBruta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LProfGSeccionBruta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProfGSeccionBruta.Location = New System.Drawing.Point(109, 59)
        Me.LProfGSeccionBruta.Name = "LProfGSeccionBruta"
        Me.LProfGSeccionBruta.Size = New System.Drawing.Size(140, 20)
        Me.LProfGSeccionBruta.TabIndex = 81
        Me.LProfGSeccionBruta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(253, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "m"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(281, 304)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(9, 9)
        Me.Label39.TabIndex = 150
        Me.Label39.Text = "4"
        '
        'C_Compuesta
        '
        Me.C_Compuesta.AutoSize = True
        Me.C_Compuesta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.C_Compuesta.Location = New System.Drawing.Point(364, 223)
        Me.C_Compuesta.Name = "C_Compuesta"
        Me.C_Compuesta.Size = New System.Drawing.Size(111, 17)
        Me.C_Compuesta.TabIndex = 146
        Me.C_Compuesta.Text = "Flexión compuesta"
        Me.C_Compuesta.Visible = False
        '
        'GrTipoCargas
        '
        Me.GrTipoCargas.Controls.Add(Me._o_cargas_1)
        Me.GrTipoCargas.Controls.Add(Me._o_cargas_0)
        Me.GrTipoCargas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrTipoCargas.Location = New System.Drawing.Point(345, 324)
        Me.GrTipoCargas.Name = "GrTipoCargas"
        Me.GrTipoCargas.Size = New System.Drawing.Size(140, 60)
        Me.GrTipoCargas.TabIndex = 149
        Me.GrTipoCargas.TabStop = False
        Me.GrTipoCargas.Visible = False
        '
        '_o_cargas_1
        '
        Me._o_cargas_1.AutoSize = True
        Me._o_cargas_1.Checked = True
        Me._o_cargas_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._o_cargas_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_cargas_1.Location = New System.Drawing.Point(4, 36)
        Me._o_cargas_1.Name = "_o_cargas_1"
        Me._o_cargas_1.Size = New System.Drawing.Size(102, 17)
        Me._o_cargas_1.TabIndex = 1
        Me._o_cargas_1.TabStop = True
        Me._o_cargas_1.Text = "Cargas variables"
        '
        '_o_cargas_0
        '
        Me._o_cargas_0.AutoSize = True
        Me._o_cargas_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._o_cargas_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_cargas_0.Location = New System.Drawing.Point(4, 12)
        Me._o_cargas_0.Name = "_o_cargas_0"
        Me._o_cargas_0.Size = New System.Drawing.Size(121, 17)
        Me._o_cargas_0.TabIndex = 0
        Me._o_cargas_0.Text = "Cargas permanentes"
        '
        'GrFluencia
        '
        Me.GrFluencia.Controls.Add(Me.BFluencia)
        Me.GrFluencia.Controls.Add(Me.t_fl)
        Me.GrFluencia.Controls.Add(Me.Label37)
        Me.GrFluencia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFluencia.Location = New System.Drawing.Point(346, 264)
        Me.GrFluencia.Name = "GrFluencia"
        Me.GrFluencia.Size = New System.Drawing.Size(140, 52)
        Me.GrFluencia.TabIndex = 148
        Me.GrFluencia.TabStop = False
        Me.GrFluencia.Text = "Fluencia"
        Me.GrFluencia.Visible = False
        '
        'BFluencia
        '
        Me.BFluencia.BackColor = System.Drawing.SystemColors.Control
        Me.BFluencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFluencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFluencia.Location = New System.Drawing.Point(97, 20)
        Me.BFluencia.Name = "BFluencia"
        Me.BFluencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFluencia.Size = New System.Drawing.Size(32, 21)
        Me.BFluencia.TabIndex = 60
        Me.BFluencia.Text = "..."
        Me.BFluencia.UseVisualStyleBackColor = False
        '
        't_fl
        '
        Me.t_fl.AcceptsReturn = True
        Me.t_fl.BackColor = System.Drawing.Color.White
        Me.t_fl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_fl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_fl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_fl.Location = New System.Drawing.Point(32, 20)
        Me.t_fl.MaxLength = 0
        Me.t_fl.Name = "t_fl"
        Me.t_fl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_fl.Size = New System.Drawing.Size(64, 20)
        Me.t_fl.TabIndex = 34
        Me.t_fl.Text = "2"
        Me.t_fl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(8, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(18, 13)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "j ="
        '
        'F_Compuesta
        '
        Me.F_Compuesta.Controls.Add(Me.t_n)
        Me.F_Compuesta.Controls.Add(Me.Label33)
        Me.F_Compuesta.Controls.Add(Me.Label34)
        Me.F_Compuesta.Location = New System.Drawing.Point(488, 208)
        Me.F_Compuesta.Name = "F_Compuesta"
        Me.F_Compuesta.Size = New System.Drawing.Size(144, 42)
        Me.F_Compuesta.TabIndex = 147
        Me.F_Compuesta.TabStop = False
        Me.F_Compuesta.Visible = False
        '
        't_n
        '
        Me.t_n.AcceptsReturn = True
        Me.t_n.BackColor = System.Drawing.Color.White
        Me.t_n.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_n.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_n.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_n.Location = New System.Drawing.Point(60, 15)
        Me.t_n.MaxLength = 0
        Me.t_n.Name = "t_n"
        Me.t_n.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_n.Size = New System.Drawing.Size(52, 20)
        Me.t_n.TabIndex = 96
        Me.t_n.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(114, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 13)
        Me.Label33.TabIndex = 95
        Me.Label33.Text = "kN"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(10, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 94
        Me.Label34.Text = "Ncompr."
        '
        'GrFlechas
        '
        Me.GrFlechas.Controls.Add(Me.Label41)
        Me.GrFlechas.Controls.Add(Me.Label40)
        Me.GrFlechas.Controls.Add(Me.Label1)
        Me.GrFlechas.Controls.Add(Me._p_inercia_3)
        Me.GrFlechas.Controls.Add(Me.Label28)
        Me.GrFlechas.Controls.Add(Me.Label30)
        Me.GrFlechas.Controls.Add(Me.t_ma)
        Me.GrFlechas.Controls.Add(Me.Label31)
        Me.GrFlechas.Controls.Add(Me.LInerciaEquivalente)
        Me.GrFlechas.Controls.Add(Me.Label32)
        Me.GrFlechas.Controls.Add(Me.P_MFis)
        Me.GrFlechas.Controls.Add(Me.Label24)
        Me.GrFlechas.Controls.Add(Me.Label18)
        Me.GrFlechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFlechas.Location = New System.Drawing.Point(17, 336)
        Me.GrFlechas.Name = "GrFlechas"
        Me.GrFlechas.Size = New System.Drawing.Size(316, 137)
        Me.GrFlechas.TabIndex = 145
        Me.GrFlechas.TabStop = False
        Me.GrFlechas.Text = "Cálculo de flechas instantáneas  EHE Art.50.2.2.2"
        Me.GrFlechas.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(278, 89)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(9, 9)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "4"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(2, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "I bruta / I equiv."
        '
        '_p_inercia_3
        '
        Me._p_inercia_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._p_inercia_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_inercia_3.Location = New System.Drawing.Point(118, 113)
        Me._p_inercia_3.Name = "_p_inercia_3"
        Me._p_inercia_3.Size = New System.Drawing.Size(144, 20)
        Me._p_inercia_3.TabIndex = 91
        Me._p_inercia_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(268, 94)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 90
        Me.Label28.Text = "m"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(2, 89)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 13)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "Inercia equivalente"
        '
        't_ma
        '
        Me.t_ma.AcceptsReturn = True
        Me.t_ma.BackColor = System.Drawing.Color.White
        Me.t_ma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_ma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ma.Location = New System.Drawing.Point(218, 65)
        Me.t_ma.MaxLength = 0
        Me.t_ma.Name = "t_ma"
        Me.t_ma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ma.Size = New System.Drawing.Size(45, 20)
        Me.t_ma.TabIndex = 88
        Me.t_ma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(266, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 13)
        Me.Label31.TabIndex = 87
        Me.Label31.Text = "m·kN"
        '
        'LInerciaEquivalente
        '
        Me.LInerciaEquivalente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInerciaEquivalente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInerciaEquivalente.Location = New System.Drawing.Point(118, 89)
        Me.LInerciaEquivalente.Name = "LInerciaEquivalente"
        Me.LInerciaEquivalente.Size = New System.Drawing.Size(144, 20)
        Me.LInerciaEquivalente.TabIndex = 86
        Me.LInerciaEquivalente.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(2, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(211, 13)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "Momento actuante en la sección estudiada"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(269, 304)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 13)
        Me.Label26.TabIndex = 144
        Me.Label26.Text = "m"
        '
        'LInerciaFisurada
        '
        Me.LInerciaFisurada.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInerciaFisurada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInerciaFisurada.Location = New System.Drawing.Point(121, 304)
        Me.LInerciaFisurada.Name = "LInerciaFisurada"
        Me.LInerciaFisurada.Size = New System.Drawing.Size(142, 20)
        Me.LInerciaFisurada.TabIndex = 143
        Me.LInerciaFisurada.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(17, 304)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 142
        Me.Label29.Text = "Inercia fisurada"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(269, 280)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 13)
        Me.Label25.TabIndex = 141
        Me.Label25.Text = "cm"
        '
        'T_X
        '
        Me.T_X.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.T_X.ForeColor = System.Drawing.SystemColors.ControlText
        Me.T_X.Location = New System.Drawing.Point(121, 280)
        Me.T_X.Name = "T_X"
        Me.T_X.Size = New System.Drawing.Size(142, 20)
        Me.T_X.TabIndex = 140
        Me.T_X.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(17, 280)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 139
        Me.Label27.Text = "Prof. F.Neutra"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(17, 264)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(261, 13)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "Momento estático superior = Momento estático inferior"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(269, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 137
        Me.Label18.Text = "m·kN"
        '
        'P_MFis
        '
        Me.P_MFis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_MFis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_MFis.Location = New System.Drawing.Point(118, 39)
        Me.P_MFis.Name = "P_MFis"
        Me.P_MFis.Size = New System.Drawing.Size(145, 20)
        Me.P_MFis.TabIndex = 136
        Me.P_MFis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(2, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 13)
        Me.Label24.TabIndex = 135
        Me.Label24.Text = "Mfis"
        '
        'GrMateriales
        '
        Me.GrMateriales.Controls.Add(Me.P_m)
        Me.GrMateriales.Controls.Add(Me.Label21)
        Me.GrMateriales.Controls.Add(Me.Label2)
        Me.GrMateriales.Controls.Add(Me.Label20)
        Me.GrMateriales.Controls.Add(Me.P_Ej)
        Me.GrMateriales.Controls.Add(Me.Label22)
        Me.GrMateriales.Controls.Add(Me.Label14)
        Me.GrMateriales.Controls.Add(Me.P_fcf)
        Me.GrMateriales.Controls.Add(Me.Label19)
        Me.GrMateriales.Controls.Add(Me.Label3)
        Me.GrMateriales.Controls.Add(Me.P_Fcmj)
        Me.GrMateriales.Controls.Add(Me.Label17)
        Me.GrMateriales.Controls.Add(Me.Label16)
        Me.GrMateriales.Controls.Add(Me.Label12)
        Me.GrMateriales.Controls.Add(Me.P_Fcm)
        Me.GrMateriales.Controls.Add(Me.Label15)
        Me.GrMateriales.Controls.Add(Me.Label13)
        Me.GrMateriales.Controls.Add(Me.P_fckj)
        Me.GrMateriales.Controls.Add(Me.Label11)
        Me.GrMateriales.Controls.Add(Me.t_dias)
        Me.GrMateriales.Controls.Add(Me.Label10)
        Me.GrMateriales.Controls.Add(Me.Label9)
        Me.GrMateriales.Controls.Add(Me.Label8)
        Me.GrMateriales.Controls.Add(Me.P_Fck)
        Me.GrMateriales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMateriales.Location = New System.Drawing.Point(304, 59)
        Me.GrMateriales.Name = "GrMateriales"
        Me.GrMateriales.Size = New System.Drawing.Size(328, 148)
        Me.GrMateriales.TabIndex = 134
        Me.GrMateriales.TabStop = False
        Me.GrMateriales.Text = "Materiales"
        Me.GrMateriales.Visible = False
        '
        'P_m
        '
        Me.P_m.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_m.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_m.Location = New System.Drawing.Point(200, 120)
        Me.P_m.Name = "P_m"
        Me.P_m.Size = New System.Drawing.Size(60, 20)
        Me.P_m.TabIndex = 87
        Me.P_m.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(148, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 13)
        Me.Label21.TabIndex = 86
        Me.Label21.Text = "m=Es/Ej"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(148, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Art. 50.2.2.2."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(100, 120)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 13)
        Me.Label20.TabIndex = 84
        Me.Label20.Text = "N/mm²"
        '
        'P_Ej
        '
        Me.P_Ej.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ej.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Ej.Location = New System.Drawing.Point(44, 120)
        Me.P_Ej.Name = "P_Ej"
        Me.P_Ej.Size = New System.Drawing.Size(52, 20)
        Me.P_Ej.TabIndex = 83
        Me.P_Ej.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 13)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "Ej"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(100, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "N/mm²"
        '
        'P_fcf
        '
        Me.P_fcf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_fcf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_fcf.Location = New System.Drawing.Point(44, 100)
        Me.P_fcf.Name = "P_fcf"
        Me.P_fcf.Size = New System.Drawing.Size(52, 20)
        Me.P_fcf.TabIndex = 80
        Me.P_fcf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "fct,fl"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(100, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "N/mm²"
        '
        'P_Fcmj
        '
        Me.P_Fcmj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fcmj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Fcmj.Location = New System.Drawing.Point(44, 80)
        Me.P_Fcmj.Name = "P_Fcmj"
        Me.P_Fcmj.Size = New System.Drawing.Size(52, 20)
        Me.P_Fcmj.TabIndex = 77
        Me.P_Fcmj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "fcm,j"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(148, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Art. 39.6."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(100, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "N/mm²"
        '
        'P_Fcm
        '
        Me.P_Fcm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fcm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Fcm.Location = New System.Drawing.Point(44, 60)
        Me.P_Fcm.Name = "P_Fcm"
        Me.P_Fcm.Size = New System.Drawing.Size(52, 20)
        Me.P_Fcm.TabIndex = 73
        Me.P_Fcm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "fcm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(100, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "N/mm²"
        '
        'P_fckj
        '
        Me.P_fckj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_fckj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_fckj.Location = New System.Drawing.Point(44, 40)
        Me.P_fckj.Name = "P_fckj"
        Me.P_fckj.Size = New System.Drawing.Size(52, 20)
        Me.P_fckj.TabIndex = 70
        Me.P_fckj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(188, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(124, 13)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "días desde construcción"
        '
        't_dias
        '
        Me.t_dias.AcceptsReturn = True
        Me.t_dias.BackColor = System.Drawing.Color.White
        Me.t_dias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_dias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_dias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_dias.Location = New System.Drawing.Point(148, 20)
        Me.t_dias.MaxLength = 0
        Me.t_dias.Name = "t_dias"
        Me.t_dias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_dias.Size = New System.Drawing.Size(37, 20)
        Me.t_dias.TabIndex = 68
        Me.t_dias.Text = "28"
        Me.t_dias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(100, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "N/mm²"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "fck,j"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 13)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "fck"
        '
        'P_Fck
        '
        Me.P_Fck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_Fck.Location = New System.Drawing.Point(44, 20)
        Me.P_Fck.Name = "P_Fck"
        Me.P_Fck.Size = New System.Drawing.Size(52, 20)
        Me.P_Fck.TabIndex = 66
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(3, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(301, 13)
        Me.Label41.TabIndex = 139
        Me.Label41.Text = "**** SOLO PARA SECCIONES DE HORMIGON ARMADO ****"
        '
        'ChEsHormigonArmado
        '
        Me.ChEsHormigonArmado.AutoSize = True
        Me.ChEsHormigonArmado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChEsHormigonArmado.Location = New System.Drawing.Point(307, 37)
        Me.ChEsHormigonArmado.Name = "ChEsHormigonArmado"
        Me.ChEsHormigonArmado.Size = New System.Drawing.Size(244, 17)
        Me.ChEsHormigonArmado.TabIndex = 152
        Me.ChEsHormigonArmado.Text = "ES UNA SECCION DE HORMIGON ARMADO"
        '
        'FInerciaFisurada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 484)
        Me.Controls.Add(Me.ChEsHormigonArmado)
        Me.Controls.Add(Me.GrSeccion)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.C_Compuesta)
        Me.Controls.Add(Me.GrTipoCargas)
        Me.Controls.Add(Me.GrFluencia)
        Me.Controls.Add(Me.F_Compuesta)
        Me.Controls.Add(Me.GrFlechas)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.LInerciaFisurada)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.T_X)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.GrMateriales)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FInerciaFisurada"
        Me.Text = "Inercia fisurada"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrSeccion.ResumeLayout(False)
        Me.GrSeccion.PerformLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipoCargas.ResumeLayout(False)
        Me.GrTipoCargas.PerformLayout()
        Me.GrFluencia.ResumeLayout(False)
        Me.GrFluencia.PerformLayout()
        Me.F_Compuesta.ResumeLayout(False)
        Me.F_Compuesta.PerformLayout()
        Me.GrFlechas.ResumeLayout(False)
        Me.GrFlechas.PerformLayout()
        Me.GrMateriales.ResumeLayout(False)
        Me.GrMateriales.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Calcular As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Seccion As ToolStripButton
    Friend WithEvents TSB_Armado As ToolStripButton
    Friend WithEvents TSB_Material As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents GrSeccion As GroupBox
    Public WithEvents PictSeccion As PictureBox
    Friend WithEvents LAreaBruta As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents LInerciaBruta As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LProfGSeccionBruta As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents C_Compuesta As CheckBox
    Friend WithEvents GrTipoCargas As GroupBox
    Friend WithEvents _o_cargas_1 As RadioButton
    Friend WithEvents _o_cargas_0 As RadioButton
    Friend WithEvents GrFluencia As GroupBox
    Public WithEvents BFluencia As Button
    Public WithEvents t_fl As TextBox
    Public WithEvents Label37 As Label
    Friend WithEvents F_Compuesta As GroupBox
    Public WithEvents t_n As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents GrFlechas As GroupBox
    Friend WithEvents Label40 As Label
    Public WithEvents Label1 As Label
    Friend WithEvents _p_inercia_3 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label30 As Label
    Public WithEvents t_ma As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents LInerciaEquivalente As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents LInerciaFisurada As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents T_X As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents P_MFis As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents GrMateriales As GroupBox
    Friend WithEvents P_m As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents P_Ej As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents P_fcf As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents P_Fcmj As Label
    Friend WithEvents Label17 As Label
    Public WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents P_Fcm As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents P_fckj As Label
    Friend WithEvents Label11 As Label
    Public WithEvents t_dias As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents P_Fck As Button
    Friend WithEvents Label41 As Label
    Friend WithEvents ChEsHormigonArmado As CheckBox
End Class
