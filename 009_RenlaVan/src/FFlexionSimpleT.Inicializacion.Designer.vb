Partial Class FFlexionSimpleT
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFlexionSimpleT))
        Me.C_Min_C = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrResultados = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.P_Mlim = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.P_Uc_alma = New System.Windows.Forms.Label()
        Me.P_Uc_ala = New System.Windows.Forms.Label()
        Me.GrMinimosMecanicos = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.P_Asmm = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.C_Meca = New System.Windows.Forms.CheckBox()
        Me.GrMinimosGeometricos = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ChMinimosManuales = New System.Windows.Forms.CheckBox()
        Me.TMinGeoTraccion = New System.Windows.Forms.TextBox()
        Me.TMinGeoCompresion = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.P_Asmg = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.P_Asmgc = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C_Geom = New System.Windows.Forms.CheckBox()
        Me.PictSeccion = New System.Windows.Forms.PictureBox()
        Me.GrComprobacion = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.P_Mu = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.l_m_55 = New System.Windows.Forms.Label()
        Me.l_m_57 = New System.Windows.Forms.Label()
        Me.P_Curv = New System.Windows.Forms.Label()
        Me.P_Domi = New System.Windows.Forms.Label()
        Me.GrCompresion = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.P_As1 = New System.Windows.Forms.Label()
        Me.p_asfinal_0 = New System.Windows.Forms.Label()
        Me.CoDiametroT = New System.Windows.Forms.ComboBox()
        Me.P_As2 = New System.Windows.Forms.Label()
        Me.p_asmax_0 = New System.Windows.Forms.Label()
        Me.t_nt_0 = New System.Windows.Forms.TextBox()
        Me.CoDiametroC = New System.Windows.Forms.ComboBox()
        Me.p_asfinal_1 = New System.Windows.Forms.Label()
        Me.p_AsMax_1 = New System.Windows.Forms.Label()
        Me.t_nt_1 = New System.Windows.Forms.TextBox()
        Me.P_Us1 = New System.Windows.Forms.Label()
        Me.P_Us2 = New System.Windows.Forms.Label()
        Me.l_m_19 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.l_m_39 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.l_m_37 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.l_m_36 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.l_m_56 = New System.Windows.Forms.Label()
        Me.l_m_54 = New System.Windows.Forms.Label()
        Me.LUcAlmaUd = New System.Windows.Forms.Label()
        Me.LUcAlaUd = New System.Windows.Forms.Label()
        Me.l_m_16 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.P_Xfn = New System.Windows.Forms.Label()
        Me.P_dPrima = New System.Windows.Forms.Label()
        Me.P_d = New System.Windows.Forms.Label()
        Me.l_m_59 = New System.Windows.Forms.Label()
        Me.l_m_58 = New System.Windows.Forms.Label()
        Me.l_m_53 = New System.Windows.Forms.Label()
        Me.LUcAlma = New System.Windows.Forms.Label()
        Me.l_com = New System.Windows.Forms.Label()
        Me.LUcAla = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.l_m_10 = New System.Windows.Forms.Label()
        Me.PictDef = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cortante = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Fisuracion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_InerciaFisurada = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DiagramaNM = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GrEsfuerzos = New System.Windows.Forms.GroupBox()
        Me.LUds = New System.Windows.Forms.Label()
        Me.LMd = New System.Windows.Forms.Label()
        Me.CoUds = New System.Windows.Forms.ComboBox()
        Me.t_md = New System.Windows.Forms.TextBox()
        Me.l_m_12 = New System.Windows.Forms.Label()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.TabSeccion = New System.Windows.Forms.TabControl()
        Me.TabRectangular = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TAncho = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TCanto = New System.Windows.Forms.TextBox()
        Me.TabSeccionT = New System.Windows.Forms.TabPage()
        Me.GrSeccion = New System.Windows.Forms.GroupBox()
        Me.t_st_4 = New System.Windows.Forms.TextBox()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.t_st_3 = New System.Windows.Forms.TextBox()
        Me.l_l_3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.l_m_50 = New System.Windows.Forms.Label()
        Me.t_st_2 = New System.Windows.Forms.TextBox()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_m_49 = New System.Windows.Forms.Label()
        Me.t_st_1 = New System.Windows.Forms.TextBox()
        Me.l_l_1 = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_alto = New System.Windows.Forms.Label()
        Me.t_st_0 = New System.Windows.Forms.TextBox()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_ancho = New System.Windows.Forms.Label()
        Me.GrOtrosDatos = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoDiametroCercos = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.UsCortante = New System.Windows.Forms.TextBox()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrResultados.SuspendLayout()
        Me.GrMinimosMecanicos.SuspendLayout()
        Me.GrMinimosGeometricos.SuspendLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrComprobacion.SuspendLayout()
        Me.GrCompresion.SuspendLayout()
        CType(Me.PictDef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GrEsfuerzos.SuspendLayout()
        Me.FrMaterial.SuspendLayout()
        Me.TabSeccion.SuspendLayout()
        Me.TabRectangular.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabSeccionT.SuspendLayout()
        Me.GrSeccion.SuspendLayout()
        Me.GrOtrosDatos.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'C_Min_C
        '
        Me.C_Min_C.AutoSize = True
        Me.C_Min_C.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.C_Min_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Min_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Min_C.Location = New System.Drawing.Point(115, 178)
        Me.C_Min_C.Name = "C_Min_C"
        Me.C_Min_C.Size = New System.Drawing.Size(190, 17)
        Me.C_Min_C.TabIndex = 25
        Me.C_Min_C.Text = "As min compresión >= 30% tracción"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(540, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "Def. con  As cálculo"
        '
        'GrResultados
        '
        Me.GrResultados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrResultados.Controls.Add(Me.Label24)
        Me.GrResultados.Controls.Add(Me.P_Mlim)
        Me.GrResultados.Controls.Add(Me.Label26)
        Me.GrResultados.Controls.Add(Me.P_Uc_alma)
        Me.GrResultados.Controls.Add(Me.P_Uc_ala)
        Me.GrResultados.Controls.Add(Me.Label3)
        Me.GrResultados.Controls.Add(Me.GrMinimosMecanicos)
        Me.GrResultados.Controls.Add(Me.C_Meca)
        Me.GrResultados.Controls.Add(Me.GrMinimosGeometricos)
        Me.GrResultados.Controls.Add(Me.C_Geom)
        Me.GrResultados.Controls.Add(Me.PictSeccion)
        Me.GrResultados.Controls.Add(Me.GrComprobacion)
        Me.GrResultados.Controls.Add(Me.l_m_55)
        Me.GrResultados.Controls.Add(Me.l_m_57)
        Me.GrResultados.Controls.Add(Me.P_Curv)
        Me.GrResultados.Controls.Add(Me.P_Domi)
        Me.GrResultados.Controls.Add(Me.GrCompresion)
        Me.GrResultados.Controls.Add(Me.l_m_56)
        Me.GrResultados.Controls.Add(Me.l_m_54)
        Me.GrResultados.Controls.Add(Me.LUcAlmaUd)
        Me.GrResultados.Controls.Add(Me.LUcAlaUd)
        Me.GrResultados.Controls.Add(Me.l_m_16)
        Me.GrResultados.Controls.Add(Me.l_m_14)
        Me.GrResultados.Controls.Add(Me.P_Xfn)
        Me.GrResultados.Controls.Add(Me.P_dPrima)
        Me.GrResultados.Controls.Add(Me.P_d)
        Me.GrResultados.Controls.Add(Me.l_m_59)
        Me.GrResultados.Controls.Add(Me.l_m_58)
        Me.GrResultados.Controls.Add(Me.l_m_53)
        Me.GrResultados.Controls.Add(Me.LUcAlma)
        Me.GrResultados.Controls.Add(Me.l_com)
        Me.GrResultados.Controls.Add(Me.LUcAla)
        Me.GrResultados.Controls.Add(Me.l_m_13)
        Me.GrResultados.Controls.Add(Me.l_m_10)
        Me.GrResultados.Controls.Add(Me.C_Min_C)
        Me.GrResultados.Controls.Add(Me.PictDef)
        Me.GrResultados.Controls.Add(Me.Label28)
        Me.GrResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrResultados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrResultados.Location = New System.Drawing.Point(8, 239)
        Me.GrResultados.Name = "GrResultados"
        Me.GrResultados.Size = New System.Drawing.Size(688, 380)
        Me.GrResultados.TabIndex = 2
        Me.GrResultados.TabStop = False
        Me.GrResultados.Text = "R E S U L T A D O S"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(297, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "m·kN"
        '
        'P_Mlim
        '
        Me.P_Mlim.BackColor = System.Drawing.SystemColors.Control
        Me.P_Mlim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Mlim.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Mlim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Mlim.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Mlim.Location = New System.Drawing.Point(246, 82)
        Me.P_Mlim.Name = "P_Mlim"
        Me.P_Mlim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Mlim.Size = New System.Drawing.Size(50, 21)
        Me.P_Mlim.TabIndex = 150
        Me.P_Mlim.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(206, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(28, 13)
        Me.Label26.TabIndex = 149
        Me.Label26.Text = "Mlim"
        '
        'P_Uc_alma
        '
        Me.P_Uc_alma.BackColor = System.Drawing.SystemColors.Control
        Me.P_Uc_alma.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Uc_alma.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Uc_alma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Uc_alma.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Uc_alma.Location = New System.Drawing.Point(84, 60)
        Me.P_Uc_alma.Name = "P_Uc_alma"
        Me.P_Uc_alma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Uc_alma.Size = New System.Drawing.Size(76, 21)
        Me.P_Uc_alma.TabIndex = 7
        Me.P_Uc_alma.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Uc_ala
        '
        Me.P_Uc_ala.BackColor = System.Drawing.SystemColors.Control
        Me.P_Uc_ala.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Uc_ala.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Uc_ala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Uc_ala.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Uc_ala.Location = New System.Drawing.Point(84, 38)
        Me.P_Uc_ala.Name = "P_Uc_ala"
        Me.P_Uc_ala.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Uc_ala.Size = New System.Drawing.Size(76, 21)
        Me.P_Uc_ala.TabIndex = 4
        Me.P_Uc_ala.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrMinimosMecanicos
        '
        Me.GrMinimosMecanicos.Controls.Add(Me.Label20)
        Me.GrMinimosMecanicos.Controls.Add(Me.P_Asmm)
        Me.GrMinimosMecanicos.Controls.Add(Me.Label22)
        Me.GrMinimosMecanicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrMinimosMecanicos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMinimosMecanicos.Location = New System.Drawing.Point(8, 128)
        Me.GrMinimosMecanicos.Name = "GrMinimosMecanicos"
        Me.GrMinimosMecanicos.Size = New System.Drawing.Size(132, 44)
        Me.GrMinimosMecanicos.TabIndex = 23
        Me.GrMinimosMecanicos.TabStop = False
        Me.GrMinimosMecanicos.Text = "Min.mecánicos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(100, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "cm²"
        '
        'P_Asmm
        '
        Me.P_Asmm.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asmm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asmm.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asmm.Location = New System.Drawing.Point(56, 16)
        Me.P_Asmm.Name = "P_Asmm"
        Me.P_Asmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asmm.Size = New System.Drawing.Size(44, 20)
        Me.P_Asmm.TabIndex = 1
        Me.P_Asmm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(8, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "As mec."
        '
        'C_Meca
        '
        Me.C_Meca.AutoSize = True
        Me.C_Meca.Checked = True
        Me.C_Meca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C_Meca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.C_Meca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Meca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Meca.Location = New System.Drawing.Point(10, 109)
        Me.C_Meca.Name = "C_Meca"
        Me.C_Meca.Size = New System.Drawing.Size(95, 17)
        Me.C_Meca.TabIndex = 22
        Me.C_Meca.Text = "Min.Mecánicos"
        '
        'GrMinimosGeometricos
        '
        Me.GrMinimosGeometricos.Controls.Add(Me.Label8)
        Me.GrMinimosGeometricos.Controls.Add(Me.Label31)
        Me.GrMinimosGeometricos.Controls.Add(Me.ChMinimosManuales)
        Me.GrMinimosGeometricos.Controls.Add(Me.TMinGeoTraccion)
        Me.GrMinimosGeometricos.Controls.Add(Me.TMinGeoCompresion)
        Me.GrMinimosGeometricos.Controls.Add(Me.Label18)
        Me.GrMinimosGeometricos.Controls.Add(Me.Label13)
        Me.GrMinimosGeometricos.Controls.Add(Me.P_Asmg)
        Me.GrMinimosGeometricos.Controls.Add(Me.Label16)
        Me.GrMinimosGeometricos.Controls.Add(Me.P_Asmgc)
        Me.GrMinimosGeometricos.Controls.Add(Me.Label17)
        Me.GrMinimosGeometricos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrMinimosGeometricos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrMinimosGeometricos.Location = New System.Drawing.Point(8, 195)
        Me.GrMinimosGeometricos.Name = "GrMinimosGeometricos"
        Me.GrMinimosGeometricos.Size = New System.Drawing.Size(269, 77)
        Me.GrMinimosGeometricos.TabIndex = 26
        Me.GrMinimosGeometricos.TabStop = False
        Me.GrMinimosGeometricos.Text = "Min.geométricos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(6, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "‰ Ac (tracción)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(235, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(24, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "cm²"
        '
        'ChMinimosManuales
        '
        Me.ChMinimosManuales.AutoSize = True
        Me.ChMinimosManuales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChMinimosManuales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChMinimosManuales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMinimosManuales.Location = New System.Drawing.Point(94, 9)
        Me.ChMinimosManuales.Name = "ChMinimosManuales"
        Me.ChMinimosManuales.Size = New System.Drawing.Size(85, 17)
        Me.ChMinimosManuales.TabIndex = 0
        Me.ChMinimosManuales.Text = "Coef. manual"
        '
        'TMinGeoTraccion
        '
        Me.TMinGeoTraccion.AcceptsReturn = True
        Me.TMinGeoTraccion.BackColor = System.Drawing.Color.White
        Me.TMinGeoTraccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMinGeoTraccion.Enabled = False
        Me.TMinGeoTraccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMinGeoTraccion.Location = New System.Drawing.Point(102, 51)
        Me.TMinGeoTraccion.MaxLength = 0
        Me.TMinGeoTraccion.Name = "TMinGeoTraccion"
        Me.TMinGeoTraccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMinGeoTraccion.Size = New System.Drawing.Size(45, 20)
        Me.TMinGeoTraccion.TabIndex = 7
        '
        'TMinGeoCompresion
        '
        Me.TMinGeoCompresion.AcceptsReturn = True
        Me.TMinGeoCompresion.BackColor = System.Drawing.Color.White
        Me.TMinGeoCompresion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMinGeoCompresion.Enabled = False
        Me.TMinGeoCompresion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMinGeoCompresion.Location = New System.Drawing.Point(102, 29)
        Me.TMinGeoCompresion.MaxLength = 0
        Me.TMinGeoCompresion.Name = "TMinGeoCompresion"
        Me.TMinGeoCompresion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMinGeoCompresion.Size = New System.Drawing.Size(45, 20)
        Me.TMinGeoCompresion.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(6, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(97, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "‰ Ac (compresión)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(235, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "cm²"
        '
        'P_Asmg
        '
        Me.P_Asmg.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asmg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asmg.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asmg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asmg.Location = New System.Drawing.Point(185, 51)
        Me.P_Asmg.Name = "P_Asmg"
        Me.P_Asmg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asmg.Size = New System.Drawing.Size(44, 20)
        Me.P_Asmg.TabIndex = 9
        Me.P_Asmg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(153, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "As c."
        '
        'P_Asmgc
        '
        Me.P_Asmgc.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asmgc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asmgc.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asmgc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asmgc.Location = New System.Drawing.Point(185, 29)
        Me.P_Asmgc.Name = "P_Asmgc"
        Me.P_Asmgc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asmgc.Size = New System.Drawing.Size(44, 20)
        Me.P_Asmgc.TabIndex = 4
        Me.P_Asmgc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(153, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "As tr."
        '
        'C_Geom
        '
        Me.C_Geom.AutoSize = True
        Me.C_Geom.Checked = True
        Me.C_Geom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C_Geom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.C_Geom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Geom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Geom.Location = New System.Drawing.Point(7, 178)
        Me.C_Geom.Name = "C_Geom"
        Me.C_Geom.Size = New System.Drawing.Size(102, 17)
        Me.C_Geom.TabIndex = 24
        Me.C_Geom.Text = "Min.Geométricos"
        '
        'PictSeccion
        '
        Me.PictSeccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictSeccion.BackColor = System.Drawing.Color.White
        Me.PictSeccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictSeccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictSeccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictSeccion.Location = New System.Drawing.Point(329, 16)
        Me.PictSeccion.Name = "PictSeccion"
        Me.PictSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictSeccion.Size = New System.Drawing.Size(208, 257)
        Me.PictSeccion.TabIndex = 148
        Me.PictSeccion.TabStop = False
        '
        'GrComprobacion
        '
        Me.GrComprobacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrComprobacion.Controls.Add(Me.Label9)
        Me.GrComprobacion.Controls.Add(Me.P_Mu)
        Me.GrComprobacion.Controls.Add(Me.Label12)
        Me.GrComprobacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrComprobacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrComprobacion.Location = New System.Drawing.Point(506, 290)
        Me.GrComprobacion.Name = "GrComprobacion"
        Me.GrComprobacion.Size = New System.Drawing.Size(161, 40)
        Me.GrComprobacion.TabIndex = 28
        Me.GrComprobacion.TabStop = False
        Me.GrComprobacion.Text = "Comprobación"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(119, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "m·kN"
        '
        'P_Mu
        '
        Me.P_Mu.BackColor = System.Drawing.SystemColors.Control
        Me.P_Mu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Mu.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Mu.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Mu.Location = New System.Drawing.Point(41, 16)
        Me.P_Mu.Name = "P_Mu"
        Me.P_Mu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Mu.Size = New System.Drawing.Size(72, 20)
        Me.P_Mu.TabIndex = 1
        Me.P_Mu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(13, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Mu"
        '
        'l_m_55
        '
        Me.l_m_55.AutoSize = True
        Me.l_m_55.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_55.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_55.Location = New System.Drawing.Point(176, 82)
        Me.l_m_55.Name = "l_m_55"
        Me.l_m_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_55.Size = New System.Drawing.Size(16, 13)
        Me.l_m_55.TabIndex = 13
        Me.l_m_55.Text = "-1"
        '
        'l_m_57
        '
        Me.l_m_57.AutoSize = True
        Me.l_m_57.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_57.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_57.Location = New System.Drawing.Point(164, 86)
        Me.l_m_57.Name = "l_m_57"
        Me.l_m_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_57.Size = New System.Drawing.Size(15, 13)
        Me.l_m_57.TabIndex = 12
        Me.l_m_57.Text = "m"
        '
        'P_Curv
        '
        Me.P_Curv.BackColor = System.Drawing.SystemColors.Control
        Me.P_Curv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Curv.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Curv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Curv.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Curv.Location = New System.Drawing.Point(84, 82)
        Me.P_Curv.Name = "P_Curv"
        Me.P_Curv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Curv.Size = New System.Drawing.Size(76, 21)
        Me.P_Curv.TabIndex = 11
        Me.P_Curv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Domi
        '
        Me.P_Domi.BackColor = System.Drawing.SystemColors.Control
        Me.P_Domi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Domi.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Domi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Domi.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Domi.Location = New System.Drawing.Point(246, 60)
        Me.P_Domi.Name = "P_Domi"
        Me.P_Domi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Domi.Size = New System.Drawing.Size(50, 21)
        Me.P_Domi.TabIndex = 21
        Me.P_Domi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrCompresion
        '
        Me.GrCompresion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrCompresion.Controls.Add(Me.Label35)
        Me.GrCompresion.Controls.Add(Me.Label34)
        Me.GrCompresion.Controls.Add(Me.P_As1)
        Me.GrCompresion.Controls.Add(Me.p_asfinal_0)
        Me.GrCompresion.Controls.Add(Me.CoDiametroT)
        Me.GrCompresion.Controls.Add(Me.P_As2)
        Me.GrCompresion.Controls.Add(Me.p_asmax_0)
        Me.GrCompresion.Controls.Add(Me.t_nt_0)
        Me.GrCompresion.Controls.Add(Me.CoDiametroC)
        Me.GrCompresion.Controls.Add(Me.p_asfinal_1)
        Me.GrCompresion.Controls.Add(Me.p_AsMax_1)
        Me.GrCompresion.Controls.Add(Me.t_nt_1)
        Me.GrCompresion.Controls.Add(Me.P_Us1)
        Me.GrCompresion.Controls.Add(Me.P_Us2)
        Me.GrCompresion.Controls.Add(Me.l_m_19)
        Me.GrCompresion.Controls.Add(Me.Label32)
        Me.GrCompresion.Controls.Add(Me.l_m_39)
        Me.GrCompresion.Controls.Add(Me.Label7)
        Me.GrCompresion.Controls.Add(Me.l_m_37)
        Me.GrCompresion.Controls.Add(Me.Label30)
        Me.GrCompresion.Controls.Add(Me.l_m_36)
        Me.GrCompresion.Controls.Add(Me.Label23)
        Me.GrCompresion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrCompresion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCompresion.Location = New System.Drawing.Point(8, 290)
        Me.GrCompresion.Name = "GrCompresion"
        Me.GrCompresion.Size = New System.Drawing.Size(484, 84)
        Me.GrCompresion.TabIndex = 27
        Me.GrCompresion.TabStop = False
        Me.GrCompresion.Text = "Armado"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label35.Location = New System.Drawing.Point(6, 57)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(49, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Tracción"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label34.Location = New System.Drawing.Point(6, 34)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(62, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Compresión"
        '
        'P_As1
        '
        Me.P_As1.BackColor = System.Drawing.SystemColors.Control
        Me.P_As1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_As1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_As1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_As1.Location = New System.Drawing.Point(142, 56)
        Me.P_As1.Name = "P_As1"
        Me.P_As1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_As1.Size = New System.Drawing.Size(56, 20)
        Me.P_As1.TabIndex = 10
        Me.P_As1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_asfinal_0
        '
        Me.p_asfinal_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_asfinal_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_asfinal_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_asfinal_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_asfinal_0.Location = New System.Drawing.Point(410, 56)
        Me.p_asfinal_0.Name = "p_asfinal_0"
        Me.p_asfinal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_asfinal_0.Size = New System.Drawing.Size(68, 20)
        Me.p_asfinal_0.TabIndex = 15
        Me.p_asfinal_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CoDiametroT
        '
        Me.CoDiametroT.BackColor = System.Drawing.Color.White
        Me.CoDiametroT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroT.Location = New System.Drawing.Point(326, 56)
        Me.CoDiametroT.Name = "CoDiametroT"
        Me.CoDiametroT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroT.Size = New System.Drawing.Size(60, 21)
        Me.CoDiametroT.TabIndex = 13
        '
        'P_As2
        '
        Me.P_As2.BackColor = System.Drawing.SystemColors.Control
        Me.P_As2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_As2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_As2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_As2.Location = New System.Drawing.Point(142, 31)
        Me.P_As2.Name = "P_As2"
        Me.P_As2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_As2.Size = New System.Drawing.Size(56, 20)
        Me.P_As2.TabIndex = 2
        Me.P_As2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_asmax_0
        '
        Me.p_asmax_0.BackColor = System.Drawing.SystemColors.Control
        Me.p_asmax_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_asmax_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_asmax_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_asmax_0.Location = New System.Drawing.Point(201, 56)
        Me.p_asmax_0.Name = "p_asmax_0"
        Me.p_asmax_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_asmax_0.Size = New System.Drawing.Size(56, 20)
        Me.p_asmax_0.TabIndex = 11
        Me.p_asmax_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        't_nt_0
        '
        Me.t_nt_0.AcceptsReturn = True
        Me.t_nt_0.BackColor = System.Drawing.Color.White
        Me.t_nt_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nt_0.Location = New System.Drawing.Point(263, 56)
        Me.t_nt_0.MaxLength = 0
        Me.t_nt_0.Name = "t_nt_0"
        Me.t_nt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nt_0.Size = New System.Drawing.Size(57, 20)
        Me.t_nt_0.TabIndex = 12
        '
        'CoDiametroC
        '
        Me.CoDiametroC.BackColor = System.Drawing.Color.White
        Me.CoDiametroC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroC.Location = New System.Drawing.Point(326, 31)
        Me.CoDiametroC.Name = "CoDiametroC"
        Me.CoDiametroC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroC.Size = New System.Drawing.Size(60, 21)
        Me.CoDiametroC.TabIndex = 5
        '
        'p_asfinal_1
        '
        Me.p_asfinal_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_asfinal_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_asfinal_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_asfinal_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_asfinal_1.Location = New System.Drawing.Point(410, 31)
        Me.p_asfinal_1.Name = "p_asfinal_1"
        Me.p_asfinal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_asfinal_1.Size = New System.Drawing.Size(68, 20)
        Me.p_asfinal_1.TabIndex = 7
        Me.p_asfinal_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'p_AsMax_1
        '
        Me.p_AsMax_1.BackColor = System.Drawing.SystemColors.Control
        Me.p_AsMax_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_AsMax_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_AsMax_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.p_AsMax_1.Location = New System.Drawing.Point(201, 31)
        Me.p_AsMax_1.Name = "p_AsMax_1"
        Me.p_AsMax_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_AsMax_1.Size = New System.Drawing.Size(56, 20)
        Me.p_AsMax_1.TabIndex = 3
        Me.p_AsMax_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        't_nt_1
        '
        Me.t_nt_1.AcceptsReturn = True
        Me.t_nt_1.BackColor = System.Drawing.Color.White
        Me.t_nt_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nt_1.Location = New System.Drawing.Point(263, 31)
        Me.t_nt_1.MaxLength = 0
        Me.t_nt_1.Name = "t_nt_1"
        Me.t_nt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nt_1.Size = New System.Drawing.Size(57, 20)
        Me.t_nt_1.TabIndex = 4
        '
        'P_Us1
        '
        Me.P_Us1.BackColor = System.Drawing.SystemColors.Control
        Me.P_Us1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Us1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Us1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Us1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Us1.Location = New System.Drawing.Point(71, 56)
        Me.P_Us1.Name = "P_Us1"
        Me.P_Us1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Us1.Size = New System.Drawing.Size(68, 20)
        Me.P_Us1.TabIndex = 9
        Me.P_Us1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Us2
        '
        Me.P_Us2.BackColor = System.Drawing.SystemColors.Control
        Me.P_Us2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Us2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Us2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Us2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Us2.Location = New System.Drawing.Point(71, 31)
        Me.P_Us2.Name = "P_Us2"
        Me.P_Us2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Us2.Size = New System.Drawing.Size(68, 20)
        Me.P_Us2.TabIndex = 1
        Me.P_Us2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_19
        '
        Me.l_m_19.AutoSize = True
        Me.l_m_19.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_19.Location = New System.Drawing.Point(68, 16)
        Me.l_m_19.Name = "l_m_19"
        Me.l_m_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_19.Size = New System.Drawing.Size(43, 13)
        Me.l_m_19.TabIndex = 107
        Me.l_m_19.Text = "Us (kN)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(139, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(56, 13)
        Me.Label32.TabIndex = 143
        Me.Label32.Text = "As cálculo"
        '
        'l_m_39
        '
        Me.l_m_39.AutoSize = True
        Me.l_m_39.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_39.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_39.Location = New System.Drawing.Point(198, 16)
        Me.l_m_39.Name = "l_m_39"
        Me.l_m_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_39.Size = New System.Drawing.Size(56, 13)
        Me.l_m_39.TabIndex = 121
        Me.l_m_39.Text = "As mínima"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(259, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Nº redondos"
        '
        'l_m_37
        '
        Me.l_m_37.AutoSize = True
        Me.l_m_37.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_37.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_37.Location = New System.Drawing.Point(329, 16)
        Me.l_m_37.Name = "l_m_37"
        Me.l_m_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_37.Size = New System.Drawing.Size(37, 13)
        Me.l_m_37.TabIndex = 122
        Me.l_m_37.Text = "Ø(mm)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(409, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(67, 13)
        Me.Label30.TabIndex = 141
        Me.Label30.Text = "As final (cm²)"
        '
        'l_m_36
        '
        Me.l_m_36.AutoSize = True
        Me.l_m_36.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_36.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_36.Location = New System.Drawing.Point(387, 34)
        Me.l_m_36.Name = "l_m_36"
        Me.l_m_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_36.Size = New System.Drawing.Size(21, 14)
        Me.l_m_36.TabIndex = 6
        Me.l_m_36.Text = "—>"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(387, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(24, 17)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "—>"
        '
        'l_m_56
        '
        Me.l_m_56.AutoSize = True
        Me.l_m_56.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_56.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_56.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_56.Location = New System.Drawing.Point(27, 82)
        Me.l_m_56.Name = "l_m_56"
        Me.l_m_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_56.Size = New System.Drawing.Size(14, 16)
        Me.l_m_56.TabIndex = 10
        Me.l_m_56.Text = "r"
        '
        'l_m_54
        '
        Me.l_m_54.AutoSize = True
        Me.l_m_54.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_54.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_54.Location = New System.Drawing.Point(297, 42)
        Me.l_m_54.Name = "l_m_54"
        Me.l_m_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_54.Size = New System.Drawing.Size(15, 13)
        Me.l_m_54.TabIndex = 20
        Me.l_m_54.Text = "m"
        '
        'LUcAlmaUd
        '
        Me.LUcAlmaUd.AutoSize = True
        Me.LUcAlmaUd.BackColor = System.Drawing.SystemColors.Control
        Me.LUcAlmaUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUcAlmaUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUcAlmaUd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LUcAlmaUd.Location = New System.Drawing.Point(164, 64)
        Me.LUcAlmaUd.Name = "LUcAlmaUd"
        Me.LUcAlmaUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUcAlmaUd.Size = New System.Drawing.Size(21, 13)
        Me.LUcAlmaUd.TabIndex = 8
        Me.LUcAlmaUd.Text = "kN"
        '
        'LUcAlaUd
        '
        Me.LUcAlaUd.AutoSize = True
        Me.LUcAlaUd.BackColor = System.Drawing.SystemColors.Control
        Me.LUcAlaUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUcAlaUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUcAlaUd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LUcAlaUd.Location = New System.Drawing.Point(164, 42)
        Me.LUcAlaUd.Name = "LUcAlaUd"
        Me.LUcAlaUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUcAlaUd.Size = New System.Drawing.Size(21, 13)
        Me.LUcAlaUd.TabIndex = 5
        Me.LUcAlaUd.Text = "kN"
        '
        'l_m_16
        '
        Me.l_m_16.AutoSize = True
        Me.l_m_16.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_16.Location = New System.Drawing.Point(297, 20)
        Me.l_m_16.Name = "l_m_16"
        Me.l_m_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_16.Size = New System.Drawing.Size(15, 13)
        Me.l_m_16.TabIndex = 17
        Me.l_m_16.Text = "m"
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(164, 20)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(15, 13)
        Me.l_m_14.TabIndex = 2
        Me.l_m_14.Text = "m"
        '
        'P_Xfn
        '
        Me.P_Xfn.BackColor = System.Drawing.SystemColors.Control
        Me.P_Xfn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Xfn.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Xfn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_Xfn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Xfn.Location = New System.Drawing.Point(246, 38)
        Me.P_Xfn.Name = "P_Xfn"
        Me.P_Xfn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Xfn.Size = New System.Drawing.Size(50, 21)
        Me.P_Xfn.TabIndex = 19
        Me.P_Xfn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_dPrima
        '
        Me.P_dPrima.BackColor = System.Drawing.SystemColors.Control
        Me.P_dPrima.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_dPrima.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_dPrima.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_dPrima.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_dPrima.Location = New System.Drawing.Point(246, 16)
        Me.P_dPrima.Name = "P_dPrima"
        Me.P_dPrima.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_dPrima.Size = New System.Drawing.Size(50, 21)
        Me.P_dPrima.TabIndex = 16
        Me.P_dPrima.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.SystemColors.Control
        Me.P_d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_d.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P_d.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_d.Location = New System.Drawing.Point(84, 16)
        Me.P_d.Name = "P_d"
        Me.P_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_d.Size = New System.Drawing.Size(76, 21)
        Me.P_d.TabIndex = 1
        Me.P_d.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_59
        '
        Me.l_m_59.AutoSize = True
        Me.l_m_59.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_59.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_59.Location = New System.Drawing.Point(192, 64)
        Me.l_m_59.Name = "l_m_59"
        Me.l_m_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_59.Size = New System.Drawing.Size(45, 13)
        Me.l_m_59.TabIndex = 14
        Me.l_m_59.Text = "Dominio"
        '
        'l_m_58
        '
        Me.l_m_58.AutoSize = True
        Me.l_m_58.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_58.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_58.Location = New System.Drawing.Point(12, 86)
        Me.l_m_58.Name = "l_m_58"
        Me.l_m_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_58.Size = New System.Drawing.Size(18, 13)
        Me.l_m_58.TabIndex = 9
        Me.l_m_58.Text = "1/"
        '
        'l_m_53
        '
        Me.l_m_53.AutoSize = True
        Me.l_m_53.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_53.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_53.Location = New System.Drawing.Point(206, 42)
        Me.l_m_53.Name = "l_m_53"
        Me.l_m_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_53.Size = New System.Drawing.Size(30, 13)
        Me.l_m_53.TabIndex = 18
        Me.l_m_53.Text = "x f.n."
        '
        'LUcAlma
        '
        Me.LUcAlma.AutoSize = True
        Me.LUcAlma.BackColor = System.Drawing.SystemColors.Control
        Me.LUcAlma.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUcAlma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUcAlma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LUcAlma.Location = New System.Drawing.Point(8, 64)
        Me.LUcAlma.Name = "LUcAlma"
        Me.LUcAlma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUcAlma.Size = New System.Drawing.Size(49, 13)
        Me.LUcAlma.TabIndex = 6
        Me.LUcAlma.Text = "Uc alma "
        '
        'l_com
        '
        Me.l_com.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.l_com.BackColor = System.Drawing.SystemColors.Control
        Me.l_com.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_com.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_com.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_com.Location = New System.Drawing.Point(495, 343)
        Me.l_com.Name = "l_com"
        Me.l_com.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_com.Size = New System.Drawing.Size(188, 17)
        Me.l_com.TabIndex = 108
        Me.l_com.Text = "--"
        '
        'LUcAla
        '
        Me.LUcAla.AutoSize = True
        Me.LUcAla.BackColor = System.Drawing.SystemColors.Control
        Me.LUcAla.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUcAla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUcAla.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LUcAla.Location = New System.Drawing.Point(8, 42)
        Me.LUcAla.Name = "LUcAla"
        Me.LUcAla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUcAla.Size = New System.Drawing.Size(41, 13)
        Me.LUcAla.TabIndex = 3
        Me.LUcAla.Text = "Uc ala "
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(222, 20)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(15, 13)
        Me.l_m_13.TabIndex = 15
        Me.l_m_13.Text = "d'"
        '
        'l_m_10
        '
        Me.l_m_10.AutoSize = True
        Me.l_m_10.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_10.Location = New System.Drawing.Point(8, 20)
        Me.l_m_10.Name = "l_m_10"
        Me.l_m_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_10.Size = New System.Drawing.Size(66, 13)
        Me.l_m_10.TabIndex = 0
        Me.l_m_10.Text = "Canto util   d"
        '
        'PictDef
        '
        Me.PictDef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictDef.BackColor = System.Drawing.Color.White
        Me.PictDef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictDef.Location = New System.Drawing.Point(539, 16)
        Me.PictDef.Name = "PictDef"
        Me.PictDef.Size = New System.Drawing.Size(144, 257)
        Me.PictDef.TabIndex = 145
        Me.PictDef.TabStop = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(8, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(73, 17)
        Me.Label28.TabIndex = 103
        Me.Label28.Text = "Canto util d ="
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator4, Me.ToolStripSplitButton1, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cortante, Me.TSB_Fisuracion, Me.TSB_InerciaFisurada, Me.TSB_DiagramaNM, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 25)
        Me.ToolStrip1.TabIndex = 0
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton1.Text = "Opciones"
        Me.ToolStripSplitButton1.Visible = False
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
        'TSB_Fisuracion
        '
        Me.TSB_Fisuracion.Image = My.Resources.Resources.Fisuracion
        Me.TSB_Fisuracion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Fisuracion.Name = "TSB_Fisuracion"
        Me.TSB_Fisuracion.Size = New System.Drawing.Size(75, 22)
        Me.TSB_Fisuracion.Text = "Fisuración"
        '
        'TSB_InerciaFisurada
        '
        Me.TSB_InerciaFisurada.Image = My.Resources.Resources.SECCION
        Me.TSB_InerciaFisurada.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_InerciaFisurada.Name = "TSB_InerciaFisurada"
        Me.TSB_InerciaFisurada.Size = New System.Drawing.Size(102, 22)
        Me.TSB_InerciaFisurada.Text = "Inercia fisurada"
        '
        'TSB_DiagramaNM
        '
        Me.TSB_DiagramaNM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_DiagramaNM.Image = CType(resources.GetObject("TSB_DiagramaNM.Image"), System.Drawing.Image)
        Me.TSB_DiagramaNM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DiagramaNM.Name = "TSB_DiagramaNM"
        Me.TSB_DiagramaNM.Size = New System.Drawing.Size(30, 22)
        Me.TSB_DiagramaNM.Text = "N-M"
        Me.TSB_DiagramaNM.ToolTipText = "Diagrama N-M de la sección actual"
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
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 625)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(700, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(19, 17)
        Me.LInfo.Text = "..."
        '
        'GrEsfuerzos
        '
        Me.GrEsfuerzos.Controls.Add(Me.LUds)
        Me.GrEsfuerzos.Controls.Add(Me.LMd)
        Me.GrEsfuerzos.Controls.Add(Me.CoUds)
        Me.GrEsfuerzos.Controls.Add(Me.t_md)
        Me.GrEsfuerzos.Controls.Add(Me.l_m_12)
        Me.GrEsfuerzos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrEsfuerzos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEsfuerzos.Location = New System.Drawing.Point(528, 42)
        Me.GrEsfuerzos.Name = "GrEsfuerzos"
        Me.GrEsfuerzos.Size = New System.Drawing.Size(152, 80)
        Me.GrEsfuerzos.TabIndex = 4
        Me.GrEsfuerzos.TabStop = False
        Me.GrEsfuerzos.Text = "Esfuerzos"
        '
        'LUds
        '
        Me.LUds.BackColor = System.Drawing.SystemColors.Control
        Me.LUds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUds.Location = New System.Drawing.Point(92, 48)
        Me.LUds.Name = "LUds"
        Me.LUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUds.Size = New System.Drawing.Size(49, 21)
        Me.LUds.TabIndex = 4
        Me.LUds.Text = "m·kN"
        '
        'LMd
        '
        Me.LMd.BackColor = System.Drawing.SystemColors.Control
        Me.LMd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMd.Location = New System.Drawing.Point(32, 48)
        Me.LMd.Name = "LMd"
        Me.LMd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMd.Size = New System.Drawing.Size(57, 21)
        Me.LMd.TabIndex = 3
        Me.LMd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CoUds
        '
        Me.CoUds.BackColor = System.Drawing.SystemColors.Window
        Me.CoUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUds.Location = New System.Drawing.Point(92, 24)
        Me.CoUds.Name = "CoUds"
        Me.CoUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUds.Size = New System.Drawing.Size(49, 21)
        Me.CoUds.TabIndex = 2
        '
        't_md
        '
        Me.t_md.AcceptsReturn = True
        Me.t_md.BackColor = System.Drawing.Color.White
        Me.t_md.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_md.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_md.Location = New System.Drawing.Point(32, 24)
        Me.t_md.MaxLength = 0
        Me.t_md.Name = "t_md"
        Me.t_md.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_md.Size = New System.Drawing.Size(57, 20)
        Me.t_md.TabIndex = 1
        '
        'l_m_12
        '
        Me.l_m_12.AutoSize = True
        Me.l_m_12.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_12.Location = New System.Drawing.Point(8, 28)
        Me.l_m_12.Name = "l_m_12"
        Me.l_m_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_12.Size = New System.Drawing.Size(22, 13)
        Me.l_m_12.TabIndex = 0
        Me.l_m_12.Text = "Md"
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(220, 42)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(304, 81)
        Me.FrMaterial.TabIndex = 3
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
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
        Me.BHormigon.Size = New System.Drawing.Size(160, 23)
        Me.BHormigon.TabIndex = 0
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
        Me.BAcero.Size = New System.Drawing.Size(160, 23)
        Me.BAcero.TabIndex = 4
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(252, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 3
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(252, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 7
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(172, 56)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(21, 13)
        Me.l_m_8.TabIndex = 5
        Me.l_m_8.Text = "fyd"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(172, 28)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(22, 13)
        Me.l_m_9.TabIndex = 1
        Me.l_m_9.Text = "fcd"
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(196, 24)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(53, 21)
        Me.LFcd.TabIndex = 2
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(196, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(53, 21)
        Me.LFyd.TabIndex = 6
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabSeccion
        '
        Me.TabSeccion.Controls.Add(Me.TabRectangular)
        Me.TabSeccion.Controls.Add(Me.TabSeccionT)
        Me.TabSeccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSeccion.Location = New System.Drawing.Point(8, 42)
        Me.TabSeccion.Name = "TabSeccion"
        Me.TabSeccion.SelectedIndex = 147
        Me.TabSeccion.Size = New System.Drawing.Size(204, 152)
        Me.TabSeccion.TabIndex = 2
        '
        'TabRectangular
        '
        Me.TabRectangular.Controls.Add(Me.GroupBox1)
        Me.TabRectangular.Location = New System.Drawing.Point(4, 22)
        Me.TabRectangular.Name = "TabRectangular"
        Me.TabRectangular.Size = New System.Drawing.Size(196, 126)
        Me.TabRectangular.TabIndex = 0
        Me.TabRectangular.Text = "Sección rectangular"
        Me.TabRectangular.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.TAncho)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TCanto)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 116)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sección rectangular"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(152, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "m"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(152, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(15, 13)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "m"
        '
        'TAncho
        '
        Me.TAncho.AcceptsReturn = True
        Me.TAncho.BackColor = System.Drawing.Color.White
        Me.TAncho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TAncho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAncho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAncho.Location = New System.Drawing.Point(68, 35)
        Me.TAncho.MaxLength = 0
        Me.TAncho.Name = "TAncho"
        Me.TAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAncho.Size = New System.Drawing.Size(80, 20)
        Me.TAncho.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(20, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Ancho"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(20, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Canto"
        '
        'TCanto
        '
        Me.TCanto.AcceptsReturn = True
        Me.TCanto.BackColor = System.Drawing.Color.White
        Me.TCanto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCanto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCanto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCanto.Location = New System.Drawing.Point(68, 56)
        Me.TCanto.MaxLength = 0
        Me.TCanto.Name = "TCanto"
        Me.TCanto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCanto.Size = New System.Drawing.Size(80, 20)
        Me.TCanto.TabIndex = 4
        '
        'TabSeccionT
        '
        Me.TabSeccionT.Controls.Add(Me.GrSeccion)
        Me.TabSeccionT.Location = New System.Drawing.Point(4, 22)
        Me.TabSeccionT.Name = "TabSeccionT"
        Me.TabSeccionT.Size = New System.Drawing.Size(196, 126)
        Me.TabSeccionT.TabIndex = 1
        Me.TabSeccionT.Text = "Sección T"
        Me.TabSeccionT.UseVisualStyleBackColor = True
        '
        'GrSeccion
        '
        Me.GrSeccion.Controls.Add(Me.t_st_4)
        Me.GrSeccion.Controls.Add(Me.l_m_7)
        Me.GrSeccion.Controls.Add(Me.Label4)
        Me.GrSeccion.Controls.Add(Me.t_st_3)
        Me.GrSeccion.Controls.Add(Me.l_l_3)
        Me.GrSeccion.Controls.Add(Me.Label2)
        Me.GrSeccion.Controls.Add(Me.l_m_50)
        Me.GrSeccion.Controls.Add(Me.t_st_2)
        Me.GrSeccion.Controls.Add(Me.l_l_2)
        Me.GrSeccion.Controls.Add(Me.Label1)
        Me.GrSeccion.Controls.Add(Me.l_m_49)
        Me.GrSeccion.Controls.Add(Me.t_st_1)
        Me.GrSeccion.Controls.Add(Me.l_l_1)
        Me.GrSeccion.Controls.Add(Me.l_m_1)
        Me.GrSeccion.Controls.Add(Me.l_alto)
        Me.GrSeccion.Controls.Add(Me.t_st_0)
        Me.GrSeccion.Controls.Add(Me.l_l_0)
        Me.GrSeccion.Controls.Add(Me.l_m_0)
        Me.GrSeccion.Controls.Add(Me.l_ancho)
        Me.GrSeccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrSeccion.Location = New System.Drawing.Point(4, 4)
        Me.GrSeccion.Name = "GrSeccion"
        Me.GrSeccion.Size = New System.Drawing.Size(188, 120)
        Me.GrSeccion.TabIndex = 0
        Me.GrSeccion.TabStop = False
        Me.GrSeccion.Text = "Seccion"
        '
        't_st_4
        '
        Me.t_st_4.AcceptsReturn = True
        Me.t_st_4.BackColor = System.Drawing.Color.White
        Me.t_st_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_st_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_st_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_st_4.Location = New System.Drawing.Point(116, 99)
        Me.t_st_4.MaxLength = 0
        Me.t_st_4.Name = "t_st_4"
        Me.t_st_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_st_4.Size = New System.Drawing.Size(45, 20)
        Me.t_st_4.TabIndex = 13
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.Color.Transparent
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(164, 99)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(15, 13)
        Me.l_m_7.TabIndex = 120
        Me.l_m_7.Text = "m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(8, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Anchura inferior"
        '
        't_st_3
        '
        Me.t_st_3.AcceptsReturn = True
        Me.t_st_3.BackColor = System.Drawing.Color.White
        Me.t_st_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_st_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_st_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_st_3.Location = New System.Drawing.Point(116, 78)
        Me.t_st_3.MaxLength = 0
        Me.t_st_3.Name = "t_st_3"
        Me.t_st_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_st_3.Size = New System.Drawing.Size(45, 20)
        Me.t_st_3.TabIndex = 11
        '
        'l_l_3
        '
        Me.l_l_3.AutoSize = True
        Me.l_l_3.BackColor = System.Drawing.Color.Transparent
        Me.l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_3.Location = New System.Drawing.Point(92, 78)
        Me.l_l_3.Name = "l_l_3"
        Me.l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_3.Size = New System.Drawing.Size(21, 13)
        Me.l_l_3.TabIndex = 10
        Me.l_l_3.Text = "bw"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(8, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Espesor alma"
        '
        'l_m_50
        '
        Me.l_m_50.AutoSize = True
        Me.l_m_50.BackColor = System.Drawing.Color.Transparent
        Me.l_m_50.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_50.Location = New System.Drawing.Point(164, 78)
        Me.l_m_50.Name = "l_m_50"
        Me.l_m_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_50.Size = New System.Drawing.Size(15, 13)
        Me.l_m_50.TabIndex = 118
        Me.l_m_50.Text = "m"
        '
        't_st_2
        '
        Me.t_st_2.AcceptsReturn = True
        Me.t_st_2.BackColor = System.Drawing.Color.White
        Me.t_st_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_st_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_st_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_st_2.Location = New System.Drawing.Point(116, 57)
        Me.t_st_2.MaxLength = 0
        Me.t_st_2.Name = "t_st_2"
        Me.t_st_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_st_2.Size = New System.Drawing.Size(45, 20)
        Me.t_st_2.TabIndex = 8
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.Color.Transparent
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_2.Location = New System.Drawing.Point(92, 57)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(16, 13)
        Me.l_l_2.TabIndex = 7
        Me.l_l_2.Text = "hf"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(8, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Espesor ala"
        '
        'l_m_49
        '
        Me.l_m_49.AutoSize = True
        Me.l_m_49.BackColor = System.Drawing.Color.Transparent
        Me.l_m_49.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_49.Location = New System.Drawing.Point(164, 57)
        Me.l_m_49.Name = "l_m_49"
        Me.l_m_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_49.Size = New System.Drawing.Size(15, 13)
        Me.l_m_49.TabIndex = 114
        Me.l_m_49.Text = "m"
        '
        't_st_1
        '
        Me.t_st_1.AcceptsReturn = True
        Me.t_st_1.BackColor = System.Drawing.Color.White
        Me.t_st_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_st_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_st_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_st_1.Location = New System.Drawing.Point(116, 36)
        Me.t_st_1.MaxLength = 0
        Me.t_st_1.Name = "t_st_1"
        Me.t_st_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_st_1.Size = New System.Drawing.Size(45, 20)
        Me.t_st_1.TabIndex = 5
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.Color.Transparent
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_1.Location = New System.Drawing.Point(92, 36)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(13, 13)
        Me.l_l_1.TabIndex = 4
        Me.l_l_1.Text = "h"
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.Color.Transparent
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(164, 36)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(15, 13)
        Me.l_m_1.TabIndex = 110
        Me.l_m_1.Text = "m"
        '
        'l_alto
        '
        Me.l_alto.AutoSize = True
        Me.l_alto.BackColor = System.Drawing.Color.Transparent
        Me.l_alto.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_alto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_alto.Location = New System.Drawing.Point(8, 36)
        Me.l_alto.Name = "l_alto"
        Me.l_alto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_alto.Size = New System.Drawing.Size(58, 13)
        Me.l_alto.TabIndex = 3
        Me.l_alto.Text = "Canto total"
        '
        't_st_0
        '
        Me.t_st_0.AcceptsReturn = True
        Me.t_st_0.BackColor = System.Drawing.Color.White
        Me.t_st_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_st_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_st_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_st_0.Location = New System.Drawing.Point(116, 15)
        Me.t_st_0.MaxLength = 0
        Me.t_st_0.Name = "t_st_0"
        Me.t_st_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_st_0.Size = New System.Drawing.Size(45, 20)
        Me.t_st_0.TabIndex = 2
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.Color.Transparent
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_l_0.Location = New System.Drawing.Point(92, 15)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(19, 13)
        Me.l_l_0.TabIndex = 1
        Me.l_l_0.Text = "be"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.Color.Transparent
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(164, 15)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(15, 13)
        Me.l_m_0.TabIndex = 106
        Me.l_m_0.Text = "m"
        '
        'l_ancho
        '
        Me.l_ancho.AutoSize = True
        Me.l_ancho.BackColor = System.Drawing.Color.Transparent
        Me.l_ancho.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_ancho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_ancho.Location = New System.Drawing.Point(8, 16)
        Me.l_ancho.Name = "l_ancho"
        Me.l_ancho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_ancho.Size = New System.Drawing.Size(69, 13)
        Me.l_ancho.TabIndex = 0
        Me.l_ancho.Text = "Ancho eficaz"
        '
        'GrOtrosDatos
        '
        Me.GrOtrosDatos.Controls.Add(Me.CoSituacion)
        Me.GrOtrosDatos.Controls.Add(Me.Label25)
        Me.GrOtrosDatos.Controls.Add(Me.Label11)
        Me.GrOtrosDatos.Controls.Add(Me.CoDiametroCercos)
        Me.GrOtrosDatos.Controls.Add(Me.Label29)
        Me.GrOtrosDatos.Controls.Add(Me.Label5)
        Me.GrOtrosDatos.Controls.Add(Me.BTipo)
        Me.GrOtrosDatos.Controls.Add(Me.UsCortante)
        Me.GrOtrosDatos.Controls.Add(Me.l_m_5)
        Me.GrOtrosDatos.Controls.Add(Me.Label6)
        Me.GrOtrosDatos.Controls.Add(Me.Label27)
        Me.GrOtrosDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrOtrosDatos.Location = New System.Drawing.Point(220, 124)
        Me.GrOtrosDatos.Name = "GrOtrosDatos"
        Me.GrOtrosDatos.Size = New System.Drawing.Size(460, 70)
        Me.GrOtrosDatos.TabIndex = 5
        Me.GrOtrosDatos.TabStop = False
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(102, 43)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(120, 21)
        Me.CoSituacion.TabIndex = 136
        Me.CoSituacion.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(6, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(95, 13)
        Me.Label25.TabIndex = 135
        Me.Label25.Text = "Situación proyecto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(405, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "mm"
        '
        'CoDiametroCercos
        '
        Me.CoDiametroCercos.BackColor = System.Drawing.Color.White
        Me.CoDiametroCercos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroCercos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDiametroCercos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroCercos.Location = New System.Drawing.Point(324, 16)
        Me.CoDiametroCercos.Name = "CoDiametroCercos"
        Me.CoDiametroCercos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroCercos.Size = New System.Drawing.Size(76, 21)
        Me.CoDiametroCercos.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(6, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(89, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Tipo de elemento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(248, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ø cercos"
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(102, 16)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(120, 24)
        Me.BTipo.TabIndex = 1
        Me.BTipo.Text = "Viga"
        Me.BTipo.UseVisualStyleBackColor = False
        '
        'UsCortante
        '
        Me.UsCortante.AcceptsReturn = True
        Me.UsCortante.BackColor = System.Drawing.Color.White
        Me.UsCortante.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UsCortante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsCortante.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UsCortante.Location = New System.Drawing.Point(324, 40)
        Me.UsCortante.MaxLength = 0
        Me.UsCortante.Name = "UsCortante"
        Me.UsCortante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UsCortante.Size = New System.Drawing.Size(76, 20)
        Me.UsCortante.TabIndex = 8
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(260, 44)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(62, 13)
        Me.l_m_5.TabIndex = 7
        Me.l_m_5.Text = "Tr. cortante"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(405, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "kN"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(247, 41)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(18, 19)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "D"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(20, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Título"
        '
        'TTitulo
        '
        Me.TTitulo.AcceptsReturn = True
        Me.TTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTitulo.BackColor = System.Drawing.Color.White
        Me.TTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTitulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTitulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTitulo.Location = New System.Drawing.Point(67, 16)
        Me.TTitulo.MaxLength = 0
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTitulo.Size = New System.Drawing.Size(613, 20)
        Me.TTitulo.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TTitulo)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.GrOtrosDatos)
        Me.GroupBox2.Controls.Add(Me.TabSeccion)
        Me.GroupBox2.Controls.Add(Me.FrMaterial)
        Me.GroupBox2.Controls.Add(Me.GrEsfuerzos)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(688, 205)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "D A T O S"
        '
        'FFlexionSimpleT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(700, 647)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GrResultados)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FFlexionSimpleT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dimensionamiento a flexión simple"
        Me.GrResultados.ResumeLayout(False)
        Me.GrResultados.PerformLayout()
        Me.GrMinimosMecanicos.ResumeLayout(False)
        Me.GrMinimosMecanicos.PerformLayout()
        Me.GrMinimosGeometricos.ResumeLayout(False)
        Me.GrMinimosGeometricos.PerformLayout()
        CType(Me.PictSeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrComprobacion.ResumeLayout(False)
        Me.GrComprobacion.PerformLayout()
        Me.GrCompresion.ResumeLayout(False)
        Me.GrCompresion.PerformLayout()
        CType(Me.PictDef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GrEsfuerzos.ResumeLayout(False)
        Me.GrEsfuerzos.PerformLayout()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.TabSeccion.ResumeLayout(False)
        Me.TabRectangular.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabSeccionT.ResumeLayout(False)
        Me.GrSeccion.ResumeLayout(False)
        Me.GrSeccion.PerformLayout()
        Me.GrOtrosDatos.ResumeLayout(False)
        Me.GrOtrosDatos.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
