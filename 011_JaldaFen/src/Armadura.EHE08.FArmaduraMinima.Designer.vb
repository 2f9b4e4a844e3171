<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FArmaduraMinima
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	
	Public Sub New()
		MyBase.New()
		'Llamada requerida por el Diseñador de Windows Forms.
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents GrTipoElemento As System.Windows.Forms.GroupBox
    Friend WithEvents RaTipo_6 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_5 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RaTipo_0 As System.Windows.Forms.RadioButton
	Friend WithEvents GrMinGeom As System.Windows.Forms.GroupBox
    Public WithEvents TTantoCr As System.Windows.Forms.TextBox
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents P_AsMinGeo_1 As System.Windows.Forms.Label
    Public WithEvents P_AsMinGeo_0 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TTantoTr As System.Windows.Forms.TextBox
    Public WithEvents l_1 As System.Windows.Forms.Label
    Public WithEvents t_ac As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents FrMaterial As System.Windows.Forms.GroupBox
    Public WithEvents LFyd As System.Windows.Forms.Label
    Public WithEvents LFcd As System.Windows.Forms.Label
    Public WithEvents LFycd As System.Windows.Forms.Label
    Public WithEvents BHormigon As System.Windows.Forms.Button
    Public WithEvents BAcero As System.Windows.Forms.Button
    Public WithEvents l_m_1 As System.Windows.Forms.Label
    Public WithEvents l_m_0 As System.Windows.Forms.Label
    Public WithEvents l_m_3 As System.Windows.Forms.Label
    Public WithEvents l_m_2 As System.Windows.Forms.Label
    Public WithEvents l_m_8 As System.Windows.Forms.Label
    Public WithEvents l_m_9 As System.Windows.Forms.Label
	Friend WithEvents GrFlexion As System.Windows.Forms.GroupBox
	Public WithEvents Label47 As System.Windows.Forms.Label
	Public WithEvents P_Asf As System.Windows.Forms.Label
	Public WithEvents Label46 As System.Windows.Forms.Label
	Public WithEvents P_W1 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents t_as1 As System.Windows.Forms.TextBox
    Public WithEvents t_h As System.Windows.Forms.TextBox
    Public WithEvents t_y1 As System.Windows.Forms.TextBox
    Public WithEvents t_i As System.Windows.Forms.TextBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents GrCompresion As System.Windows.Forms.GroupBox
	Public WithEvents P_Cerco As System.Windows.Forms.Label
    Public WithEvents CoDiametroC As System.Windows.Forms.ComboBox
	Public WithEvents P_Sepa As System.Windows.Forms.Label
	Public WithEvents cm As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents P_M As System.Windows.Forms.Label
    Public WithEvents P_Asc_1 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents P_Asc_0 As System.Windows.Forms.Label
    Public WithEvents t_nd As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents GrTraccion As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents P_Ast As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents TabC As System.Windows.Forms.TabControl
	Friend WithEvents TabFlexion As System.Windows.Forms.TabPage
	Friend WithEvents TabCompresion As System.Windows.Forms.TabPage
	Friend WithEvents TabTraccion As System.Windows.Forms.TabPage
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TAncho As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents GrCercos As System.Windows.Forms.GroupBox
	Friend WithEvents GrPiel As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents LS_Piel As System.Windows.Forms.Label
	Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Lfctmfl As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents LFctm As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Public WithEvents TNdTraccion As System.Windows.Forms.TextBox
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents LAst_Final As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Seccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Material As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Public WithEvents Label52 As System.Windows.Forms.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrTipoElemento = New System.Windows.Forms.GroupBox()
        Me.RaTipo_6 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_5 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_4 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_3 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_2 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_1 = New System.Windows.Forms.RadioButton()
        Me.RaTipo_0 = New System.Windows.Forms.RadioButton()
        Me.GrMinGeom = New System.Windows.Forms.GroupBox()
        Me.TTantoCr = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.P_AsMinGeo_1 = New System.Windows.Forms.Label()
        Me.P_AsMinGeo_0 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TTantoTr = New System.Windows.Forms.TextBox()
        Me.l_1 = New System.Windows.Forms.Label()
        Me.t_ac = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FrMaterial = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.LFctm = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LFyd = New System.Windows.Forms.Label()
        Me.LFcd = New System.Windows.Forms.Label()
        Me.LFycd = New System.Windows.Forms.Label()
        Me.BHormigon = New System.Windows.Forms.Button()
        Me.BAcero = New System.Windows.Forms.Button()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.GrFlexion = New System.Windows.Forms.GroupBox()
        Me.Lfctmfl = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.P_Asf = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.P_W1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.t_as1 = New System.Windows.Forms.TextBox()
        Me.t_y1 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.t_h = New System.Windows.Forms.TextBox()
        Me.t_i = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GrCompresion = New System.Windows.Forms.GroupBox()
        Me.P_M = New System.Windows.Forms.Label()
        Me.P_Asc_1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.P_Asc_0 = New System.Windows.Forms.Label()
        Me.t_nd = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CoDiametroC = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.P_Cerco = New System.Windows.Forms.Label()
        Me.P_Sepa = New System.Windows.Forms.Label()
        Me.cm = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GrTraccion = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.LAst_Final = New System.Windows.Forms.Label()
        Me.TNdTraccion = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.P_Ast = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TAncho = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFlexion = New System.Windows.Forms.TabPage()
        Me.TabCompresion = New System.Windows.Forms.TabPage()
        Me.TabTraccion = New System.Windows.Forms.TabPage()
        Me.GrCercos = New System.Windows.Forms.GroupBox()
        Me.GrPiel = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LS_Piel = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Seccion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Material = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.GrTipoElemento.SuspendLayout()
        Me.GrMinGeom.SuspendLayout()
        Me.FrMaterial.SuspendLayout()
        Me.GrFlexion.SuspendLayout()
        Me.GrCompresion.SuspendLayout()
        Me.GrTraccion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFlexion.SuspendLayout()
        Me.TabCompresion.SuspendLayout()
        Me.TabTraccion.SuspendLayout()
        Me.GrCercos.SuspendLayout()
        Me.GrPiel.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrTipoElemento
        '
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_6)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_5)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_4)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_3)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_2)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_1)
        Me.GrTipoElemento.Controls.Add(Me.RaTipo_0)
        Me.GrTipoElemento.Controls.Add(Me.GrMinGeom)
        Me.GrTipoElemento.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrTipoElemento.Location = New System.Drawing.Point(12, 256)
        Me.GrTipoElemento.Name = "GrTipoElemento"
        Me.GrTipoElemento.Size = New System.Drawing.Size(322, 194)
        Me.GrTipoElemento.TabIndex = 139
        Me.GrTipoElemento.TabStop = False
        Me.GrTipoElemento.Text = "Tipo de elemento"
        '
        'RaTipo_6
        '
        Me.RaTipo_6.AutoSize = True
        Me.RaTipo_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_6.Location = New System.Drawing.Point(180, 66)
        Me.RaTipo_6.Name = "RaTipo_6"
        Me.RaTipo_6.Size = New System.Drawing.Size(116, 17)
        Me.RaTipo_6.TabIndex = 136
        Me.RaTipo_6.Text = "NERVIO de forjado"
        '
        'RaTipo_5
        '
        Me.RaTipo_5.AutoSize = True
        Me.RaTipo_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_5.Location = New System.Drawing.Point(16, 66)
        Me.RaTipo_5.Name = "RaTipo_5"
        Me.RaTipo_5.Size = New System.Drawing.Size(158, 17)
        Me.RaTipo_5.TabIndex = 135
        Me.RaTipo_5.Text = "ZAPATA o losa cimentación"
        '
        'RaTipo_4
        '
        Me.RaTipo_4.AutoSize = True
        Me.RaTipo_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_4.Location = New System.Drawing.Point(180, 42)
        Me.RaTipo_4.Name = "RaTipo_4"
        Me.RaTipo_4.Size = New System.Drawing.Size(131, 17)
        Me.RaTipo_4.TabIndex = 133
        Me.RaTipo_4.Text = "MUROS (arm. vertical)"
        '
        'RaTipo_3
        '
        Me.RaTipo_3.AutoSize = True
        Me.RaTipo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_3.Location = New System.Drawing.Point(16, 43)
        Me.RaTipo_3.Name = "RaTipo_3"
        Me.RaTipo_3.Size = New System.Drawing.Size(142, 17)
        Me.RaTipo_3.TabIndex = 132
        Me.RaTipo_3.Text = "MUROS (arm. horizontal)"
        '
        'RaTipo_2
        '
        Me.RaTipo_2.AutoSize = True
        Me.RaTipo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_2.Location = New System.Drawing.Point(180, 19)
        Me.RaTipo_2.Name = "RaTipo_2"
        Me.RaTipo_2.Size = New System.Drawing.Size(57, 17)
        Me.RaTipo_2.TabIndex = 131
        Me.RaTipo_2.Text = "VIGAS"
        '
        'RaTipo_1
        '
        Me.RaTipo_1.AutoSize = True
        Me.RaTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_1.Location = New System.Drawing.Point(100, 19)
        Me.RaTipo_1.Name = "RaTipo_1"
        Me.RaTipo_1.Size = New System.Drawing.Size(60, 17)
        Me.RaTipo_1.TabIndex = 130
        Me.RaTipo_1.Text = "LOSAS"
        '
        'RaTipo_0
        '
        Me.RaTipo_0.AutoSize = True
        Me.RaTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTipo_0.Location = New System.Drawing.Point(16, 20)
        Me.RaTipo_0.Name = "RaTipo_0"
        Me.RaTipo_0.Size = New System.Drawing.Size(70, 17)
        Me.RaTipo_0.TabIndex = 129
        Me.RaTipo_0.Text = "PILARES"
        '
        'GrMinGeom
        '
        Me.GrMinGeom.Controls.Add(Me.TTantoCr)
        Me.GrMinGeom.Controls.Add(Me.Label44)
        Me.GrMinGeom.Controls.Add(Me.Label13)
        Me.GrMinGeom.Controls.Add(Me.P_AsMinGeo_1)
        Me.GrMinGeom.Controls.Add(Me.P_AsMinGeo_0)
        Me.GrMinGeom.Controls.Add(Me.Label43)
        Me.GrMinGeom.Controls.Add(Me.Label14)
        Me.GrMinGeom.Controls.Add(Me.TTantoTr)
        Me.GrMinGeom.Controls.Add(Me.l_1)
        Me.GrMinGeom.Location = New System.Drawing.Point(13, 89)
        Me.GrMinGeom.Name = "GrMinGeom"
        Me.GrMinGeom.Size = New System.Drawing.Size(295, 95)
        Me.GrMinGeom.TabIndex = 129
        Me.GrMinGeom.TabStop = False
        Me.GrMinGeom.Text = "Mínimos Geométricos  (EHE08 Art. 42.3.5)"
        '
        'TTantoCr
        '
        Me.TTantoCr.AcceptsReturn = True
        Me.TTantoCr.BackColor = System.Drawing.Color.White
        Me.TTantoCr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTantoCr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTantoCr.Location = New System.Drawing.Point(6, 43)
        Me.TTantoCr.MaxLength = 0
        Me.TTantoCr.Name = "TTantoCr"
        Me.TTantoCr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTantoCr.Size = New System.Drawing.Size(44, 20)
        Me.TTantoCr.TabIndex = 88
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label44.Location = New System.Drawing.Point(218, 67)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(24, 13)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "cm²"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(218, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 86
        Me.Label13.Text = "cm²"
        '
        'P_AsMinGeo_1
        '
        Me.P_AsMinGeo_1.BackColor = System.Drawing.SystemColors.Control
        Me.P_AsMinGeo_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_AsMinGeo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_AsMinGeo_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_AsMinGeo_1.Location = New System.Drawing.Point(151, 45)
        Me.P_AsMinGeo_1.Name = "P_AsMinGeo_1"
        Me.P_AsMinGeo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_AsMinGeo_1.Size = New System.Drawing.Size(64, 21)
        Me.P_AsMinGeo_1.TabIndex = 85
        Me.P_AsMinGeo_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'P_AsMinGeo_0
        '
        Me.P_AsMinGeo_0.BackColor = System.Drawing.SystemColors.Control
        Me.P_AsMinGeo_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_AsMinGeo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_AsMinGeo_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_AsMinGeo_0.Location = New System.Drawing.Point(151, 67)
        Me.P_AsMinGeo_0.Name = "P_AsMinGeo_0"
        Me.P_AsMinGeo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_AsMinGeo_0.Size = New System.Drawing.Size(64, 21)
        Me.P_AsMinGeo_0.TabIndex = 84
        Me.P_AsMinGeo_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label43.Location = New System.Drawing.Point(53, 68)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(81, 13)
        Me.Label43.TabIndex = 72
        Me.Label43.Text = "As (tracción) >="
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(53, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(97, 13)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "As (compresión) >="
        '
        'TTantoTr
        '
        Me.TTantoTr.AcceptsReturn = True
        Me.TTantoTr.BackColor = System.Drawing.Color.White
        Me.TTantoTr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTantoTr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTantoTr.Location = New System.Drawing.Point(6, 65)
        Me.TTantoTr.MaxLength = 0
        Me.TTantoTr.Name = "TTantoTr"
        Me.TTantoTr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTantoTr.Size = New System.Drawing.Size(44, 20)
        Me.TTantoTr.TabIndex = 28
        '
        'l_1
        '
        Me.l_1.AutoSize = True
        Me.l_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_1.Location = New System.Drawing.Point(6, 28)
        Me.l_1.Name = "l_1"
        Me.l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_1.Size = New System.Drawing.Size(49, 13)
        Me.l_1.TabIndex = 27
        Me.l_1.Text = "‰ de Ac"
        '
        't_ac
        '
        Me.t_ac.AcceptsReturn = True
        Me.t_ac.BackColor = System.Drawing.Color.White
        Me.t_ac.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_ac.Enabled = False
        Me.t_ac.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_ac.Location = New System.Drawing.Point(111, 16)
        Me.t_ac.MaxLength = 0
        Me.t_ac.Name = "t_ac"
        Me.t_ac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_ac.Size = New System.Drawing.Size(57, 20)
        Me.t_ac.TabIndex = 137
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(168, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "m²"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(4, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 136
        Me.Label9.Text = "Area hormigón   Ac "
        '
        'FrMaterial
        '
        Me.FrMaterial.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaterial.Controls.Add(Me.CoSituacion)
        Me.FrMaterial.Controls.Add(Me.Label52)
        Me.FrMaterial.Controls.Add(Me.LFctm)
        Me.FrMaterial.Controls.Add(Me.Label7)
        Me.FrMaterial.Controls.Add(Me.Label8)
        Me.FrMaterial.Controls.Add(Me.LFyd)
        Me.FrMaterial.Controls.Add(Me.LFcd)
        Me.FrMaterial.Controls.Add(Me.LFycd)
        Me.FrMaterial.Controls.Add(Me.BHormigon)
        Me.FrMaterial.Controls.Add(Me.BAcero)
        Me.FrMaterial.Controls.Add(Me.l_m_1)
        Me.FrMaterial.Controls.Add(Me.l_m_0)
        Me.FrMaterial.Controls.Add(Me.l_m_3)
        Me.FrMaterial.Controls.Add(Me.l_m_2)
        Me.FrMaterial.Controls.Add(Me.l_m_8)
        Me.FrMaterial.Controls.Add(Me.l_m_9)
        Me.FrMaterial.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaterial.Location = New System.Drawing.Point(217, 39)
        Me.FrMaterial.Name = "FrMaterial"
        Me.FrMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaterial.Size = New System.Drawing.Size(395, 99)
        Me.FrMaterial.TabIndex = 135
        Me.FrMaterial.TabStop = False
        Me.FrMaterial.Text = "&Materiales"
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(102, 76)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(120, 21)
        Me.CoSituacion.TabIndex = 144
        Me.CoSituacion.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label52.Location = New System.Drawing.Point(6, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(95, 13)
        Me.Label52.TabIndex = 143
        Me.Label52.Text = "Situación proyecto"
        '
        'LFctm
        '
        Me.LFctm.BackColor = System.Drawing.SystemColors.Control
        Me.LFctm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFctm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFctm.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFctm.Location = New System.Drawing.Point(297, 24)
        Me.LFctm.Name = "LFctm"
        Me.LFctm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFctm.Size = New System.Drawing.Size(45, 21)
        Me.LFctm.TabIndex = 86
        Me.LFctm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(346, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "N/mm²"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(268, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "fct,m"
        '
        'LFyd
        '
        Me.LFyd.BackColor = System.Drawing.SystemColors.Control
        Me.LFyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFyd.Location = New System.Drawing.Point(177, 52)
        Me.LFyd.Name = "LFyd"
        Me.LFyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFyd.Size = New System.Drawing.Size(45, 21)
        Me.LFyd.TabIndex = 77
        Me.LFyd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LFcd
        '
        Me.LFcd.BackColor = System.Drawing.SystemColors.Control
        Me.LFcd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFcd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFcd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFcd.Location = New System.Drawing.Point(177, 24)
        Me.LFcd.Name = "LFcd"
        Me.LFcd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFcd.Size = New System.Drawing.Size(45, 21)
        Me.LFcd.TabIndex = 78
        Me.LFcd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LFycd
        '
        Me.LFycd.BackColor = System.Drawing.SystemColors.Control
        Me.LFycd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFycd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFycd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFycd.Location = New System.Drawing.Point(297, 52)
        Me.LFycd.Name = "LFycd"
        Me.LFycd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFycd.Size = New System.Drawing.Size(45, 21)
        Me.LFycd.TabIndex = 83
        Me.LFycd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.BHormigon.Size = New System.Drawing.Size(152, 23)
        Me.BHormigon.TabIndex = 76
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
        Me.BAcero.Size = New System.Drawing.Size(152, 23)
        Me.BAcero.TabIndex = 75
        Me.BAcero.UseVisualStyleBackColor = False
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(346, 56)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(39, 13)
        Me.l_m_1.TabIndex = 85
        Me.l_m_1.Text = "N/mm²"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(268, 56)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(30, 13)
        Me.l_m_0.TabIndex = 84
        Me.l_m_0.Text = "fyc,d"
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(222, 28)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(39, 13)
        Me.l_m_3.TabIndex = 82
        Me.l_m_3.Text = "N/mm²"
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(222, 56)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 81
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
        Me.l_m_8.TabIndex = 80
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
        Me.l_m_9.TabIndex = 79
        Me.l_m_9.Text = "fcd"
        '
        'GrFlexion
        '
        Me.GrFlexion.Controls.Add(Me.Lfctmfl)
        Me.GrFlexion.Controls.Add(Me.Label27)
        Me.GrFlexion.Controls.Add(Me.Label47)
        Me.GrFlexion.Controls.Add(Me.Label48)
        Me.GrFlexion.Controls.Add(Me.P_Asf)
        Me.GrFlexion.Controls.Add(Me.Label46)
        Me.GrFlexion.Controls.Add(Me.P_W1)
        Me.GrFlexion.Controls.Add(Me.Label35)
        Me.GrFlexion.Controls.Add(Me.Label34)
        Me.GrFlexion.Controls.Add(Me.t_as1)
        Me.GrFlexion.Controls.Add(Me.t_y1)
        Me.GrFlexion.Controls.Add(Me.Label42)
        Me.GrFlexion.Controls.Add(Me.Label41)
        Me.GrFlexion.Controls.Add(Me.Label40)
        Me.GrFlexion.Controls.Add(Me.Label33)
        Me.GrFlexion.Controls.Add(Me.Label36)
        Me.GrFlexion.Controls.Add(Me.Label31)
        Me.GrFlexion.Controls.Add(Me.Label32)
        Me.GrFlexion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFlexion.Location = New System.Drawing.Point(6, 9)
        Me.GrFlexion.Name = "GrFlexion"
        Me.GrFlexion.Size = New System.Drawing.Size(237, 133)
        Me.GrFlexion.TabIndex = 142
        Me.GrFlexion.TabStop = False
        '
        'Lfctmfl
        '
        Me.Lfctmfl.BackColor = System.Drawing.SystemColors.Control
        Me.Lfctmfl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lfctmfl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lfctmfl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Lfctmfl.Location = New System.Drawing.Point(96, 81)
        Me.Lfctmfl.Name = "Lfctmfl"
        Me.Lfctmfl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lfctmfl.Size = New System.Drawing.Size(75, 21)
        Me.Lfctmfl.TabIndex = 89
        Me.Lfctmfl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(177, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "N/mm²"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(177, 107)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 90
        Me.Label47.Text = "cm²"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(9, 85)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(38, 13)
        Me.Label48.TabIndex = 90
        Me.Label48.Text = "fct,m fl"
        '
        'P_Asf
        '
        Me.P_Asf.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asf.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asf.Location = New System.Drawing.Point(96, 103)
        Me.P_Asf.Name = "P_Asf"
        Me.P_Asf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asf.Size = New System.Drawing.Size(75, 21)
        Me.P_Asf.TabIndex = 89
        Me.P_Asf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(9, 107)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(57, 13)
        Me.Label46.TabIndex = 88
        Me.Label46.Text = "As total >="
        '
        'P_W1
        '
        Me.P_W1.BackColor = System.Drawing.SystemColors.Control
        Me.P_W1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_W1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_W1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_W1.Location = New System.Drawing.Point(96, 59)
        Me.P_W1.Name = "P_W1"
        Me.P_W1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_W1.Size = New System.Drawing.Size(75, 21)
        Me.P_W1.TabIndex = 86
        Me.P_W1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(69, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(24, 13)
        Me.Label35.TabIndex = 76
        Me.Label35.Text = "W1"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(177, 63)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(18, 13)
        Me.Label34.TabIndex = 87
        Me.Label34.Text = "m³"
        '
        't_as1
        '
        Me.t_as1.AcceptsReturn = True
        Me.t_as1.BackColor = System.Drawing.Color.White
        Me.t_as1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_as1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_as1.Location = New System.Drawing.Point(96, 16)
        Me.t_as1.MaxLength = 0
        Me.t_as1.Name = "t_as1"
        Me.t_as1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_as1.Size = New System.Drawing.Size(75, 20)
        Me.t_as1.TabIndex = 82
        '
        't_y1
        '
        Me.t_y1.AcceptsReturn = True
        Me.t_y1.BackColor = System.Drawing.Color.White
        Me.t_y1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_y1.Enabled = False
        Me.t_y1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_y1.Location = New System.Drawing.Point(96, 37)
        Me.t_y1.MaxLength = 0
        Me.t_y1.Name = "t_y1"
        Me.t_y1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_y1.Size = New System.Drawing.Size(75, 20)
        Me.t_y1.TabIndex = 72
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(177, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 85
        Me.Label42.Text = "cm²"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label41.Location = New System.Drawing.Point(72, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(19, 13)
        Me.Label41.TabIndex = 84
        Me.Label41.Text = "As"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(5, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(52, 13)
        Me.Label40.TabIndex = 83
        Me.Label40.Text = "Armadura"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(5, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(58, 13)
        Me.Label33.TabIndex = 78
        Me.Label33.Text = "Dist. tracc."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(5, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(62, 13)
        Me.Label36.TabIndex = 77
        Me.Label36.Text = "Módulo res."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(177, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(15, 13)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "m"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(72, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(18, 13)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "y1"
        '
        't_h
        '
        Me.t_h.AcceptsReturn = True
        Me.t_h.BackColor = System.Drawing.Color.White
        Me.t_h.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_h.Enabled = False
        Me.t_h.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_h.Location = New System.Drawing.Point(111, 37)
        Me.t_h.MaxLength = 0
        Me.t_h.Name = "t_h"
        Me.t_h.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_h.Size = New System.Drawing.Size(57, 20)
        Me.t_h.TabIndex = 79
        '
        't_i
        '
        Me.t_i.AcceptsReturn = True
        Me.t_i.BackColor = System.Drawing.Color.White
        Me.t_i.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_i.Enabled = False
        Me.t_i.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_i.Location = New System.Drawing.Point(111, 79)
        Me.t_i.MaxLength = 0
        Me.t_i.Name = "t_i"
        Me.t_i.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_i.Size = New System.Drawing.Size(57, 20)
        Me.t_i.TabIndex = 68
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(4, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(35, 13)
        Me.Label39.TabIndex = 75
        Me.Label39.Text = "Canto"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label38.Location = New System.Drawing.Point(80, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 81
        Me.Label38.Text = "h"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(168, 40)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(15, 13)
        Me.Label37.TabIndex = 80
        Me.Label37.Text = "m"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(6, 82)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 71
        Me.Label30.Text = "Inercia"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(80, 82)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 70
        Me.Label29.Text = " I"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(168, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "m"
        '
        'GrCompresion
        '
        Me.GrCompresion.Controls.Add(Me.P_M)
        Me.GrCompresion.Controls.Add(Me.P_Asc_1)
        Me.GrCompresion.Controls.Add(Me.Label20)
        Me.GrCompresion.Controls.Add(Me.Label19)
        Me.GrCompresion.Controls.Add(Me.P_Asc_0)
        Me.GrCompresion.Controls.Add(Me.t_nd)
        Me.GrCompresion.Controls.Add(Me.Label18)
        Me.GrCompresion.Controls.Add(Me.Label17)
        Me.GrCompresion.Controls.Add(Me.Label16)
        Me.GrCompresion.Controls.Add(Me.Label15)
        Me.GrCompresion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrCompresion.Location = New System.Drawing.Point(6, 6)
        Me.GrCompresion.Name = "GrCompresion"
        Me.GrCompresion.Size = New System.Drawing.Size(237, 150)
        Me.GrCompresion.TabIndex = 141
        Me.GrCompresion.TabStop = False
        Me.GrCompresion.Text = "(EHE08 Art. 42.3.3)"
        '
        'P_M
        '
        Me.P_M.BackColor = System.Drawing.SystemColors.Control
        Me.P_M.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_M.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_M.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_M.Location = New System.Drawing.Point(8, 92)
        Me.P_M.Name = "P_M"
        Me.P_M.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_M.Size = New System.Drawing.Size(196, 21)
        Me.P_M.TabIndex = 89
        Me.P_M.Text = "Mínimo 6 barras (sep. =< 35 cm)"
        Me.P_M.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'P_Asc_1
        '
        Me.P_Asc_1.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asc_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asc_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asc_1.Location = New System.Drawing.Point(72, 64)
        Me.P_Asc_1.Name = "P_Asc_1"
        Me.P_Asc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asc_1.Size = New System.Drawing.Size(64, 21)
        Me.P_Asc_1.TabIndex = 86
        Me.P_Asc_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(8, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "As total <="
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(140, 67)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "cm²"
        '
        'P_Asc_0
        '
        Me.P_Asc_0.BackColor = System.Drawing.SystemColors.Control
        Me.P_Asc_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Asc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Asc_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Asc_0.Location = New System.Drawing.Point(72, 44)
        Me.P_Asc_0.Name = "P_Asc_0"
        Me.P_Asc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Asc_0.Size = New System.Drawing.Size(64, 21)
        Me.P_Asc_0.TabIndex = 85
        Me.P_Asc_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_nd
        '
        Me.t_nd.AcceptsReturn = True
        Me.t_nd.BackColor = System.Drawing.Color.White
        Me.t_nd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nd.Location = New System.Drawing.Point(72, 20)
        Me.t_nd.MaxLength = 0
        Me.t_nd.Name = "t_nd"
        Me.t_nd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nd.Size = New System.Drawing.Size(65, 20)
        Me.t_nd.TabIndex = 41
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(140, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(21, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "kN"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(31, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Nd ="
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(8, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "As total >="
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(140, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "cm²"
        '
        'CoDiametroC
        '
        Me.CoDiametroC.BackColor = System.Drawing.Color.White
        Me.CoDiametroC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDiametroC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDiametroC.Location = New System.Drawing.Point(77, 17)
        Me.CoDiametroC.Name = "CoDiametroC"
        Me.CoDiametroC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDiametroC.Size = New System.Drawing.Size(52, 21)
        Me.CoDiametroC.TabIndex = 129
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(133, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 90
        Me.Label22.Text = "mm"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(6, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 91
        Me.Label21.Text = "Ø comprimido"
        '
        'P_Cerco
        '
        Me.P_Cerco.BackColor = System.Drawing.SystemColors.Control
        Me.P_Cerco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Cerco.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Cerco.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Cerco.Location = New System.Drawing.Point(77, 39)
        Me.P_Cerco.Name = "P_Cerco"
        Me.P_Cerco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Cerco.Size = New System.Drawing.Size(52, 21)
        Me.P_Cerco.TabIndex = 130
        Me.P_Cerco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'P_Sepa
        '
        Me.P_Sepa.BackColor = System.Drawing.SystemColors.Control
        Me.P_Sepa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Sepa.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Sepa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Sepa.Location = New System.Drawing.Point(77, 60)
        Me.P_Sepa.Name = "P_Sepa"
        Me.P_Sepa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Sepa.Size = New System.Drawing.Size(52, 21)
        Me.P_Sepa.TabIndex = 98
        Me.P_Sepa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cm
        '
        Me.cm.AutoSize = True
        Me.cm.BackColor = System.Drawing.Color.Transparent
        Me.cm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cm.Location = New System.Drawing.Point(132, 62)
        Me.cm.Name = "cm"
        Me.cm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cm.Size = New System.Drawing.Size(21, 13)
        Me.cm.TabIndex = 97
        Me.cm.Text = "cm"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(6, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(64, 13)
        Me.Label25.TabIndex = 96
        Me.Label25.Text = "S cercos <="
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(133, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(23, 13)
        Me.Label24.TabIndex = 94
        Me.Label24.Text = "mm"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(5, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(65, 13)
        Me.Label23.TabIndex = 93
        Me.Label23.Text = "Ø cercos >="
        '
        'GrTraccion
        '
        Me.GrTraccion.Controls.Add(Me.Label50)
        Me.GrTraccion.Controls.Add(Me.Label51)
        Me.GrTraccion.Controls.Add(Me.LAst_Final)
        Me.GrTraccion.Controls.Add(Me.TNdTraccion)
        Me.GrTraccion.Controls.Add(Me.Label26)
        Me.GrTraccion.Controls.Add(Me.Label49)
        Me.GrTraccion.Controls.Add(Me.Label1)
        Me.GrTraccion.Controls.Add(Me.Label12)
        Me.GrTraccion.Controls.Add(Me.Label11)
        Me.GrTraccion.Controls.Add(Me.P_Ast)
        Me.GrTraccion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrTraccion.Location = New System.Drawing.Point(8, 3)
        Me.GrTraccion.Name = "GrTraccion"
        Me.GrTraccion.Size = New System.Drawing.Size(235, 152)
        Me.GrTraccion.TabIndex = 145
        Me.GrTraccion.TabStop = False
        Me.GrTraccion.Text = "(EHE08 Art. 42.3.4)"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label50.Location = New System.Drawing.Point(143, 71)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(24, 13)
        Me.Label50.TabIndex = 94
        Me.Label50.Text = "cm²"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label51.Location = New System.Drawing.Point(3, 71)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(56, 13)
        Me.Label51.TabIndex = 93
        Me.Label51.Text = "As final >="
        '
        'LAst_Final
        '
        Me.LAst_Final.BackColor = System.Drawing.Color.Transparent
        Me.LAst_Final.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAst_Final.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAst_Final.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAst_Final.Location = New System.Drawing.Point(75, 67)
        Me.LAst_Final.Name = "LAst_Final"
        Me.LAst_Final.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAst_Final.Size = New System.Drawing.Size(64, 21)
        Me.LAst_Final.TabIndex = 92
        Me.LAst_Final.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TNdTraccion
        '
        Me.TNdTraccion.AcceptsReturn = True
        Me.TNdTraccion.BackColor = System.Drawing.Color.White
        Me.TNdTraccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNdTraccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNdTraccion.Location = New System.Drawing.Point(76, 44)
        Me.TNdTraccion.MaxLength = 0
        Me.TNdTraccion.Name = "TNdTraccion"
        Me.TNdTraccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNdTraccion.Size = New System.Drawing.Size(64, 20)
        Me.TNdTraccion.TabIndex = 90
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(144, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(21, 13)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "kN"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label49.Location = New System.Drawing.Point(4, 47)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(71, 13)
        Me.Label49.TabIndex = 89
        Me.Label49.Text = "Nd tracción ="
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(4, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(221, 48)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Provista de dos armaduras principales"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(144, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "cm²"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(4, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "As mínima >="
        '
        'P_Ast
        '
        Me.P_Ast.BackColor = System.Drawing.Color.Transparent
        Me.P_Ast.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Ast.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Ast.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Ast.Location = New System.Drawing.Point(76, 20)
        Me.P_Ast.Name = "P_Ast"
        Me.P_Ast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Ast.Size = New System.Drawing.Size(64, 21)
        Me.P_Ast.TabIndex = 85
        Me.P_Ast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.P1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TAncho)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.t_ac)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.t_h)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.t_i)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(12, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(199, 186)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sección"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(4, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "Ancho"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(80, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "b"
        '
        'TAncho
        '
        Me.TAncho.AcceptsReturn = True
        Me.TAncho.BackColor = System.Drawing.Color.White
        Me.TAncho.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAncho.Enabled = False
        Me.TAncho.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAncho.Location = New System.Drawing.Point(111, 58)
        Me.TAncho.MaxLength = 0
        Me.TAncho.Name = "TAncho"
        Me.TAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAncho.Size = New System.Drawing.Size(57, 20)
        Me.TAncho.TabIndex = 141
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(168, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 142
        Me.Label5.Text = "m"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(178, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(9, 9)
        Me.Label2.TabIndex = 139
        Me.Label2.Text = "4"
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabFlexion)
        Me.TabC.Controls.Add(Me.TabCompresion)
        Me.TabC.Controls.Add(Me.TabTraccion)
        Me.TabC.Location = New System.Drawing.Point(354, 256)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(257, 189)
        Me.TabC.TabIndex = 147
        '
        'TabFlexion
        '
        Me.TabFlexion.Controls.Add(Me.GrFlexion)
        Me.TabFlexion.Location = New System.Drawing.Point(4, 22)
        Me.TabFlexion.Name = "TabFlexion"
        Me.TabFlexion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFlexion.Size = New System.Drawing.Size(249, 163)
        Me.TabFlexion.TabIndex = 0
        Me.TabFlexion.Text = "Flexión"
        Me.TabFlexion.UseVisualStyleBackColor = True
        '
        'TabCompresion
        '
        Me.TabCompresion.Controls.Add(Me.GrCompresion)
        Me.TabCompresion.Location = New System.Drawing.Point(4, 22)
        Me.TabCompresion.Name = "TabCompresion"
        Me.TabCompresion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCompresion.Size = New System.Drawing.Size(249, 163)
        Me.TabCompresion.TabIndex = 1
        Me.TabCompresion.Text = "Compresión"
        Me.TabCompresion.UseVisualStyleBackColor = True
        '
        'TabTraccion
        '
        Me.TabTraccion.Controls.Add(Me.GrTraccion)
        Me.TabTraccion.Location = New System.Drawing.Point(4, 22)
        Me.TabTraccion.Name = "TabTraccion"
        Me.TabTraccion.Size = New System.Drawing.Size(249, 163)
        Me.TabTraccion.TabIndex = 2
        Me.TabTraccion.Text = "Tracción"
        Me.TabTraccion.UseVisualStyleBackColor = True
        '
        'GrCercos
        '
        Me.GrCercos.Controls.Add(Me.Label22)
        Me.GrCercos.Controls.Add(Me.CoDiametroC)
        Me.GrCercos.Controls.Add(Me.P_Cerco)
        Me.GrCercos.Controls.Add(Me.Label21)
        Me.GrCercos.Controls.Add(Me.Label23)
        Me.GrCercos.Controls.Add(Me.Label24)
        Me.GrCercos.Controls.Add(Me.cm)
        Me.GrCercos.Controls.Add(Me.P_Sepa)
        Me.GrCercos.Controls.Add(Me.Label25)
        Me.GrCercos.Location = New System.Drawing.Point(217, 151)
        Me.GrCercos.Name = "GrCercos"
        Me.GrCercos.Size = New System.Drawing.Size(230, 99)
        Me.GrCercos.TabIndex = 148
        Me.GrCercos.TabStop = False
        Me.GrCercos.Text = "Cercos (EHE08 Art. 42.3.1)"
        '
        'GrPiel
        '
        Me.GrPiel.Controls.Add(Me.Label6)
        Me.GrPiel.Controls.Add(Me.LS_Piel)
        Me.GrPiel.Controls.Add(Me.Label45)
        Me.GrPiel.Location = New System.Drawing.Point(453, 151)
        Me.GrPiel.Name = "GrPiel"
        Me.GrPiel.Size = New System.Drawing.Size(159, 99)
        Me.GrPiel.TabIndex = 149
        Me.GrPiel.TabStop = False
        Me.GrPiel.Text = "Armadura de piel"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(102, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "cm"
        '
        'LS_Piel
        '
        Me.LS_Piel.BackColor = System.Drawing.SystemColors.Control
        Me.LS_Piel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LS_Piel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LS_Piel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LS_Piel.Location = New System.Drawing.Point(49, 28)
        Me.LS_Piel.Name = "LS_Piel"
        Me.LS_Piel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LS_Piel.Size = New System.Drawing.Size(52, 21)
        Me.LS_Piel.TabIndex = 103
        Me.LS_Piel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label45.Location = New System.Drawing.Point(14, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(27, 13)
        Me.Label45.TabIndex = 101
        Me.Label45.Text = "s <="
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.TSB_Seccion, Me.TSB_Material, Me.ToolStripSeparator2, Me.TSB_Aceptar, Me.ToolStripSeparator1, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(623, 25)
        Me.ToolStrip1.TabIndex = 150
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'TSB_Material
        '
        Me.TSB_Material.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Material.Image = My.Resources.Resources.Material
        Me.TSB_Material.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Material.Name = "TSB_Material"
        Me.TSB_Material.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Material.Text = "Modificar materiales"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Calcular.Text = "Calcular"
        '
        'P1
        '
        Me.P1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Location = New System.Drawing.Point(8, 103)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(183, 77)
        Me.P1.TabIndex = 144
        Me.P1.TabStop = False
        '
        'FArmaduraMinima
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 456)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrPiel)
        Me.Controls.Add(Me.GrCercos)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrTipoElemento)
        Me.Controls.Add(Me.FrMaterial)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FArmaduraMinima"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Armadura mínima (EHE08 Art. 42)"
        Me.GrTipoElemento.ResumeLayout(False)
        Me.GrTipoElemento.PerformLayout()
        Me.GrMinGeom.ResumeLayout(False)
        Me.GrMinGeom.PerformLayout()
        Me.FrMaterial.ResumeLayout(False)
        Me.FrMaterial.PerformLayout()
        Me.GrFlexion.ResumeLayout(False)
        Me.GrFlexion.PerformLayout()
        Me.GrCompresion.ResumeLayout(False)
        Me.GrCompresion.PerformLayout()
        Me.GrTraccion.ResumeLayout(False)
        Me.GrTraccion.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabFlexion.ResumeLayout(False)
        Me.TabCompresion.ResumeLayout(False)
        Me.TabTraccion.ResumeLayout(False)
        Me.GrCercos.ResumeLayout(False)
        Me.GrCercos.PerformLayout()
        Me.GrPiel.ResumeLayout(False)
        Me.GrPiel.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
