Imports BelreMex.EHE08
Imports MITEVEX


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        Catch ex As Exception
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents FP1 As System.Windows.Forms.GroupBox
    Public WithEvents BCortante As System.Windows.Forms.Button
    Public WithEvents BSolicitacionesNormales As System.Windows.Forms.Button
    Public WithEvents BTorsion As System.Windows.Forms.Button
    Public WithEvents BFlexionT As System.Windows.Forms.Button
    Public WithEvents FP2 As System.Windows.Forms.GroupBox
    Public WithEvents BPilares As System.Windows.Forms.Button
    Public WithEvents BZapatas As System.Windows.Forms.Button
    Public WithEvents BVigasFlexion As System.Windows.Forms.Button
    Public WithEvents BMuros As System.Windows.Forms.Button
    Public WithEvents BMensulas As System.Windows.Forms.Button
    Public WithEvents FP4 As System.Windows.Forms.GroupBox
    Public WithEvents b_pandeo As System.Windows.Forms.Button
    Public WithEvents b_anclaje As System.Windows.Forms.Button
    Public WithEvents BFisura As System.Windows.Forms.Button
    Public WithEvents BFluencia As System.Windows.Forms.Button
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GrArmaduras As System.Windows.Forms.GroupBox
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Public WithEvents P_Fyd As System.Windows.Forms.Label
    Public WithEvents l_m_5 As System.Windows.Forms.Label
    Public WithEvents l_m_0 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents T1 As System.Windows.Forms.TextBox
    Friend WithEvents T2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RaFuerza As System.Windows.Forms.RadioButton
    Friend WithEvents CoUd1 As System.Windows.Forms.ComboBox
    Friend WithEvents CoUd2 As System.Windows.Forms.ComboBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents RaTension As System.Windows.Forms.RadioButton
    Public WithEvents BPunzonamiento As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoProyectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirProyectoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaterialesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArmadurasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropiedadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfiguraciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SolapesYAnclajesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArmaduraMínimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeStrHormigónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoNRedondos As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EHE08MenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents BArmaduraMinima As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_ProyectoNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Public WithEvents BZapata As System.Windows.Forms.Button
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfoLicencia As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPageAci As System.Windows.Forms.TabPage
    Public WithEvents BCortanteACI As System.Windows.Forms.Button
    Public WithEvents BApoyos As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.FP1 = New System.Windows.Forms.GroupBox()
        Me.BPunzonamiento = New System.Windows.Forms.Button()
        Me.BCortante = New System.Windows.Forms.Button()
        Me.BSolicitacionesNormales = New System.Windows.Forms.Button()
        Me.BTorsion = New System.Windows.Forms.Button()
        Me.BFlexionT = New System.Windows.Forms.Button()
        Me.BFisura = New System.Windows.Forms.Button()
        Me.b_pandeo = New System.Windows.Forms.Button()
        Me.BFluencia = New System.Windows.Forms.Button()
        Me.FP2 = New System.Windows.Forms.GroupBox()
        Me.BApoyos = New System.Windows.Forms.Button()
        Me.BZapata = New System.Windows.Forms.Button()
        Me.BPilares = New System.Windows.Forms.Button()
        Me.BZapatas = New System.Windows.Forms.Button()
        Me.BVigasFlexion = New System.Windows.Forms.Button()
        Me.BMensulas = New System.Windows.Forms.Button()
        Me.BMuros = New System.Windows.Forms.Button()
        Me.FP4 = New System.Windows.Forms.GroupBox()
        Me.BArmaduraMinima = New System.Windows.Forms.Button()
        Me.b_anclaje = New System.Windows.Forms.Button()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPageAci = New System.Windows.Forms.TabPage()
        Me.BCortanteACI = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GrArmaduras = New System.Windows.Forms.GroupBox()
        Me.CoSituacion = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoNRedondos = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.P_Fyd = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RaTension = New System.Windows.Forms.RadioButton()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.CoUd2 = New System.Windows.Forms.ComboBox()
        Me.CoUd1 = New System.Windows.Forms.ComboBox()
        Me.RaFuerza = New System.Windows.Forms.RadioButton()
        Me.T2 = New System.Windows.Forms.TextBox()
        Me.T1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_ProyectoNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoProyectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirProyectoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropiedadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmadurasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolapesYAnclajesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArmaduraMínimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EHE08MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeStrHormigónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfoLicencia = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FP1.SuspendLayout()
        Me.FP2.SuspendLayout()
        Me.FP4.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageAci.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GrArmaduras.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FP1
        '
        Me.FP1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FP1.BackColor = System.Drawing.SystemColors.Control
        Me.FP1.Controls.Add(Me.BPunzonamiento)
        Me.FP1.Controls.Add(Me.BCortante)
        Me.FP1.Controls.Add(Me.BSolicitacionesNormales)
        Me.FP1.Controls.Add(Me.BTorsion)
        Me.FP1.Controls.Add(Me.BFlexionT)
        Me.FP1.Controls.Add(Me.BFisura)
        Me.FP1.Controls.Add(Me.b_pandeo)
        Me.FP1.Controls.Add(Me.BFluencia)
        Me.FP1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FP1.Location = New System.Drawing.Point(4, 4)
        Me.FP1.Name = "FP1"
        Me.FP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FP1.Size = New System.Drawing.Size(408, 268)
        Me.FP1.TabIndex = 1
        Me.FP1.TabStop = False
        '
        'BPunzonamiento
        '
        Me.BPunzonamiento.BackColor = System.Drawing.SystemColors.Control
        Me.BPunzonamiento.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPunzonamiento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPunzonamiento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPunzonamiento.Image = CType(resources.GetObject("BPunzonamiento.Image"), System.Drawing.Image)
        Me.BPunzonamiento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BPunzonamiento.Location = New System.Drawing.Point(8, 140)
        Me.BPunzonamiento.Name = "BPunzonamiento"
        Me.BPunzonamiento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPunzonamiento.Size = New System.Drawing.Size(188, 57)
        Me.BPunzonamiento.TabIndex = 21
        Me.BPunzonamiento.Text = "&Punzonamiento"
        Me.BPunzonamiento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BPunzonamiento.UseVisualStyleBackColor = False
        '
        'BCortante
        '
        Me.BCortante.BackColor = System.Drawing.SystemColors.Control
        Me.BCortante.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCortante.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCortante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCortante.Image = CType(resources.GetObject("BCortante.Image"), System.Drawing.Image)
        Me.BCortante.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCortante.Location = New System.Drawing.Point(200, 20)
        Me.BCortante.Name = "BCortante"
        Me.BCortante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCortante.Size = New System.Drawing.Size(188, 57)
        Me.BCortante.TabIndex = 4
        Me.BCortante.Text = "&Cortante"
        Me.BCortante.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCortante.UseVisualStyleBackColor = False
        '
        'BSolicitacionesNormales
        '
        Me.BSolicitacionesNormales.BackColor = System.Drawing.SystemColors.Control
        Me.BSolicitacionesNormales.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSolicitacionesNormales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSolicitacionesNormales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSolicitacionesNormales.Image = CType(resources.GetObject("BSolicitacionesNormales.Image"), System.Drawing.Image)
        Me.BSolicitacionesNormales.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSolicitacionesNormales.Location = New System.Drawing.Point(8, 20)
        Me.BSolicitacionesNormales.Name = "BSolicitacionesNormales"
        Me.BSolicitacionesNormales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSolicitacionesNormales.Size = New System.Drawing.Size(188, 56)
        Me.BSolicitacionesNormales.TabIndex = 1
        Me.BSolicitacionesNormales.Text = "Solicitaciones Normales   N,M"
        Me.BSolicitacionesNormales.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSolicitacionesNormales.UseVisualStyleBackColor = False
        '
        'BTorsion
        '
        Me.BTorsion.BackColor = System.Drawing.SystemColors.Control
        Me.BTorsion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTorsion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTorsion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTorsion.Image = CType(resources.GetObject("BTorsion.Image"), System.Drawing.Image)
        Me.BTorsion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTorsion.Location = New System.Drawing.Point(200, 80)
        Me.BTorsion.Name = "BTorsion"
        Me.BTorsion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTorsion.Size = New System.Drawing.Size(188, 56)
        Me.BTorsion.TabIndex = 5
        Me.BTorsion.Text = "Torsión"
        Me.BTorsion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTorsion.UseVisualStyleBackColor = False
        '
        'BFlexionT
        '
        Me.BFlexionT.BackColor = System.Drawing.SystemColors.Control
        Me.BFlexionT.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFlexionT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFlexionT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFlexionT.Image = CType(resources.GetObject("BFlexionT.Image"), System.Drawing.Image)
        Me.BFlexionT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BFlexionT.Location = New System.Drawing.Point(8, 80)
        Me.BFlexionT.Name = "BFlexionT"
        Me.BFlexionT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFlexionT.Size = New System.Drawing.Size(188, 57)
        Me.BFlexionT.TabIndex = 3
        Me.BFlexionT.Text = "Fle&xión simple"
        Me.BFlexionT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFlexionT.UseVisualStyleBackColor = False
        '
        'BFisura
        '
        Me.BFisura.BackColor = System.Drawing.SystemColors.Control
        Me.BFisura.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFisura.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFisura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFisura.Image = CType(resources.GetObject("BFisura.Image"), System.Drawing.Image)
        Me.BFisura.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BFisura.Location = New System.Drawing.Point(200, 140)
        Me.BFisura.Name = "BFisura"
        Me.BFisura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFisura.Size = New System.Drawing.Size(188, 57)
        Me.BFisura.TabIndex = 17
        Me.BFisura.Text = "&Fisuración"
        Me.BFisura.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFisura.UseVisualStyleBackColor = False
        '
        'b_pandeo
        '
        Me.b_pandeo.BackColor = System.Drawing.SystemColors.Control
        Me.b_pandeo.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_pandeo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_pandeo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_pandeo.Image = CType(resources.GetObject("b_pandeo.Image"), System.Drawing.Image)
        Me.b_pandeo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_pandeo.Location = New System.Drawing.Point(200, 200)
        Me.b_pandeo.Name = "b_pandeo"
        Me.b_pandeo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_pandeo.Size = New System.Drawing.Size(188, 57)
        Me.b_pandeo.TabIndex = 18
        Me.b_pandeo.Text = "Pa&ndeo"
        Me.b_pandeo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.b_pandeo.UseVisualStyleBackColor = False
        '
        'BFluencia
        '
        Me.BFluencia.BackColor = System.Drawing.SystemColors.Control
        Me.BFluencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFluencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFluencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFluencia.Image = CType(resources.GetObject("BFluencia.Image"), System.Drawing.Image)
        Me.BFluencia.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BFluencia.Location = New System.Drawing.Point(8, 200)
        Me.BFluencia.Name = "BFluencia"
        Me.BFluencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFluencia.Size = New System.Drawing.Size(188, 57)
        Me.BFluencia.TabIndex = 20
        Me.BFluencia.Text = "Retracción y Fluencia"
        Me.BFluencia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BFluencia.UseVisualStyleBackColor = False
        '
        'FP2
        '
        Me.FP2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FP2.BackColor = System.Drawing.SystemColors.Control
        Me.FP2.Controls.Add(Me.BApoyos)
        Me.FP2.Controls.Add(Me.BZapata)
        Me.FP2.Controls.Add(Me.BPilares)
        Me.FP2.Controls.Add(Me.BZapatas)
        Me.FP2.Controls.Add(Me.BVigasFlexion)
        Me.FP2.Controls.Add(Me.BMensulas)
        Me.FP2.Controls.Add(Me.BMuros)
        Me.FP2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FP2.Location = New System.Drawing.Point(4, 4)
        Me.FP2.Name = "FP2"
        Me.FP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FP2.Size = New System.Drawing.Size(412, 268)
        Me.FP2.TabIndex = 8
        Me.FP2.TabStop = False
        '
        'BApoyos
        '
        Me.BApoyos.BackColor = System.Drawing.SystemColors.Control
        Me.BApoyos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BApoyos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BApoyos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BApoyos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BApoyos.Location = New System.Drawing.Point(208, 140)
        Me.BApoyos.Name = "BApoyos"
        Me.BApoyos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BApoyos.Size = New System.Drawing.Size(192, 57)
        Me.BApoyos.TabIndex = 15
        Me.BApoyos.Text = "APOYOS"
        Me.BApoyos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BApoyos.UseVisualStyleBackColor = False
        '
        'BZapata
        '
        Me.BZapata.BackColor = System.Drawing.SystemColors.Control
        Me.BZapata.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZapata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BZapata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZapata.Image = CType(resources.GetObject("BZapata.Image"), System.Drawing.Image)
        Me.BZapata.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BZapata.Location = New System.Drawing.Point(208, 80)
        Me.BZapata.Name = "BZapata"
        Me.BZapata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZapata.Size = New System.Drawing.Size(192, 57)
        Me.BZapata.TabIndex = 14
        Me.BZapata.Text = "&ZAPATAS"
        Me.BZapata.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BZapata.UseVisualStyleBackColor = False
        '
        'BPilares
        '
        Me.BPilares.BackColor = System.Drawing.SystemColors.Control
        Me.BPilares.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPilares.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPilares.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPilares.Image = CType(resources.GetObject("BPilares.Image"), System.Drawing.Image)
        Me.BPilares.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BPilares.Location = New System.Drawing.Point(8, 80)
        Me.BPilares.Name = "BPilares"
        Me.BPilares.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPilares.Size = New System.Drawing.Size(196, 57)
        Me.BPilares.TabIndex = 13
        Me.BPilares.Text = "Cálculo de pilares"
        Me.BPilares.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BPilares.UseVisualStyleBackColor = False
        '
        'BZapatas
        '
        Me.BZapatas.BackColor = System.Drawing.SystemColors.Control
        Me.BZapatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BZapatas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BZapatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BZapatas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BZapatas.Location = New System.Drawing.Point(208, 201)
        Me.BZapatas.Name = "BZapatas"
        Me.BZapatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BZapatas.Size = New System.Drawing.Size(192, 57)
        Me.BZapatas.TabIndex = 11
        Me.BZapatas.Text = "&ZAPATAS"
        Me.BZapatas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BZapatas.UseVisualStyleBackColor = False
        Me.BZapatas.Visible = False
        '
        'BVigasFlexion
        '
        Me.BVigasFlexion.BackColor = System.Drawing.SystemColors.Control
        Me.BVigasFlexion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVigasFlexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVigasFlexion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVigasFlexion.Image = CType(resources.GetObject("BVigasFlexion.Image"), System.Drawing.Image)
        Me.BVigasFlexion.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BVigasFlexion.Location = New System.Drawing.Point(8, 20)
        Me.BVigasFlexion.Name = "BVigasFlexion"
        Me.BVigasFlexion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVigasFlexion.Size = New System.Drawing.Size(196, 57)
        Me.BVigasFlexion.TabIndex = 8
        Me.BVigasFlexion.Text = "&Elementos FLEXION ( STR )"
        Me.BVigasFlexion.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BVigasFlexion.UseVisualStyleBackColor = False
        '
        'BMensulas
        '
        Me.BMensulas.BackColor = System.Drawing.SystemColors.Control
        Me.BMensulas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMensulas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BMensulas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMensulas.Image = CType(resources.GetObject("BMensulas.Image"), System.Drawing.Image)
        Me.BMensulas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BMensulas.Location = New System.Drawing.Point(8, 140)
        Me.BMensulas.Name = "BMensulas"
        Me.BMensulas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMensulas.Size = New System.Drawing.Size(196, 57)
        Me.BMensulas.TabIndex = 12
        Me.BMensulas.Text = "MENSULAS cortas"
        Me.BMensulas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMensulas.UseVisualStyleBackColor = False
        '
        'BMuros
        '
        Me.BMuros.BackColor = System.Drawing.SystemColors.Control
        Me.BMuros.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMuros.Enabled = False
        Me.BMuros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BMuros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMuros.Image = CType(resources.GetObject("BMuros.Image"), System.Drawing.Image)
        Me.BMuros.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BMuros.Location = New System.Drawing.Point(208, 20)
        Me.BMuros.Name = "BMuros"
        Me.BMuros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMuros.Size = New System.Drawing.Size(192, 57)
        Me.BMuros.TabIndex = 10
        Me.BMuros.Text = "M&UROS RECTOS"
        Me.BMuros.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMuros.UseVisualStyleBackColor = False
        Me.BMuros.Visible = False
        '
        'FP4
        '
        Me.FP4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FP4.BackColor = System.Drawing.SystemColors.Control
        Me.FP4.Controls.Add(Me.BArmaduraMinima)
        Me.FP4.Controls.Add(Me.b_anclaje)
        Me.FP4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FP4.Location = New System.Drawing.Point(4, 228)
        Me.FP4.Name = "FP4"
        Me.FP4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FP4.Size = New System.Drawing.Size(408, 47)
        Me.FP4.TabIndex = 17
        Me.FP4.TabStop = False
        '
        'BArmaduraMinima
        '
        Me.BArmaduraMinima.BackColor = System.Drawing.SystemColors.Control
        Me.BArmaduraMinima.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArmaduraMinima.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BArmaduraMinima.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArmaduraMinima.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BArmaduraMinima.Location = New System.Drawing.Point(174, 15)
        Me.BArmaduraMinima.Name = "BArmaduraMinima"
        Me.BArmaduraMinima.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArmaduraMinima.Size = New System.Drawing.Size(164, 25)
        Me.BArmaduraMinima.TabIndex = 20
        Me.BArmaduraMinima.Text = "Armadura mínima"
        Me.BArmaduraMinima.UseVisualStyleBackColor = False
        '
        'b_anclaje
        '
        Me.b_anclaje.BackColor = System.Drawing.SystemColors.Control
        Me.b_anclaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_anclaje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b_anclaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_anclaje.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.b_anclaje.Location = New System.Drawing.Point(4, 15)
        Me.b_anclaje.Name = "b_anclaje"
        Me.b_anclaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_anclaje.Size = New System.Drawing.Size(164, 25)
        Me.b_anclaje.TabIndex = 19
        Me.b_anclaje.Text = "Solapes y anclajes"
        Me.b_anclaje.UseVisualStyleBackColor = False
        '
        'TabC
        '
        Me.TabC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPageAci)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Controls.Add(Me.TabPage3)
        Me.TabC.Controls.Add(Me.TabPage4)
        Me.TabC.Location = New System.Drawing.Point(6, 61)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(428, 304)
        Me.TabC.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FP1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(420, 278)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Cálculo de secciones"
        '
        'TabPageAci
        '
        Me.TabPageAci.Controls.Add(Me.BCortanteACI)
        Me.TabPageAci.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAci.Name = "TabPageAci"
        Me.TabPageAci.Size = New System.Drawing.Size(420, 278)
        Me.TabPageAci.TabIndex = 4
        Me.TabPageAci.Text = "ACI-08"
        Me.TabPageAci.UseVisualStyleBackColor = True
        '
        'BCortanteACI
        '
        Me.BCortanteACI.BackColor = System.Drawing.SystemColors.Control
        Me.BCortanteACI.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCortanteACI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCortanteACI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCortanteACI.Image = CType(resources.GetObject("BCortanteACI.Image"), System.Drawing.Image)
        Me.BCortanteACI.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCortanteACI.Location = New System.Drawing.Point(7, 8)
        Me.BCortanteACI.Name = "BCortanteACI"
        Me.BCortanteACI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCortanteACI.Size = New System.Drawing.Size(188, 57)
        Me.BCortanteACI.TabIndex = 4
        Me.BCortanteACI.Text = "&Cortante ACI"
        Me.BCortanteACI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCortanteACI.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FP2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(420, 278)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Elementos estructurales"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GrArmaduras)
        Me.TabPage3.Controls.Add(Me.FP4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(420, 278)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Armaduras"
        '
        'GrArmaduras
        '
        Me.GrArmaduras.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GrArmaduras.Controls.Add(Me.CoSituacion)
        Me.GrArmaduras.Controls.Add(Me.Label3)
        Me.GrArmaduras.Controls.Add(Me.CoNRedondos)
        Me.GrArmaduras.Controls.Add(Me.Label2)
        Me.GrArmaduras.Controls.Add(Me.P_Fyd)
        Me.GrArmaduras.Controls.Add(Me.l_m_5)
        Me.GrArmaduras.Controls.Add(Me.l_m_0)
        Me.GrArmaduras.Controls.Add(Me.LV)
        Me.GrArmaduras.Location = New System.Drawing.Point(4, 4)
        Me.GrArmaduras.Name = "GrArmaduras"
        Me.GrArmaduras.Size = New System.Drawing.Size(408, 218)
        Me.GrArmaduras.TabIndex = 18
        Me.GrArmaduras.TabStop = False
        '
        'CoSituacion
        '
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(186, 14)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(81, 21)
        Me.CoSituacion.TabIndex = 48
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(135, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Situación"
        '
        'CoNRedondos
        '
        Me.CoNRedondos.FormattingEnabled = True
        Me.CoNRedondos.Location = New System.Drawing.Point(78, 14)
        Me.CoNRedondos.Name = "CoNRedondos"
        Me.CoNRedondos.Size = New System.Drawing.Size(51, 21)
        Me.CoNRedondos.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Nº redondos"
        '
        'P_Fyd
        '
        Me.P_Fyd.BackColor = System.Drawing.SystemColors.Control
        Me.P_Fyd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fyd.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Fyd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Fyd.Location = New System.Drawing.Point(300, 16)
        Me.P_Fyd.Name = "P_Fyd"
        Me.P_Fyd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Fyd.Size = New System.Drawing.Size(52, 18)
        Me.P_Fyd.TabIndex = 44
        Me.P_Fyd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(273, 18)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(21, 13)
        Me.l_m_5.TabIndex = 43
        Me.l_m_5.Text = "fyd"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(358, 17)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(39, 13)
        Me.l_m_0.TabIndex = 42
        Me.l_m_0.Text = "N/mm²"
        '
        'LV
        '
        Me.LV.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(4, 43)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(397, 168)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.RaTension)
        Me.TabPage4.Controls.Add(Me.LInfo)
        Me.TabPage4.Controls.Add(Me.CoUd2)
        Me.TabPage4.Controls.Add(Me.CoUd1)
        Me.TabPage4.Controls.Add(Me.RaFuerza)
        Me.TabPage4.Controls.Add(Me.T2)
        Me.TabPage4.Controls.Add(Me.T1)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(420, 278)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Unidades"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(172, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 23)
        Me.Label1.TabIndex = 20
        '
        'RaTension
        '
        Me.RaTension.AutoSize = True
        Me.RaTension.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaTension.Location = New System.Drawing.Point(28, 40)
        Me.RaTension.Name = "RaTension"
        Me.RaTension.Size = New System.Drawing.Size(99, 17)
        Me.RaTension.TabIndex = 19
        Me.RaTension.Text = "Presión, tensión"
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(56, 128)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(264, 23)
        Me.LInfo.TabIndex = 18
        '
        'CoUd2
        '
        Me.CoUd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUd2.Location = New System.Drawing.Point(248, 204)
        Me.CoUd2.Name = "CoUd2"
        Me.CoUd2.Size = New System.Drawing.Size(72, 21)
        Me.CoUd2.TabIndex = 17
        '
        'CoUd1
        '
        Me.CoUd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUd1.Location = New System.Drawing.Point(248, 164)
        Me.CoUd1.Name = "CoUd1"
        Me.CoUd1.Size = New System.Drawing.Size(72, 21)
        Me.CoUd1.TabIndex = 16
        '
        'RaFuerza
        '
        Me.RaFuerza.AutoSize = True
        Me.RaFuerza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaFuerza.Location = New System.Drawing.Point(28, 20)
        Me.RaFuerza.Name = "RaFuerza"
        Me.RaFuerza.Size = New System.Drawing.Size(56, 17)
        Me.RaFuerza.TabIndex = 15
        Me.RaFuerza.Text = "Fuerza"
        '
        'T2
        '
        Me.T2.Location = New System.Drawing.Point(56, 204)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(184, 20)
        Me.T2.TabIndex = 8
        '
        'T1
        '
        Me.T1.Location = New System.Drawing.Point(56, 164)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(184, 20)
        Me.T1.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(136, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "="
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.ToolStrip1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(440, 31)
        Me.PanelTop.TabIndex = 7
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TSB_ProyectoNuevo, Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(436, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "Barra1"
        Me.ToolStrip1.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripLabel1.Text = "Proyecto"
        '
        'TSB_ProyectoNuevo
        '
        Me.TSB_ProyectoNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ProyectoNuevo.Image = My.Resources.NewDocumentHS
        Me.TSB_ProyectoNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ProyectoNuevo.Name = "TSB_ProyectoNuevo"
        Me.TSB_ProyectoNuevo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ProyectoNuevo.Text = "Nuevo proyecto"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.openHS
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.PropertiesHS
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Propiedades del proyecto"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.MaterialesToolStripMenuItem, Me.ArmadurasToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(440, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoProyectoToolStripMenuItem, Me.AbrirProyectoToolStripMenuItem, Me.PropiedadesToolStripMenuItem, Me.ToolStripSeparator1, Me.ConfiguraciónToolStripMenuItem, Me.ToolStripSeparator2, Me.ImpresoraToolStripMenuItem, Me.ToolStripSeparator3, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'NuevoProyectoToolStripMenuItem
        '
        Me.NuevoProyectoToolStripMenuItem.Image = My.Resources.NewDocumentHS
        Me.NuevoProyectoToolStripMenuItem.Name = "NuevoProyectoToolStripMenuItem"
        Me.NuevoProyectoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NuevoProyectoToolStripMenuItem.Text = "Nuevo proyecto"
        Me.NuevoProyectoToolStripMenuItem.Visible = False
        '
        'AbrirProyectoToolStripMenuItem
        '
        Me.AbrirProyectoToolStripMenuItem.Image = My.Resources.openHS
        Me.AbrirProyectoToolStripMenuItem.Name = "AbrirProyectoToolStripMenuItem"
        Me.AbrirProyectoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AbrirProyectoToolStripMenuItem.Text = "Abrir proyecto"
        Me.AbrirProyectoToolStripMenuItem.Visible = False
        '
        'PropiedadesToolStripMenuItem
        '
        Me.PropiedadesToolStripMenuItem.Image = My.Resources.PropertiesHS
        Me.PropiedadesToolStripMenuItem.Name = "PropiedadesToolStripMenuItem"
        Me.PropiedadesToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PropiedadesToolStripMenuItem.Text = "Propiedades"
        Me.PropiedadesToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ConfiguraciónToolStripMenuItem.Text = "Configuración"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(156, 6)
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(156, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'MaterialesToolStripMenuItem
        '
        Me.MaterialesToolStripMenuItem.Name = "MaterialesToolStripMenuItem"
        Me.MaterialesToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.MaterialesToolStripMenuItem.Text = "Materiales"
        '
        'ArmadurasToolStripMenuItem
        '
        Me.ArmadurasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SolapesYAnclajesToolStripMenuItem, Me.ArmaduraMínimaToolStripMenuItem})
        Me.ArmadurasToolStripMenuItem.Name = "ArmadurasToolStripMenuItem"
        Me.ArmadurasToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.ArmadurasToolStripMenuItem.Text = "Armaduras"
        '
        'SolapesYAnclajesToolStripMenuItem
        '
        Me.SolapesYAnclajesToolStripMenuItem.Name = "SolapesYAnclajesToolStripMenuItem"
        Me.SolapesYAnclajesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SolapesYAnclajesToolStripMenuItem.Text = "Solapes y anclajes"
        '
        'ArmaduraMínimaToolStripMenuItem
        '
        Me.ArmaduraMínimaToolStripMenuItem.Name = "ArmaduraMínimaToolStripMenuItem"
        Me.ArmaduraMínimaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ArmaduraMínimaToolStripMenuItem.Text = "Armadura mínima"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem, Me.EHE08MenuItem, Me.AcercaDeStrHormigónToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Image = My.Resources.Help
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'EHE08MenuItem
        '
        Me.EHE08MenuItem.Name = "EHE08MenuItem"
        Me.EHE08MenuItem.Size = New System.Drawing.Size(203, 22)
        Me.EHE08MenuItem.Text = "EHE-08"
        '
        'AcercaDeStrHormigónToolStripMenuItem
        '
        Me.AcercaDeStrHormigónToolStripMenuItem.Name = "AcercaDeStrHormigónToolStripMenuItem"
        Me.AcercaDeStrHormigónToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.AcercaDeStrHormigónToolStripMenuItem.Text = "Acerca de Str-Hormigón"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfoLicencia})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 368)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(440, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfoLicencia
        '
        Me.LInfoLicencia.Name = "LInfoLicencia"
        Me.LInfoLicencia.Size = New System.Drawing.Size(10, 17)
        Me.LInfoLicencia.Text = "."
        '
        'FMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 390)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Str-Hormigón EHE-08"
        Me.FP1.ResumeLayout(False)
        Me.FP2.ResumeLayout(False)
        Me.FP4.ResumeLayout(False)
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPageAci.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GrArmaduras.ResumeLayout(False)
        Me.GrArmaduras.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
