<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FImprimirGraficos
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FImpresora = New System.Windows.Forms.GroupBox()
        Me.BImpresora = New System.Windows.Forms.Button()
        Me._OOrient_1 = New System.Windows.Forms.RadioButton()
        Me._OOrient_0 = New System.Windows.Forms.RadioButton()
        Me._l_l_3 = New System.Windows.Forms.Label()
        Me._l_l_2 = New System.Windows.Forms.Label()
        Me.LAlto = New System.Windows.Forms.Label()
        Me.LAncho = New System.Windows.Forms.Label()
        Me._l_l_1 = New System.Windows.Forms.Label()
        Me._l_l_0 = New System.Windows.Forms.Label()
        Me._f_ff_0 = New System.Windows.Forms.GroupBox()
        Me.ChEmpresa = New System.Windows.Forms.CheckBox()
        Me.ChFecha = New System.Windows.Forms.CheckBox()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.TTexto = New System.Windows.Forms.TextBox()
        Me.BDibujo = New System.Windows.Forms.Button()
        Me._lp_base_3 = New System.Windows.Forms.GroupBox()
        Me.TGrosorBarras = New System.Windows.Forms.TextBox()
        Me.ChBorde = New System.Windows.Forms.CheckBox()
        Me.p_dia = New System.Windows.Forms.GroupBox()
        Me.f_dia = New System.Windows.Forms.GroupBox()
        Me.t_una_b = New System.Windows.Forms.TextBox()
        Me._lp_base_0 = New System.Windows.Forms.GroupBox()
        Me.t_gr_d = New System.Windows.Forms.TextBox()
        Me._o_b_s_2 = New System.Windows.Forms.RadioButton()
        Me._o_b_s_1 = New System.Windows.Forms.RadioButton()
        Me._o_b_s_0 = New System.Windows.Forms.RadioButton()
        Me._ch_6 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BCentrar = New System.Windows.Forms.Button()
        Me.TZ = New System.Windows.Forms.NumericUpDown()
        Me.TX = New System.Windows.Forms.NumericUpDown()
        Me.TEscala = New System.Windows.Forms.NumericUpDown()
        Me._pP_2 = New System.Windows.Forms.Label()
        Me._pP_1 = New System.Windows.Forms.Label()
        Me._pP_0 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.t_size = New System.Windows.Forms.TextBox()
        Me.c_tipos = New System.Windows.Forms.ComboBox()
        Me._pP_4 = New System.Windows.Forms.Label()
        Me._pP_3 = New System.Windows.Forms.Label()
        Me._f_ff_1 = New System.Windows.Forms.GroupBox()
        Me.o_color = New System.Windows.Forms.RadioButton()
        Me.o_bn = New System.Windows.Forms.RadioButton()
        Me.P_I = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_ZoomTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Dxf = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TGrosorBarrasSel = New System.Windows.Forms.TextBox()
        Me.FImpresora.SuspendLayout()
        Me._f_ff_0.SuspendLayout()
        Me._lp_base_3.SuspendLayout()
        Me.p_dia.SuspendLayout()
        Me.f_dia.SuspendLayout()
        Me._lp_base_0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEscala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me._f_ff_1.SuspendLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FImpresora
        '
        Me.FImpresora.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FImpresora.BackColor = System.Drawing.SystemColors.Control
        Me.FImpresora.Controls.Add(Me.BImpresora)
        Me.FImpresora.Controls.Add(Me._OOrient_1)
        Me.FImpresora.Controls.Add(Me._OOrient_0)
        Me.FImpresora.Controls.Add(Me._l_l_3)
        Me.FImpresora.Controls.Add(Me._l_l_2)
        Me.FImpresora.Controls.Add(Me.LAlto)
        Me.FImpresora.Controls.Add(Me.LAncho)
        Me.FImpresora.Controls.Add(Me._l_l_1)
        Me.FImpresora.Controls.Add(Me._l_l_0)
        Me.FImpresora.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FImpresora.Location = New System.Drawing.Point(458, 491)
        Me.FImpresora.Name = "FImpresora"
        Me.FImpresora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FImpresora.Size = New System.Drawing.Size(238, 89)
        Me.FImpresora.TabIndex = 5
        Me.FImpresora.TabStop = False
        Me.FImpresora.Tag = "Printer"
        Me.FImpresora.Text = "Impresora"
        '
        'BImpresora
        '
        Me.BImpresora.BackColor = System.Drawing.SystemColors.Control
        Me.BImpresora.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImpresora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImpresora.Image = My.Resources.Resources.Impresora_16
        Me.BImpresora.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BImpresora.Location = New System.Drawing.Point(6, 19)
        Me.BImpresora.Name = "BImpresora"
        Me.BImpresora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImpresora.Size = New System.Drawing.Size(227, 27)
        Me.BImpresora.TabIndex = 0
        Me.BImpresora.Text = "Impresora"
        Me.BImpresora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BImpresora.UseVisualStyleBackColor = False
        '
        '_OOrient_1
        '
        Me._OOrient_1.AutoSize = True
        Me._OOrient_1.BackColor = System.Drawing.SystemColors.Control
        Me._OOrient_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OOrient_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OOrient_1.Location = New System.Drawing.Point(12, 68)
        Me._OOrient_1.Name = "_OOrient_1"
        Me._OOrient_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OOrient_1.Size = New System.Drawing.Size(69, 17)
        Me._OOrient_1.TabIndex = 2
        Me._OOrient_1.TabStop = True
        Me._OOrient_1.Tag = "Landscape"
        Me._OOrient_1.Text = "Apaisado"
        Me._OOrient_1.UseVisualStyleBackColor = False
        '
        '_OOrient_0
        '
        Me._OOrient_0.AutoSize = True
        Me._OOrient_0.BackColor = System.Drawing.SystemColors.Control
        Me._OOrient_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OOrient_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OOrient_0.Location = New System.Drawing.Point(12, 52)
        Me._OOrient_0.Name = "_OOrient_0"
        Me._OOrient_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OOrient_0.Size = New System.Drawing.Size(79, 17)
        Me._OOrient_0.TabIndex = 1
        Me._OOrient_0.TabStop = True
        Me._OOrient_0.Tag = "Portrait"
        Me._OOrient_0.Text = "Prolongado"
        Me._OOrient_0.UseVisualStyleBackColor = False
        '
        '_l_l_3
        '
        Me._l_l_3.AutoSize = True
        Me._l_l_3.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_3.Location = New System.Drawing.Point(204, 68)
        Me._l_l_3.Name = "_l_l_3"
        Me._l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_3.Size = New System.Drawing.Size(23, 13)
        Me._l_l_3.TabIndex = 8
        Me._l_l_3.Text = "mm"
        '
        '_l_l_2
        '
        Me._l_l_2.AutoSize = True
        Me._l_l_2.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_2.Location = New System.Drawing.Point(204, 52)
        Me._l_l_2.Name = "_l_l_2"
        Me._l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_2.Size = New System.Drawing.Size(23, 13)
        Me._l_l_2.TabIndex = 5
        Me._l_l_2.Text = "mm"
        '
        'LAlto
        '
        Me.LAlto.BackColor = System.Drawing.SystemColors.Control
        Me.LAlto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAlto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAlto.Location = New System.Drawing.Point(148, 68)
        Me.LAlto.Name = "LAlto"
        Me.LAlto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAlto.Size = New System.Drawing.Size(53, 17)
        Me.LAlto.TabIndex = 7
        Me.LAlto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LAncho
        '
        Me.LAncho.BackColor = System.Drawing.SystemColors.Control
        Me.LAncho.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAncho.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAncho.Location = New System.Drawing.Point(148, 52)
        Me.LAncho.Name = "LAncho"
        Me.LAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAncho.Size = New System.Drawing.Size(53, 17)
        Me.LAncho.TabIndex = 4
        Me.LAncho.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_l_l_1
        '
        Me._l_l_1.AutoSize = True
        Me._l_l_1.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_1.Location = New System.Drawing.Point(112, 68)
        Me._l_l_1.Name = "_l_l_1"
        Me._l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_1.Size = New System.Drawing.Size(25, 13)
        Me._l_l_1.TabIndex = 6
        Me._l_l_1.Tag = "Height"
        Me._l_l_1.Text = "Alto"
        '
        '_l_l_0
        '
        Me._l_l_0.AutoSize = True
        Me._l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_0.Location = New System.Drawing.Point(112, 52)
        Me._l_l_0.Name = "_l_l_0"
        Me._l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_0.Size = New System.Drawing.Size(38, 13)
        Me._l_l_0.TabIndex = 3
        Me._l_l_0.Tag = "Width"
        Me._l_l_0.Text = "Ancho"
        '
        '_f_ff_0
        '
        Me._f_ff_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._f_ff_0.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_0.Controls.Add(Me.ChEmpresa)
        Me._f_ff_0.Controls.Add(Me.ChFecha)
        Me._f_ff_0.Controls.Add(Me.TTitulo)
        Me._f_ff_0.Controls.Add(Me.TTexto)
        Me._f_ff_0.Controls.Add(Me.BDibujo)
        Me._f_ff_0.Controls.Add(Me._lp_base_3)
        Me._f_ff_0.Controls.Add(Me.ChBorde)
        Me._f_ff_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._f_ff_0.Location = New System.Drawing.Point(459, 222)
        Me._f_ff_0.Name = "_f_ff_0"
        Me._f_ff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_0.Size = New System.Drawing.Size(237, 171)
        Me._f_ff_0.TabIndex = 3
        Me._f_ff_0.TabStop = False
        '
        'ChEmpresa
        '
        Me.ChEmpresa.AutoSize = True
        Me.ChEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.ChEmpresa.Checked = True
        Me.ChEmpresa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChEmpresa.Location = New System.Drawing.Point(78, 12)
        Me.ChEmpresa.Name = "ChEmpresa"
        Me.ChEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChEmpresa.Size = New System.Drawing.Size(67, 17)
        Me.ChEmpresa.TabIndex = 1
        Me.ChEmpresa.Tag = "Heading"
        Me.ChEmpresa.Text = "Empresa"
        Me.ChEmpresa.UseVisualStyleBackColor = False
        '
        'ChFecha
        '
        Me.ChFecha.AutoSize = True
        Me.ChFecha.BackColor = System.Drawing.SystemColors.Control
        Me.ChFecha.Checked = True
        Me.ChFecha.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFecha.Location = New System.Drawing.Point(156, 12)
        Me.ChFecha.Name = "ChFecha"
        Me.ChFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChFecha.Size = New System.Drawing.Size(56, 17)
        Me.ChFecha.TabIndex = 2
        Me.ChFecha.Tag = "Heading"
        Me.ChFecha.Text = "Fecha"
        Me.ChFecha.UseVisualStyleBackColor = False
        '
        'TTitulo
        '
        Me.TTitulo.AcceptsReturn = True
        Me.TTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTitulo.BackColor = System.Drawing.Color.White
        Me.TTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTitulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTitulo.Location = New System.Drawing.Point(5, 33)
        Me.TTitulo.MaxLength = 0
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTitulo.Size = New System.Drawing.Size(225, 20)
        Me.TTitulo.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TTitulo, "Título")
        '
        'TTexto
        '
        Me.TTexto.AcceptsReturn = True
        Me.TTexto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTexto.BackColor = System.Drawing.Color.White
        Me.TTexto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTexto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTexto.Location = New System.Drawing.Point(5, 54)
        Me.TTexto.MaxLength = 0
        Me.TTexto.Multiline = True
        Me.TTexto.Name = "TTexto"
        Me.TTexto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTexto.Size = New System.Drawing.Size(225, 68)
        Me.TTexto.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TTexto, "Texto")
        '
        'BDibujo
        '
        Me.BDibujo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDibujo.BackColor = System.Drawing.SystemColors.Control
        Me.BDibujo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDibujo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDibujo.Location = New System.Drawing.Point(4, 136)
        Me.BDibujo.Name = "BDibujo"
        Me.BDibujo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDibujo.Size = New System.Drawing.Size(123, 25)
        Me.BDibujo.TabIndex = 5
        Me.BDibujo.Tag = "Drawing options"
        Me.BDibujo.Text = "Opciones de dibujo"
        Me.BDibujo.UseVisualStyleBackColor = False
        '
        '_lp_base_3
        '
        Me._lp_base_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._lp_base_3.BackColor = System.Drawing.SystemColors.Control
        Me._lp_base_3.Controls.Add(Me.TGrosorBarrasSel)
        Me._lp_base_3.Controls.Add(Me.TGrosorBarras)
        Me._lp_base_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lp_base_3.Location = New System.Drawing.Point(133, 127)
        Me._lp_base_3.Name = "_lp_base_3"
        Me._lp_base_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lp_base_3.Size = New System.Drawing.Size(92, 39)
        Me._lp_base_3.TabIndex = 6
        Me._lp_base_3.TabStop = False
        Me._lp_base_3.Tag = "Member width"
        Me._lp_base_3.Text = "Grosor barras"
        '
        'TGrosorBarras
        '
        Me.TGrosorBarras.AcceptsReturn = True
        Me.TGrosorBarras.BackColor = System.Drawing.Color.White
        Me.TGrosorBarras.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrosorBarras.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrosorBarras.Location = New System.Drawing.Point(6, 14)
        Me.TGrosorBarras.MaxLength = 0
        Me.TGrosorBarras.Name = "TGrosorBarras"
        Me.TGrosorBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrosorBarras.Size = New System.Drawing.Size(38, 20)
        Me.TGrosorBarras.TabIndex = 0
        Me.TGrosorBarras.Text = "0"
        Me.ToolTip1.SetToolTip(Me.TGrosorBarras, "Grosor de barras no seleccionadas (mm)")
        '
        'ChBorde
        '
        Me.ChBorde.AutoSize = True
        Me.ChBorde.BackColor = System.Drawing.SystemColors.Control
        Me.ChBorde.Checked = True
        Me.ChBorde.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBorde.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChBorde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChBorde.Location = New System.Drawing.Point(7, 12)
        Me.ChBorde.Name = "ChBorde"
        Me.ChBorde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChBorde.Size = New System.Drawing.Size(54, 17)
        Me.ChBorde.TabIndex = 0
        Me.ChBorde.Tag = "Border"
        Me.ChBorde.Text = "Borde"
        Me.ChBorde.UseVisualStyleBackColor = False
        '
        'p_dia
        '
        Me.p_dia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p_dia.BackColor = System.Drawing.SystemColors.Control
        Me.p_dia.Controls.Add(Me.f_dia)
        Me.p_dia.Controls.Add(Me._ch_6)
        Me.p_dia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_dia.Location = New System.Drawing.Point(459, 392)
        Me.p_dia.Name = "p_dia"
        Me.p_dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_dia.Size = New System.Drawing.Size(237, 97)
        Me.p_dia.TabIndex = 4
        Me.p_dia.TabStop = False
        Me.p_dia.Visible = False
        '
        'f_dia
        '
        Me.f_dia.BackColor = System.Drawing.SystemColors.Control
        Me.f_dia.Controls.Add(Me.t_una_b)
        Me.f_dia.Controls.Add(Me._lp_base_0)
        Me.f_dia.Controls.Add(Me._o_b_s_2)
        Me.f_dia.Controls.Add(Me._o_b_s_1)
        Me.f_dia.Controls.Add(Me._o_b_s_0)
        Me.f_dia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.f_dia.Location = New System.Drawing.Point(4, 28)
        Me.f_dia.Name = "f_dia"
        Me.f_dia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_dia.Size = New System.Drawing.Size(225, 65)
        Me.f_dia.TabIndex = 1
        Me.f_dia.TabStop = False
        '
        't_una_b
        '
        Me.t_una_b.AcceptsReturn = True
        Me.t_una_b.BackColor = System.Drawing.Color.White
        Me.t_una_b.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_una_b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_una_b.Location = New System.Drawing.Point(50, 10)
        Me.t_una_b.MaxLength = 0
        Me.t_una_b.Name = "t_una_b"
        Me.t_una_b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_una_b.Size = New System.Drawing.Size(42, 20)
        Me.t_una_b.TabIndex = 1
        Me.t_una_b.Visible = False
        '
        '_lp_base_0
        '
        Me._lp_base_0.BackColor = System.Drawing.SystemColors.Control
        Me._lp_base_0.Controls.Add(Me.t_gr_d)
        Me._lp_base_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lp_base_0.Location = New System.Drawing.Point(129, 12)
        Me._lp_base_0.Name = "_lp_base_0"
        Me._lp_base_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lp_base_0.Size = New System.Drawing.Size(92, 45)
        Me._lp_base_0.TabIndex = 4
        Me._lp_base_0.TabStop = False
        Me._lp_base_0.Tag = "Line width"
        Me._lp_base_0.Text = "Grosor linea"
        '
        't_gr_d
        '
        Me.t_gr_d.AcceptsReturn = True
        Me.t_gr_d.BackColor = System.Drawing.Color.White
        Me.t_gr_d.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_gr_d.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_gr_d.Location = New System.Drawing.Point(23, 16)
        Me.t_gr_d.MaxLength = 0
        Me.t_gr_d.Name = "t_gr_d"
        Me.t_gr_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_gr_d.Size = New System.Drawing.Size(57, 20)
        Me.t_gr_d.TabIndex = 0
        Me.t_gr_d.Text = "0"
        '
        '_o_b_s_2
        '
        Me._o_b_s_2.AutoSize = True
        Me._o_b_s_2.BackColor = System.Drawing.SystemColors.Control
        Me._o_b_s_2.Checked = True
        Me._o_b_s_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_2.Location = New System.Drawing.Point(4, 44)
        Me._o_b_s_2.Name = "_o_b_s_2"
        Me._o_b_s_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_2.Size = New System.Drawing.Size(87, 17)
        Me._o_b_s_2.TabIndex = 3
        Me._o_b_s_2.TabStop = True
        Me._o_b_s_2.Tag = "All members"
        Me._o_b_s_2.Text = "Todas barras"
        Me._o_b_s_2.UseVisualStyleBackColor = False
        '
        '_o_b_s_1
        '
        Me._o_b_s_1.AutoSize = True
        Me._o_b_s_1.BackColor = System.Drawing.SystemColors.Control
        Me._o_b_s_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_1.Location = New System.Drawing.Point(4, 28)
        Me._o_b_s_1.Name = "_o_b_s_1"
        Me._o_b_s_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_1.Size = New System.Drawing.Size(72, 17)
        Me._o_b_s_1.TabIndex = 2
        Me._o_b_s_1.Tag = "Selection"
        Me._o_b_s_1.Text = "&Selección"
        Me._o_b_s_1.UseVisualStyleBackColor = False
        '
        '_o_b_s_0
        '
        Me._o_b_s_0.AutoSize = True
        Me._o_b_s_0.BackColor = System.Drawing.SystemColors.Control
        Me._o_b_s_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._o_b_s_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._o_b_s_0.Location = New System.Drawing.Point(4, 12)
        Me._o_b_s_0.Name = "_o_b_s_0"
        Me._o_b_s_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._o_b_s_0.Size = New System.Drawing.Size(48, 17)
        Me._o_b_s_0.TabIndex = 0
        Me._o_b_s_0.Tag = "One"
        Me._o_b_s_0.Text = "Una:"
        Me._o_b_s_0.UseVisualStyleBackColor = False
        '
        '_ch_6
        '
        Me._ch_6.AutoSize = True
        Me._ch_6.BackColor = System.Drawing.SystemColors.Control
        Me._ch_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._ch_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ch_6.Location = New System.Drawing.Point(8, 12)
        Me._ch_6.Name = "_ch_6"
        Me._ch_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ch_6.Size = New System.Drawing.Size(137, 17)
        Me._ch_6.TabIndex = 0
        Me._ch_6.Tag = "Draw current diagram"
        Me._ch_6.Text = "&Dibujar diagrama actual"
        Me._ch_6.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BCentrar)
        Me.GroupBox1.Controls.Add(Me.TZ)
        Me.GroupBox1.Controls.Add(Me.TX)
        Me.GroupBox1.Controls.Add(Me.TEscala)
        Me.GroupBox1.Controls.Add(Me._pP_2)
        Me.GroupBox1.Controls.Add(Me._pP_1)
        Me.GroupBox1.Controls.Add(Me._pP_0)
        Me.GroupBox1.Location = New System.Drawing.Point(458, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 91)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Origen y escala"
        '
        'BCentrar
        '
        Me.BCentrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCentrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentrar.Location = New System.Drawing.Point(173, 19)
        Me.BCentrar.Name = "BCentrar"
        Me.BCentrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentrar.Size = New System.Drawing.Size(57, 20)
        Me.BCentrar.TabIndex = 2
        Me.BCentrar.TabStop = False
        Me.BCentrar.Tag = ""
        Me.BCentrar.Text = "Centrar"
        Me.BCentrar.UseVisualStyleBackColor = False
        '
        'TZ
        '
        Me.TZ.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TZ.Location = New System.Drawing.Point(102, 62)
        Me.TZ.Maximum = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.TZ.Minimum = New Decimal(New Integer() {1215752191, 23, 0, -2147483648})
        Me.TZ.Name = "TZ"
        Me.TZ.Size = New System.Drawing.Size(65, 20)
        Me.TZ.TabIndex = 6
        '
        'TX
        '
        Me.TX.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TX.Location = New System.Drawing.Point(102, 41)
        Me.TX.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.TX.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.TX.Name = "TX"
        Me.TX.Size = New System.Drawing.Size(65, 20)
        Me.TX.TabIndex = 4
        '
        'TEscala
        '
        Me.TEscala.Location = New System.Drawing.Point(102, 19)
        Me.TEscala.Maximum = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.TEscala.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.TEscala.Name = "TEscala"
        Me.TEscala.Size = New System.Drawing.Size(65, 20)
        Me.TEscala.TabIndex = 1
        '
        '_pP_2
        '
        Me._pP_2.AutoSize = True
        Me._pP_2.BackColor = System.Drawing.SystemColors.Control
        Me._pP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._pP_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pP_2.Location = New System.Drawing.Point(9, 22)
        Me._pP_2.Name = "_pP_2"
        Me._pP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pP_2.Size = New System.Drawing.Size(88, 13)
        Me._pP_2.TabIndex = 0
        Me._pP_2.Tag = "Scale"
        Me._pP_2.Text = "Escala (1/E)   &E="
        '
        '_pP_1
        '
        Me._pP_1.AutoSize = True
        Me._pP_1.BackColor = System.Drawing.SystemColors.Control
        Me._pP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._pP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pP_1.Location = New System.Drawing.Point(9, 64)
        Me._pP_1.Name = "_pP_1"
        Me._pP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pP_1.Size = New System.Drawing.Size(71, 13)
        Me._pP_1.TabIndex = 5
        Me._pP_1.Tag = "Z (cm)"
        Me._pP_1.Text = "&Z origen (mm)"
        '
        '_pP_0
        '
        Me._pP_0.AutoSize = True
        Me._pP_0.BackColor = System.Drawing.SystemColors.Control
        Me._pP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._pP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pP_0.Location = New System.Drawing.Point(9, 43)
        Me._pP_0.Name = "_pP_0"
        Me._pP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pP_0.Size = New System.Drawing.Size(71, 13)
        Me._pP_0.TabIndex = 3
        Me._pP_0.Tag = "X (cm)"
        Me._pP_0.Text = "&X origen (mm)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.t_size)
        Me.GroupBox2.Controls.Add(Me.c_tipos)
        Me.GroupBox2.Controls.Add(Me._pP_4)
        Me.GroupBox2.Controls.Add(Me._pP_3)
        Me.GroupBox2.Location = New System.Drawing.Point(459, 151)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(237, 65)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fuente de los textos"
        '
        't_size
        '
        Me.t_size.AcceptsReturn = True
        Me.t_size.BackColor = System.Drawing.Color.White
        Me.t_size.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_size.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_size.Location = New System.Drawing.Point(11, 35)
        Me.t_size.MaxLength = 0
        Me.t_size.Name = "t_size"
        Me.t_size.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_size.Size = New System.Drawing.Size(45, 20)
        Me.t_size.TabIndex = 1
        Me.t_size.Text = "8"
        '
        'c_tipos
        '
        Me.c_tipos.BackColor = System.Drawing.Color.White
        Me.c_tipos.Cursor = System.Windows.Forms.Cursors.Default
        Me.c_tipos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_tipos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.c_tipos.Location = New System.Drawing.Point(64, 35)
        Me.c_tipos.Name = "c_tipos"
        Me.c_tipos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.c_tipos.Size = New System.Drawing.Size(165, 21)
        Me.c_tipos.TabIndex = 3
        '
        '_pP_4
        '
        Me._pP_4.AutoSize = True
        Me._pP_4.BackColor = System.Drawing.SystemColors.Control
        Me._pP_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._pP_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pP_4.Location = New System.Drawing.Point(64, 19)
        Me._pP_4.Name = "_pP_4"
        Me._pP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pP_4.Size = New System.Drawing.Size(40, 13)
        Me._pP_4.TabIndex = 2
        Me._pP_4.Tag = "Font name"
        Me._pP_4.Text = "&Fuente"
        '
        '_pP_3
        '
        Me._pP_3.AutoSize = True
        Me._pP_3.BackColor = System.Drawing.SystemColors.Control
        Me._pP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._pP_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pP_3.Location = New System.Drawing.Point(8, 19)
        Me._pP_3.Name = "_pP_3"
        Me._pP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pP_3.Size = New System.Drawing.Size(46, 13)
        Me._pP_3.TabIndex = 0
        Me._pP_3.Tag = "Font size"
        Me._pP_3.Text = "&Tamaño"
        '
        '_f_ff_1
        '
        Me._f_ff_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._f_ff_1.BackColor = System.Drawing.SystemColors.Control
        Me._f_ff_1.Controls.Add(Me.o_color)
        Me._f_ff_1.Controls.Add(Me.o_bn)
        Me._f_ff_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._f_ff_1.Location = New System.Drawing.Point(581, 12)
        Me._f_ff_1.Name = "_f_ff_1"
        Me._f_ff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._f_ff_1.Size = New System.Drawing.Size(115, 33)
        Me._f_ff_1.TabIndex = 1
        Me._f_ff_1.TabStop = False
        '
        'o_color
        '
        Me.o_color.AutoSize = True
        Me.o_color.BackColor = System.Drawing.SystemColors.Control
        Me.o_color.Checked = True
        Me.o_color.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_color.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_color.Location = New System.Drawing.Point(59, 14)
        Me.o_color.Name = "o_color"
        Me.o_color.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_color.Size = New System.Drawing.Size(49, 17)
        Me.o_color.TabIndex = 1
        Me.o_color.TabStop = True
        Me.o_color.Text = "Color"
        Me.o_color.UseVisualStyleBackColor = False
        '
        'o_bn
        '
        Me.o_bn.AutoSize = True
        Me.o_bn.BackColor = System.Drawing.SystemColors.Control
        Me.o_bn.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_bn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_bn.Location = New System.Drawing.Point(10, 14)
        Me.o_bn.Name = "o_bn"
        Me.o_bn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_bn.Size = New System.Drawing.Size(45, 17)
        Me.o_bn.TabIndex = 0
        Me.o_bn.TabStop = True
        Me.o_bn.Tag = "B/W"
        Me.o_bn.Text = "B/N"
        Me.o_bn.UseVisualStyleBackColor = False
        '
        'P_I
        '
        Me.P_I.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_I.BackColor = System.Drawing.Color.White
        Me.P_I.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.P_I.Location = New System.Drawing.Point(0, 25)
        Me.P_I.Name = "P_I"
        Me.P_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_I.Size = New System.Drawing.Size(416, 492)
        Me.P_I.TabIndex = 40
        Me.P_I.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.HScrollBar1)
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Controls.Add(Me.P_I)
        Me.Panel1.Location = New System.Drawing.Point(12, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(435, 536)
        Me.Panel1.TabIndex = 54
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ZoomTodo, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(435, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_ZoomTodo
        '
        Me.TSB_ZoomTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomTodo.Image = My.Resources.Resources.ZoomTodo
        Me.TSB_ZoomTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomTodo.Name = "TSB_ZoomTodo"
        Me.TSB_ZoomTodo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomTodo.Text = "Centrar"
        '
        'TSB_ZoomMas
        '
        Me.TSB_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMas.Image = My.Resources.Resources.ZoomMas
        Me.TSB_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        Me.TSB_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMas.Text = "Ampliar zoom"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        Me.TSB_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        Me.TSB_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMenos.Text = "Reducir zoom"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 517)
        Me.HScrollBar1.Minimum = -100
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(416, 19)
        Me.HScrollBar1.TabIndex = 55
        Me.HScrollBar1.Value = 1
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar1.Location = New System.Drawing.Point(416, 25)
        Me.VScrollBar1.Minimum = -100
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 492)
        Me.VScrollBar1.TabIndex = 1
        Me.VScrollBar1.Value = 1
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.TSB_Dxf, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(705, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.TSB_Imprimir.Text = "&Imprimir"
        '
        'TSB_VistaPrevia
        '
        Me.TSB_VistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
        Me.TSB_VistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        Me.TSB_VistaPrevia.Size = New System.Drawing.Size(83, 22)
        Me.TSB_VistaPrevia.Text = "Vista previa"
        '
        'TSB_Dxf
        '
        Me.TSB_Dxf.Image = My.Resources.Resources.Web_GlobalAppClass
        Me.TSB_Dxf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Dxf.Name = "TSB_Dxf"
        Me.TSB_Dxf.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Dxf.Text = "Generar DXF"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'TGrosorBarrasSel
        '
        Me.TGrosorBarrasSel.AcceptsReturn = True
        Me.TGrosorBarrasSel.BackColor = System.Drawing.Color.White
        Me.TGrosorBarrasSel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrosorBarrasSel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrosorBarrasSel.Location = New System.Drawing.Point(48, 14)
        Me.TGrosorBarrasSel.MaxLength = 0
        Me.TGrosorBarrasSel.Name = "TGrosorBarrasSel"
        Me.TGrosorBarrasSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrosorBarrasSel.Size = New System.Drawing.Size(38, 20)
        Me.TGrosorBarrasSel.TabIndex = 1
        Me.TGrosorBarrasSel.Text = "0"
        Me.ToolTip1.SetToolTip(Me.TGrosorBarrasSel, "Grosor de barras seleccionadas en mm")
        '
        'FImprimirGraficos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 583)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._f_ff_1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FImpresora)
        Me.Controls.Add(Me._f_ff_0)
        Me.Controls.Add(Me.p_dia)
        Me.Name = "FImprimirGraficos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imprimir gráficos"
        Me.FImpresora.ResumeLayout(False)
        Me.FImpresora.PerformLayout()
        Me._f_ff_0.ResumeLayout(False)
        Me._f_ff_0.PerformLayout()
        Me._lp_base_3.ResumeLayout(False)
        Me._lp_base_3.PerformLayout()
        Me.p_dia.ResumeLayout(False)
        Me.p_dia.PerformLayout()
        Me.f_dia.ResumeLayout(False)
        Me.f_dia.PerformLayout()
        Me._lp_base_0.ResumeLayout(False)
        Me._lp_base_0.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEscala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me._f_ff_1.ResumeLayout(False)
        Me._f_ff_1.PerformLayout()
        CType(Me.P_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FImpresora As System.Windows.Forms.GroupBox
    Public WithEvents BImpresora As System.Windows.Forms.Button
    Public WithEvents _OOrient_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OOrient_0 As System.Windows.Forms.RadioButton
    Public WithEvents _l_l_3 As System.Windows.Forms.Label
    Public WithEvents _l_l_2 As System.Windows.Forms.Label
    Public WithEvents LAlto As System.Windows.Forms.Label
    Public WithEvents LAncho As System.Windows.Forms.Label
    Public WithEvents _l_l_1 As System.Windows.Forms.Label
    Public WithEvents _l_l_0 As System.Windows.Forms.Label
    Public WithEvents _f_ff_0 As System.Windows.Forms.GroupBox
    Public WithEvents TTexto As System.Windows.Forms.TextBox
    Public WithEvents BDibujo As System.Windows.Forms.Button
    Public WithEvents _lp_base_3 As System.Windows.Forms.GroupBox
    Public WithEvents TGrosorBarras As System.Windows.Forms.TextBox
    Public WithEvents ChBorde As System.Windows.Forms.CheckBox
    Public WithEvents p_dia As System.Windows.Forms.GroupBox
    Public WithEvents f_dia As System.Windows.Forms.GroupBox
    Public WithEvents t_una_b As System.Windows.Forms.TextBox
    Public WithEvents _lp_base_0 As System.Windows.Forms.GroupBox
    Public WithEvents t_gr_d As System.Windows.Forms.TextBox
    Public WithEvents _o_b_s_2 As System.Windows.Forms.RadioButton
    Public WithEvents _o_b_s_1 As System.Windows.Forms.RadioButton
    Public WithEvents _o_b_s_0 As System.Windows.Forms.RadioButton
    Public WithEvents _ch_6 As System.Windows.Forms.CheckBox
    Public WithEvents P_I As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents _pP_2 As System.Windows.Forms.Label
    Public WithEvents _pP_1 As System.Windows.Forms.Label
    Public WithEvents _pP_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents t_size As System.Windows.Forms.TextBox
    Public WithEvents c_tipos As System.Windows.Forms.ComboBox
    Public WithEvents _pP_4 As System.Windows.Forms.Label
    Public WithEvents _pP_3 As System.Windows.Forms.Label
    Public WithEvents _f_ff_1 As System.Windows.Forms.GroupBox
    Public WithEvents o_color As System.Windows.Forms.RadioButton
    Public WithEvents o_bn As System.Windows.Forms.RadioButton
    Friend WithEvents TEscala As System.Windows.Forms.NumericUpDown
    Friend WithEvents TZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents TX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_ZoomMas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ZoomMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Dxf As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ZoomTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Public WithEvents BCentrar As System.Windows.Forms.Button
    Public WithEvents TTitulo As System.Windows.Forms.TextBox
    Public WithEvents ChFecha As System.Windows.Forms.CheckBox
    Public WithEvents ChEmpresa As System.Windows.Forms.CheckBox
    Public WithEvents TGrosorBarrasSel As System.Windows.Forms.TextBox
#End Region
End Class
