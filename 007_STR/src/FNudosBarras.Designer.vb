<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNudosBarras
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FNudosBarras))
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabNudos = New System.Windows.Forms.TabPage()
    Me.StrGrNudos = New TelreVia.StrGrid()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
    Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_NudosEditar = New System.Windows.Forms.ToolStripButton()
    Me.TSB_NudosGrabar = New System.Windows.Forms.ToolStripButton()
    Me.TSB_NudosBorrar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_Redondear = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_NudosCerrar = New System.Windows.Forms.ToolStripButton()
    Me.TabBarras = New System.Windows.Forms.TabPage()
    Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
    Me.TSB_BarrasLista = New System.Windows.Forms.ToolStripButton()
    Me.TSB_BarrasCopiar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_BarrasBorrar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_BarrasCerrar = New System.Windows.Forms.ToolStripButton()
    Me.p_barra = New System.Windows.Forms.GroupBox()
    Me.LMatSeccion = New System.Windows.Forms.Label()
    Me.TMatSeccion = New System.Windows.Forms.TextBox()
    Me.LLMatSeccion = New System.Windows.Forms.Label()
    Me._tb_10 = New System.Windows.Forms.TextBox()
    Me.TExcNPos = New System.Windows.Forms.TextBox()
    Me.TExcNNeg = New System.Windows.Forms.TextBox()
    Me._tb_9 = New System.Windows.Forms.TextBox()
    Me._tb_8 = New System.Windows.Forms.TextBox()
    Me.FrTipoBarra = New System.Windows.Forms.GroupBox()
    Me._OTipo_6 = New System.Windows.Forms.RadioButton()
    Me._OTipo_7 = New System.Windows.Forms.RadioButton()
    Me._OTipo_5 = New System.Windows.Forms.RadioButton()
    Me._OTipo_4 = New System.Windows.Forms.RadioButton()
    Me._OTipo_3 = New System.Windows.Forms.RadioButton()
    Me._OTipo_2 = New System.Windows.Forms.RadioButton()
    Me._OTipo_1 = New System.Windows.Forms.RadioButton()
    Me._OTipo_0 = New System.Windows.Forms.RadioButton()
    Me._tb_7 = New System.Windows.Forms.TextBox()
    Me._tb_6 = New System.Windows.Forms.TextBox()
    Me.BBarraGrabar = New System.Windows.Forms.Button()
    Me.C_rot_nf = New System.Windows.Forms.CheckBox()
    Me.c_rot_nd = New System.Windows.Forms.CheckBox()
    Me.PictBarra = New System.Windows.Forms.Panel()
    Me.Line3 = New System.Windows.Forms.Label()
    Me.Line2 = New System.Windows.Forms.Label()
    Me._Line1_0 = New System.Windows.Forms.Label()
    Me._Line1_1 = New System.Windows.Forms.Label()
    Me._Line1_2 = New System.Windows.Forms.Label()
    Me._Line1_3 = New System.Windows.Forms.Label()
    Me._tb_0 = New System.Windows.Forms.TextBox()
    Me._tb_1 = New System.Windows.Forms.TextBox()
    Me._tb_2 = New System.Windows.Forms.TextBox()
    Me._tb_3 = New System.Windows.Forms.TextBox()
    Me._tb_4 = New System.Windows.Forms.TextBox()
    Me._tb_5 = New System.Windows.Forms.TextBox()
    Me._ptl_10 = New System.Windows.Forms.Label()
    Me.LLongi = New System.Windows.Forms.Label()
    Me._LExc_1 = New System.Windows.Forms.Label()
    Me._LExc_0 = New System.Windows.Forms.Label()
    Me._ptl_9 = New System.Windows.Forms.Label()
    Me._ptl_8 = New System.Windows.Forms.Label()
    Me.LMaterial = New System.Windows.Forms.Label()
    Me.LSeccion = New System.Windows.Forms.Label()
    Me._ptl_7 = New System.Windows.Forms.Label()
    Me._ptl_6 = New System.Windows.Forms.Label()
    Me._ptl_5 = New System.Windows.Forms.Label()
    Me._ptl_4 = New System.Windows.Forms.Label()
    Me.LSeccion2 = New System.Windows.Forms.Label()
    Me._ptl_2 = New System.Windows.Forms.Label()
    Me._ptl_1 = New System.Windows.Forms.Label()
    Me._ptl_0 = New System.Windows.Forms.Label()
    Me.LvBarras = New System.Windows.Forms.ListView()
    Me.TabParametros = New System.Windows.Forms.TabPage()
    Me.StrGrParametros = New TelreVia.StrGrid()
    Me.TS_Parametros = New System.Windows.Forms.ToolStrip()
    Me.TSB_ParamLista = New System.Windows.Forms.ToolStripButton()
    Me.TSB_ParamCopiar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_ParamEditar = New System.Windows.Forms.ToolStripButton()
    Me.TSB_ParamGrabar = New System.Windows.Forms.ToolStripButton()
    Me.TSB_ParamBorrar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
    Me.TSB_ParamCerrar = New System.Windows.Forms.ToolStripButton()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel()
    Me.TabControl1.SuspendLayout()
    Me.TabNudos.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    Me.TabBarras.SuspendLayout()
    Me.ToolStrip2.SuspendLayout()
    Me.p_barra.SuspendLayout()
    Me.FrTipoBarra.SuspendLayout()
    Me.PictBarra.SuspendLayout()
    Me.TabParametros.SuspendLayout()
    Me.TS_Parametros.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'TabControl1
    '
    Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TabControl1.Controls.Add(Me.TabNudos)
    Me.TabControl1.Controls.Add(Me.TabBarras)
    Me.TabControl1.Controls.Add(Me.TabParametros)
    Me.TabControl1.Location = New System.Drawing.Point(6, 4)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(782, 532)
    Me.TabControl1.TabIndex = 0
    '
    'TabNudos
    '
    Me.TabNudos.Controls.Add(Me.StrGrNudos)
    Me.TabNudos.Controls.Add(Me.ToolStrip1)
    Me.TabNudos.Location = New System.Drawing.Point(4, 22)
    Me.TabNudos.Name = "TabNudos"
    Me.TabNudos.Padding = New System.Windows.Forms.Padding(3)
    Me.TabNudos.Size = New System.Drawing.Size(774, 506)
    Me.TabNudos.TabIndex = 0
    Me.TabNudos.Text = "Nudos"
    Me.TabNudos.UseVisualStyleBackColor = True
    '
    'StrGrNudos
    '
    Me.StrGrNudos.AlPulsarEnterDesplazarCursorHaciaAbajo = False
    Me.StrGrNudos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.StrGrNudos.Location = New System.Drawing.Point(3, 28)
    Me.StrGrNudos.MostrarPanelInferior = False
    Me.StrGrNudos.MostrarPanelSuperior = False
    Me.StrGrNudos.Name = "StrGrNudos"
    Me.StrGrNudos.PieActualizacionAutomatica = False
    Me.StrGrNudos.Size = New System.Drawing.Size(768, 475)
    Me.StrGrNudos.TabIndex = 59
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Copiar, Me.ToolStripSeparator1, Me.TSB_NudosEditar, Me.TSB_NudosGrabar, Me.TSB_NudosBorrar, Me.ToolStripSeparator3, Me.TSB_Redondear, Me.ToolStripSeparator5, Me.TSB_NudosCerrar})
    Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(768, 25)
    Me.ToolStrip1.TabIndex = 57
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'TSB_Lista
    '
    Me.TSB_Lista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_Lista.Image = My.Resources.Resources.RehacerLista_16
    Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_Lista.Name = "TSB_Lista"
    Me.TSB_Lista.Size = New System.Drawing.Size(23, 22)
    Me.TSB_Lista.Text = "(F5) Rehacer lista"
    '
    'TSB_Copiar
    '
    Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
    Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_Copiar.Name = "TSB_Copiar"
    Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_Copiar.Text = "Copiar lista"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_NudosEditar
    '
    Me.TSB_NudosEditar.Checked = True
    Me.TSB_NudosEditar.CheckOnClick = True
    Me.TSB_NudosEditar.CheckState = System.Windows.Forms.CheckState.Checked
    Me.TSB_NudosEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_NudosEditar.Image = My.Resources.Resources.lock_open
    Me.TSB_NudosEditar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_NudosEditar.Name = "TSB_NudosEditar"
    Me.TSB_NudosEditar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_NudosEditar.Text = "Editar datos"
    '
    'TSB_NudosGrabar
    '
    Me.TSB_NudosGrabar.Enabled = False
    Me.TSB_NudosGrabar.Image = My.Resources.Resources.saveHS
    Me.TSB_NudosGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_NudosGrabar.Name = "TSB_NudosGrabar"
    Me.TSB_NudosGrabar.Size = New System.Drawing.Size(60, 22)
    Me.TSB_NudosGrabar.Text = "Grabar"
    '
    'TSB_NudosBorrar
    '
    Me.TSB_NudosBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_NudosBorrar.Image = My.Resources.Resources.DeleteHS
    Me.TSB_NudosBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_NudosBorrar.Name = "TSB_NudosBorrar"
    Me.TSB_NudosBorrar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_NudosBorrar.Text = "Borrar"
    '
    'ToolStripSeparator3
    '
    Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
    Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_Redondear
    '
    Me.TSB_Redondear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    Me.TSB_Redondear.Image = CType(resources.GetObject("TSB_Redondear.Image"), System.Drawing.Image)
    Me.TSB_Redondear.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_Redondear.Name = "TSB_Redondear"
    Me.TSB_Redondear.Size = New System.Drawing.Size(64, 22)
    Me.TSB_Redondear.Text = "Redondear"
    '
    'ToolStripSeparator5
    '
    Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
    Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_NudosCerrar
    '
    Me.TSB_NudosCerrar.Image = My.Resources.Resources.Cerrar16
    Me.TSB_NudosCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_NudosCerrar.Name = "TSB_NudosCerrar"
    Me.TSB_NudosCerrar.Size = New System.Drawing.Size(58, 22)
    Me.TSB_NudosCerrar.Text = "Cerrar"
    '
    'TabBarras
    '
    Me.TabBarras.Controls.Add(Me.ToolStrip2)
    Me.TabBarras.Controls.Add(Me.p_barra)
    Me.TabBarras.Controls.Add(Me.LvBarras)
    Me.TabBarras.Location = New System.Drawing.Point(4, 22)
    Me.TabBarras.Name = "TabBarras"
    Me.TabBarras.Padding = New System.Windows.Forms.Padding(3)
    Me.TabBarras.Size = New System.Drawing.Size(774, 506)
    Me.TabBarras.TabIndex = 1
    Me.TabBarras.Text = "Barras"
    Me.TabBarras.UseVisualStyleBackColor = True
    '
    'ToolStrip2
    '
    Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_BarrasLista, Me.TSB_BarrasCopiar, Me.ToolStripSeparator2, Me.TSB_BarrasBorrar, Me.ToolStripSeparator4, Me.TSB_BarrasCerrar})
    Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
    Me.ToolStrip2.Name = "ToolStrip2"
    Me.ToolStrip2.Size = New System.Drawing.Size(768, 25)
    Me.ToolStrip2.TabIndex = 58
    Me.ToolStrip2.Text = "ToolStrip2"
    '
    'TSB_BarrasLista
    '
    Me.TSB_BarrasLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_BarrasLista.Image = My.Resources.Resources.RehacerLista_16
    Me.TSB_BarrasLista.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_BarrasLista.Name = "TSB_BarrasLista"
    Me.TSB_BarrasLista.Size = New System.Drawing.Size(23, 22)
    Me.TSB_BarrasLista.Text = "(F5) Rehacer lista"
    '
    'TSB_BarrasCopiar
    '
    Me.TSB_BarrasCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_BarrasCopiar.Image = My.Resources.Resources.CopyHS
    Me.TSB_BarrasCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_BarrasCopiar.Name = "TSB_BarrasCopiar"
    Me.TSB_BarrasCopiar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_BarrasCopiar.Text = "Copiar lista"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_BarrasBorrar
    '
    Me.TSB_BarrasBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_BarrasBorrar.Image = My.Resources.Resources.DeleteHS
    Me.TSB_BarrasBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_BarrasBorrar.Name = "TSB_BarrasBorrar"
    Me.TSB_BarrasBorrar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_BarrasBorrar.Text = "Borrar"
    '
    'ToolStripSeparator4
    '
    Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
    Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_BarrasCerrar
    '
    Me.TSB_BarrasCerrar.Image = My.Resources.Resources.Cerrar16
    Me.TSB_BarrasCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_BarrasCerrar.Name = "TSB_BarrasCerrar"
    Me.TSB_BarrasCerrar.Size = New System.Drawing.Size(58, 22)
    Me.TSB_BarrasCerrar.Text = "Cerrar"
    '
    'p_barra
    '
    Me.p_barra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.p_barra.BackColor = System.Drawing.Color.Transparent
    Me.p_barra.Controls.Add(Me.LMatSeccion)
    Me.p_barra.Controls.Add(Me.TMatSeccion)
    Me.p_barra.Controls.Add(Me.LLMatSeccion)
    Me.p_barra.Controls.Add(Me._tb_10)
    Me.p_barra.Controls.Add(Me.TExcNPos)
    Me.p_barra.Controls.Add(Me.TExcNNeg)
    Me.p_barra.Controls.Add(Me._tb_9)
    Me.p_barra.Controls.Add(Me._tb_8)
    Me.p_barra.Controls.Add(Me.FrTipoBarra)
    Me.p_barra.Controls.Add(Me._tb_7)
    Me.p_barra.Controls.Add(Me._tb_6)
    Me.p_barra.Controls.Add(Me.BBarraGrabar)
    Me.p_barra.Controls.Add(Me.C_rot_nf)
    Me.p_barra.Controls.Add(Me.c_rot_nd)
    Me.p_barra.Controls.Add(Me.PictBarra)
    Me.p_barra.Controls.Add(Me._tb_0)
    Me.p_barra.Controls.Add(Me._tb_1)
    Me.p_barra.Controls.Add(Me._tb_2)
    Me.p_barra.Controls.Add(Me._tb_3)
    Me.p_barra.Controls.Add(Me._tb_4)
    Me.p_barra.Controls.Add(Me._tb_5)
    Me.p_barra.Controls.Add(Me._ptl_10)
    Me.p_barra.Controls.Add(Me.LLongi)
    Me.p_barra.Controls.Add(Me._LExc_1)
    Me.p_barra.Controls.Add(Me._LExc_0)
    Me.p_barra.Controls.Add(Me._ptl_9)
    Me.p_barra.Controls.Add(Me._ptl_8)
    Me.p_barra.Controls.Add(Me.LMaterial)
    Me.p_barra.Controls.Add(Me.LSeccion)
    Me.p_barra.Controls.Add(Me._ptl_7)
    Me.p_barra.Controls.Add(Me._ptl_6)
    Me.p_barra.Controls.Add(Me._ptl_5)
    Me.p_barra.Controls.Add(Me._ptl_4)
    Me.p_barra.Controls.Add(Me.LSeccion2)
    Me.p_barra.Controls.Add(Me._ptl_2)
    Me.p_barra.Controls.Add(Me._ptl_1)
    Me.p_barra.Controls.Add(Me._ptl_0)
    Me.p_barra.ForeColor = System.Drawing.SystemColors.ControlText
    Me.p_barra.Location = New System.Drawing.Point(6, 315)
    Me.p_barra.Name = "p_barra"
    Me.p_barra.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.p_barra.Size = New System.Drawing.Size(762, 185)
    Me.p_barra.TabIndex = 54
    Me.p_barra.TabStop = False
    '
    'LMatSeccion
    '
    Me.LMatSeccion.BackColor = System.Drawing.SystemColors.Control
    Me.LMatSeccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LMatSeccion.Cursor = System.Windows.Forms.Cursors.Default
    Me.LMatSeccion.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LMatSeccion.Location = New System.Drawing.Point(255, 56)
    Me.LMatSeccion.Name = "LMatSeccion"
    Me.LMatSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LMatSeccion.Size = New System.Drawing.Size(61, 17)
    Me.LMatSeccion.TabIndex = 63
    '
    'TMatSeccion
    '
    Me.TMatSeccion.AcceptsReturn = True
    Me.TMatSeccion.BackColor = System.Drawing.Color.White
    Me.TMatSeccion.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TMatSeccion.Enabled = False
    Me.TMatSeccion.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TMatSeccion.Location = New System.Drawing.Point(255, 28)
    Me.TMatSeccion.MaxLength = 0
    Me.TMatSeccion.Name = "TMatSeccion"
    Me.TMatSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TMatSeccion.Size = New System.Drawing.Size(61, 20)
    Me.TMatSeccion.TabIndex = 62
    '
    'LLMatSeccion
    '
    Me.LLMatSeccion.BackColor = System.Drawing.SystemColors.Control
    Me.LLMatSeccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LLMatSeccion.Cursor = System.Windows.Forms.Cursors.Default
    Me.LLMatSeccion.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LLMatSeccion.Location = New System.Drawing.Point(255, 8)
    Me.LLMatSeccion.Name = "LLMatSeccion"
    Me.LLMatSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LLMatSeccion.Size = New System.Drawing.Size(61, 17)
    Me.LLMatSeccion.TabIndex = 61
    Me.LLMatSeccion.Text = "Mat.secc."
    '
    '_tb_10
    '
    Me._tb_10.AcceptsReturn = True
    Me._tb_10.BackColor = System.Drawing.Color.White
    Me._tb_10.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_10.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_10.Location = New System.Drawing.Point(551, 154)
    Me._tb_10.MaxLength = 0
    Me._tb_10.Name = "_tb_10"
    Me._tb_10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_10.Size = New System.Drawing.Size(65, 20)
    Me._tb_10.TabIndex = 42
    '
    'TExcNPos
    '
    Me.TExcNPos.AcceptsReturn = True
    Me.TExcNPos.BackColor = System.Drawing.SystemColors.Window
    Me.TExcNPos.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TExcNPos.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TExcNPos.Location = New System.Drawing.Point(216, 144)
    Me.TExcNPos.MaxLength = 0
    Me.TExcNPos.Name = "TExcNPos"
    Me.TExcNPos.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TExcNPos.Size = New System.Drawing.Size(49, 20)
    Me.TExcNPos.TabIndex = 28
    Me.TExcNPos.Visible = False
    '
    'TExcNNeg
    '
    Me.TExcNNeg.AcceptsReturn = True
    Me.TExcNNeg.BackColor = System.Drawing.SystemColors.Window
    Me.TExcNNeg.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.TExcNNeg.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TExcNNeg.Location = New System.Drawing.Point(4, 144)
    Me.TExcNNeg.MaxLength = 0
    Me.TExcNNeg.Name = "TExcNNeg"
    Me.TExcNNeg.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TExcNNeg.Size = New System.Drawing.Size(49, 20)
    Me.TExcNNeg.TabIndex = 26
    Me.TExcNNeg.Visible = False
    '
    '_tb_9
    '
    Me._tb_9.AcceptsReturn = True
    Me._tb_9.BackColor = System.Drawing.Color.White
    Me._tb_9.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_9.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_9.Location = New System.Drawing.Point(619, 106)
    Me._tb_9.MaxLength = 0
    Me._tb_9.Name = "_tb_9"
    Me._tb_9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_9.Size = New System.Drawing.Size(65, 20)
    Me._tb_9.TabIndex = 41
    '
    '_tb_8
    '
    Me._tb_8.AcceptsReturn = True
    Me._tb_8.BackColor = System.Drawing.Color.White
    Me._tb_8.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_8.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_8.Location = New System.Drawing.Point(551, 106)
    Me._tb_8.MaxLength = 0
    Me._tb_8.Name = "_tb_8"
    Me._tb_8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_8.Size = New System.Drawing.Size(65, 20)
    Me._tb_8.TabIndex = 39
    '
    'FrTipoBarra
    '
    Me.FrTipoBarra.BackColor = System.Drawing.Color.Transparent
    Me.FrTipoBarra.Controls.Add(Me._OTipo_6)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_7)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_5)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_4)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_3)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_2)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_1)
    Me.FrTipoBarra.Controls.Add(Me._OTipo_0)
    Me.FrTipoBarra.ForeColor = System.Drawing.SystemColors.Highlight
    Me.FrTipoBarra.Location = New System.Drawing.Point(387, 54)
    Me.FrTipoBarra.Name = "FrTipoBarra"
    Me.FrTipoBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FrTipoBarra.Size = New System.Drawing.Size(158, 125)
    Me.FrTipoBarra.TabIndex = 29
    Me.FrTipoBarra.TabStop = False
    Me.FrTipoBarra.Text = "Tipo"
    '
    '_OTipo_6
    '
    Me._OTipo_6.AutoSize = True
    Me._OTipo_6.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_6.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_6.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_6.Location = New System.Drawing.Point(85, 16)
    Me._OTipo_6.Name = "_OTipo_6"
    Me._OTipo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_6.Size = New System.Drawing.Size(64, 17)
    Me._OTipo_6.TabIndex = 37
    Me._OTipo_6.TabStop = True
    Me._OTipo_6.Text = "Fictícea"
    Me._OTipo_6.UseVisualStyleBackColor = False
    '
    '_OTipo_7
    '
    Me._OTipo_7.AutoSize = True
    Me._OTipo_7.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_7.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_7.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_7.Location = New System.Drawing.Point(85, 51)
    Me._OTipo_7.Name = "_OTipo_7"
    Me._OTipo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_7.Size = New System.Drawing.Size(65, 17)
    Me._OTipo_7.TabIndex = 36
    Me._OTipo_7.TabStop = True
    Me._OTipo_7.Text = "Voladizo"
    Me._OTipo_7.UseVisualStyleBackColor = False
    '
    '_OTipo_5
    '
    Me._OTipo_5.AutoSize = True
    Me._OTipo_5.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_5.Location = New System.Drawing.Point(8, 51)
    Me._OTipo_5.Name = "_OTipo_5"
    Me._OTipo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_5.Size = New System.Drawing.Size(48, 17)
    Me._OTipo_5.TabIndex = 35
    Me._OTipo_5.TabStop = True
    Me._OTipo_5.Text = "Losa"
    Me._OTipo_5.UseVisualStyleBackColor = False
    '
    '_OTipo_4
    '
    Me._OTipo_4.AutoSize = True
    Me._OTipo_4.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_4.Location = New System.Drawing.Point(8, 87)
    Me._OTipo_4.Name = "_OTipo_4"
    Me._OTipo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_4.Size = New System.Drawing.Size(97, 17)
    Me._OTipo_4.TabIndex = 34
    Me._OTipo_4.TabStop = True
    Me._OTipo_4.Text = "Muro horizontal"
    Me._OTipo_4.UseVisualStyleBackColor = False
    '
    '_OTipo_3
    '
    Me._OTipo_3.AutoSize = True
    Me._OTipo_3.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_3.Location = New System.Drawing.Point(8, 69)
    Me._OTipo_3.Name = "_OTipo_3"
    Me._OTipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_3.Size = New System.Drawing.Size(86, 17)
    Me._OTipo_3.TabIndex = 33
    Me._OTipo_3.TabStop = True
    Me._OTipo_3.Text = "Muro vertical"
    Me._OTipo_3.UseVisualStyleBackColor = False
    '
    '_OTipo_2
    '
    Me._OTipo_2.AutoSize = True
    Me._OTipo_2.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_2.Location = New System.Drawing.Point(85, 34)
    Me._OTipo_2.Name = "_OTipo_2"
    Me._OTipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_2.Size = New System.Drawing.Size(45, 17)
    Me._OTipo_2.TabIndex = 32
    Me._OTipo_2.TabStop = True
    Me._OTipo_2.Text = "Pilar"
    Me._OTipo_2.UseVisualStyleBackColor = False
    '
    '_OTipo_1
    '
    Me._OTipo_1.AutoSize = True
    Me._OTipo_1.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_1.Location = New System.Drawing.Point(8, 34)
    Me._OTipo_1.Name = "_OTipo_1"
    Me._OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_1.Size = New System.Drawing.Size(46, 17)
    Me._OTipo_1.TabIndex = 31
    Me._OTipo_1.TabStop = True
    Me._OTipo_1.Text = "Viga"
    Me._OTipo_1.UseVisualStyleBackColor = False
    '
    '_OTipo_0
    '
    Me._OTipo_0.AutoSize = True
    Me._OTipo_0.BackColor = System.Drawing.Color.Transparent
    Me._OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OTipo_0.Location = New System.Drawing.Point(8, 16)
    Me._OTipo_0.Name = "_OTipo_0"
    Me._OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OTipo_0.Size = New System.Drawing.Size(71, 17)
    Me._OTipo_0.TabIndex = 30
    Me._OTipo_0.TabStop = True
    Me._OTipo_0.Text = "Sin definir"
    Me._OTipo_0.UseVisualStyleBackColor = False
    '
    '_tb_7
    '
    Me._tb_7.AcceptsReturn = True
    Me._tb_7.BackColor = System.Drawing.Color.White
    Me._tb_7.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_7.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_7.Location = New System.Drawing.Point(551, 28)
    Me._tb_7.MaxLength = 0
    Me._tb_7.Name = "_tb_7"
    Me._tb_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_7.Size = New System.Drawing.Size(81, 20)
    Me._tb_7.TabIndex = 24
    '
    '_tb_6
    '
    Me._tb_6.AcceptsReturn = True
    Me._tb_6.BackColor = System.Drawing.Color.White
    Me._tb_6.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_6.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_6.Location = New System.Drawing.Point(467, 28)
    Me._tb_6.MaxLength = 0
    Me._tb_6.Name = "_tb_6"
    Me._tb_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_6.Size = New System.Drawing.Size(81, 20)
    Me._tb_6.TabIndex = 22
    '
    'BBarraGrabar
    '
    Me.BBarraGrabar.BackColor = System.Drawing.SystemColors.Control
    Me.BBarraGrabar.Cursor = System.Windows.Forms.Cursors.Default
    Me.BBarraGrabar.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BBarraGrabar.Image = My.Resources.Resources.saveHS
    Me.BBarraGrabar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.BBarraGrabar.Location = New System.Drawing.Point(661, 14)
    Me.BBarraGrabar.Name = "BBarraGrabar"
    Me.BBarraGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BBarraGrabar.Size = New System.Drawing.Size(89, 41)
    Me.BBarraGrabar.TabIndex = 43
    Me.BBarraGrabar.Tag = "&Add"
    Me.BBarraGrabar.Text = "&Grabar"
    Me.BBarraGrabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.BBarraGrabar.UseVisualStyleBackColor = False
    '
    'C_rot_nf
    '
    Me.C_rot_nf.AutoSize = True
    Me.C_rot_nf.BackColor = System.Drawing.Color.Transparent
    Me.C_rot_nf.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.C_rot_nf.Cursor = System.Windows.Forms.Cursors.Default
    Me.C_rot_nf.ForeColor = System.Drawing.SystemColors.ControlText
    Me.C_rot_nf.Location = New System.Drawing.Point(162, 124)
    Me.C_rot_nf.Name = "C_rot_nf"
    Me.C_rot_nf.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.C_rot_nf.Size = New System.Drawing.Size(103, 17)
    Me.C_rot_nf.TabIndex = 27
    Me.C_rot_nf.Tag = "Pin node(+)"
    Me.C_rot_nf.Text = "Rótula N.&Frontal"
    Me.C_rot_nf.UseVisualStyleBackColor = False
    '
    'c_rot_nd
    '
    Me.c_rot_nd.AutoSize = True
    Me.c_rot_nd.BackColor = System.Drawing.Color.Transparent
    Me.c_rot_nd.Cursor = System.Windows.Forms.Cursors.Default
    Me.c_rot_nd.ForeColor = System.Drawing.SystemColors.ControlText
    Me.c_rot_nd.Location = New System.Drawing.Point(4, 124)
    Me.c_rot_nd.Name = "c_rot_nd"
    Me.c_rot_nd.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.c_rot_nd.Size = New System.Drawing.Size(101, 17)
    Me.c_rot_nd.TabIndex = 25
    Me.c_rot_nd.Tag = "Pin node(-)"
    Me.c_rot_nd.Text = "Rótula N.&Dorsal"
    Me.c_rot_nd.UseVisualStyleBackColor = False
    '
    'PictBarra
    '
    Me.PictBarra.BackColor = System.Drawing.SystemColors.Control
    Me.PictBarra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PictBarra.Controls.Add(Me.Line3)
    Me.PictBarra.Controls.Add(Me.Line2)
    Me.PictBarra.Controls.Add(Me._Line1_0)
    Me.PictBarra.Controls.Add(Me._Line1_1)
    Me.PictBarra.Controls.Add(Me._Line1_2)
    Me.PictBarra.Controls.Add(Me._Line1_3)
    Me.PictBarra.Cursor = System.Windows.Forms.Cursors.Default
    Me.PictBarra.Enabled = False
    Me.PictBarra.ForeColor = System.Drawing.SystemColors.ControlText
    Me.PictBarra.Location = New System.Drawing.Point(4, 88)
    Me.PictBarra.Name = "PictBarra"
    Me.PictBarra.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PictBarra.Size = New System.Drawing.Size(261, 25)
    Me.PictBarra.TabIndex = 48
    Me.PictBarra.TabStop = True
    '
    'Line3
    '
    Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
    Me.Line3.Location = New System.Drawing.Point(244, 4)
    Me.Line3.Name = "Line3"
    Me.Line3.Size = New System.Drawing.Size(1, 16)
    Me.Line3.TabIndex = 0
    '
    'Line2
    '
    Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
    Me.Line2.Location = New System.Drawing.Point(16, 4)
    Me.Line2.Name = "Line2"
    Me.Line2.Size = New System.Drawing.Size(1, 16)
    Me.Line2.TabIndex = 1
    '
    '_Line1_0
    '
    Me._Line1_0.BackColor = System.Drawing.Color.Blue
    Me._Line1_0.Location = New System.Drawing.Point(16, 12)
    Me._Line1_0.Name = "_Line1_0"
    Me._Line1_0.Size = New System.Drawing.Size(228, 1)
    Me._Line1_0.TabIndex = 2
    '
    '_Line1_1
    '
    Me._Line1_1.BackColor = System.Drawing.Color.Blue
    Me._Line1_1.Location = New System.Drawing.Point(16, 12)
    Me._Line1_1.Name = "_Line1_1"
    Me._Line1_1.Size = New System.Drawing.Size(228, 1)
    Me._Line1_1.TabIndex = 3
    '
    '_Line1_2
    '
    Me._Line1_2.BackColor = System.Drawing.SystemColors.WindowText
    Me._Line1_2.Location = New System.Drawing.Point(8, 12)
    Me._Line1_2.Name = "_Line1_2"
    Me._Line1_2.Size = New System.Drawing.Size(8, 1)
    Me._Line1_2.TabIndex = 4
    '
    '_Line1_3
    '
    Me._Line1_3.BackColor = System.Drawing.SystemColors.WindowText
    Me._Line1_3.Location = New System.Drawing.Point(244, 12)
    Me._Line1_3.Name = "_Line1_3"
    Me._Line1_3.Size = New System.Drawing.Size(8, 1)
    Me._Line1_3.TabIndex = 5
    '
    '_tb_0
    '
    Me._tb_0.AcceptsReturn = True
    Me._tb_0.BackColor = System.Drawing.Color.White
    Me._tb_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_0.Location = New System.Drawing.Point(4, 28)
    Me._tb_0.MaxLength = 0
    Me._tb_0.Name = "_tb_0"
    Me._tb_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_0.Size = New System.Drawing.Size(57, 20)
    Me._tb_0.TabIndex = 10
    '
    '_tb_1
    '
    Me._tb_1.AcceptsReturn = True
    Me._tb_1.BackColor = System.Drawing.Color.White
    Me._tb_1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_1.Location = New System.Drawing.Point(64, 28)
    Me._tb_1.MaxLength = 0
    Me._tb_1.Name = "_tb_1"
    Me._tb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_1.Size = New System.Drawing.Size(61, 20)
    Me._tb_1.TabIndex = 12
    '
    '_tb_2
    '
    Me._tb_2.AcceptsReturn = True
    Me._tb_2.BackColor = System.Drawing.Color.White
    Me._tb_2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_2.Location = New System.Drawing.Point(128, 28)
    Me._tb_2.MaxLength = 0
    Me._tb_2.Name = "_tb_2"
    Me._tb_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_2.Size = New System.Drawing.Size(61, 20)
    Me._tb_2.TabIndex = 14
    '
    '_tb_3
    '
    Me._tb_3.AcceptsReturn = True
    Me._tb_3.BackColor = System.Drawing.Color.White
    Me._tb_3.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_3.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_3.Location = New System.Drawing.Point(192, 28)
    Me._tb_3.MaxLength = 0
    Me._tb_3.Name = "_tb_3"
    Me._tb_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_3.Size = New System.Drawing.Size(61, 20)
    Me._tb_3.TabIndex = 16
    '
    '_tb_4
    '
    Me._tb_4.AcceptsReturn = True
    Me._tb_4.BackColor = System.Drawing.Color.White
    Me._tb_4.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_4.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_4.Location = New System.Drawing.Point(319, 28)
    Me._tb_4.MaxLength = 0
    Me._tb_4.Name = "_tb_4"
    Me._tb_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_4.Size = New System.Drawing.Size(61, 20)
    Me._tb_4.TabIndex = 18
    '
    '_tb_5
    '
    Me._tb_5.AcceptsReturn = True
    Me._tb_5.BackColor = System.Drawing.Color.White
    Me._tb_5.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._tb_5.ForeColor = System.Drawing.SystemColors.WindowText
    Me._tb_5.Location = New System.Drawing.Point(383, 28)
    Me._tb_5.MaxLength = 0
    Me._tb_5.Name = "_tb_5"
    Me._tb_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._tb_5.Size = New System.Drawing.Size(81, 20)
    Me._tb_5.TabIndex = 20
    '
    '_ptl_10
    '
    Me._ptl_10.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_10.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_10.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_10.Location = New System.Drawing.Point(551, 134)
    Me._ptl_10.Name = "_ptl_10"
    Me._ptl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_10.Size = New System.Drawing.Size(65, 17)
    Me._ptl_10.TabIndex = 60
    Me._ptl_10.Tag = "Rotation(x) (º)"
    Me._ptl_10.Text = "Kr Inercia"
    '
    'LLongi
    '
    Me.LLongi.BackColor = System.Drawing.SystemColors.Control
    Me.LLongi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LLongi.Cursor = System.Windows.Forms.Cursors.Default
    Me.LLongi.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LLongi.Location = New System.Drawing.Point(64, 56)
    Me.LLongi.Name = "LLongi"
    Me.LLongi.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LLongi.Size = New System.Drawing.Size(125, 17)
    Me.LLongi.TabIndex = 59
    Me.LLongi.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_LExc_1
    '
    Me._LExc_1.AutoSize = True
    Me._LExc_1.BackColor = System.Drawing.Color.Transparent
    Me._LExc_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._LExc_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._LExc_1.Location = New System.Drawing.Point(146, 148)
    Me._LExc_1.Name = "_LExc_1"
    Me._LExc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._LExc_1.Size = New System.Drawing.Size(71, 13)
    Me._LExc_1.TabIndex = 58
    Me._LExc_1.Text = "Excentricidad"
    Me._LExc_1.Visible = False
    '
    '_LExc_0
    '
    Me._LExc_0.AutoSize = True
    Me._LExc_0.BackColor = System.Drawing.Color.Transparent
    Me._LExc_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._LExc_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._LExc_0.Location = New System.Drawing.Point(53, 148)
    Me._LExc_0.Name = "_LExc_0"
    Me._LExc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._LExc_0.Size = New System.Drawing.Size(71, 13)
    Me._LExc_0.TabIndex = 57
    Me._LExc_0.Text = "Excentricidad"
    Me._LExc_0.Visible = False
    '
    '_ptl_9
    '
    Me._ptl_9.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_9.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_9.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_9.Location = New System.Drawing.Point(619, 86)
    Me._ptl_9.Name = "_ptl_9"
    Me._ptl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_9.Size = New System.Drawing.Size(65, 17)
    Me._ptl_9.TabIndex = 40
    Me._ptl_9.Tag = "Rotation(x) (º)"
    Me._ptl_9.Text = "Beta z"
    '
    '_ptl_8
    '
    Me._ptl_8.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_8.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_8.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_8.Location = New System.Drawing.Point(551, 86)
    Me._ptl_8.Name = "_ptl_8"
    Me._ptl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_8.Size = New System.Drawing.Size(65, 17)
    Me._ptl_8.TabIndex = 38
    Me._ptl_8.Tag = "Rotation(x) (º)"
    Me._ptl_8.Text = "Beta y"
    '
    'LMaterial
    '
    Me.LMaterial.BackColor = System.Drawing.SystemColors.Control
    Me.LMaterial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LMaterial.Cursor = System.Windows.Forms.Cursors.Default
    Me.LMaterial.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LMaterial.Location = New System.Drawing.Point(319, 56)
    Me.LMaterial.Name = "LMaterial"
    Me.LMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LMaterial.Size = New System.Drawing.Size(61, 17)
    Me.LMaterial.TabIndex = 50
    '
    'LSeccion
    '
    Me.LSeccion.BackColor = System.Drawing.SystemColors.Control
    Me.LSeccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LSeccion.Cursor = System.Windows.Forms.Cursors.Default
    Me.LSeccion.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LSeccion.Location = New System.Drawing.Point(192, 56)
    Me.LSeccion.Name = "LSeccion"
    Me.LSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LSeccion.Size = New System.Drawing.Size(61, 17)
    Me.LSeccion.TabIndex = 49
    '
    '_ptl_7
    '
    Me._ptl_7.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_7.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_7.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_7.Location = New System.Drawing.Point(551, 8)
    Me._ptl_7.Name = "_ptl_7"
    Me._ptl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_7.Size = New System.Drawing.Size(81, 17)
    Me._ptl_7.TabIndex = 23
    Me._ptl_7.Tag = "Rotation(x) (º)"
    Me._ptl_7.Text = "Nombre"
    '
    '_ptl_6
    '
    Me._ptl_6.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_6.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_6.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_6.Location = New System.Drawing.Point(467, 8)
    Me._ptl_6.Name = "_ptl_6"
    Me._ptl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_6.Size = New System.Drawing.Size(81, 17)
    Me._ptl_6.TabIndex = 21
    Me._ptl_6.Tag = "Rotation(x) (º)"
    Me._ptl_6.Text = "Ancho tributario"
    '
    '_ptl_5
    '
    Me._ptl_5.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_5.Location = New System.Drawing.Point(383, 8)
    Me._ptl_5.Name = "_ptl_5"
    Me._ptl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_5.Size = New System.Drawing.Size(81, 17)
    Me._ptl_5.TabIndex = 19
    Me._ptl_5.Tag = "Rotation(x) (º)"
    Me._ptl_5.Text = "&Giro en x  (º)"
    '
    '_ptl_4
    '
    Me._ptl_4.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_4.Location = New System.Drawing.Point(319, 8)
    Me._ptl_4.Name = "_ptl_4"
    Me._ptl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_4.Size = New System.Drawing.Size(61, 17)
    Me._ptl_4.TabIndex = 17
    Me._ptl_4.Text = "&Material"
    '
    'LSeccion2
    '
    Me.LSeccion2.BackColor = System.Drawing.SystemColors.Control
    Me.LSeccion2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LSeccion2.Cursor = System.Windows.Forms.Cursors.Default
    Me.LSeccion2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LSeccion2.Location = New System.Drawing.Point(192, 8)
    Me.LSeccion2.Name = "LSeccion2"
    Me.LSeccion2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LSeccion2.Size = New System.Drawing.Size(61, 17)
    Me.LSeccion2.TabIndex = 15
    Me.LSeccion2.Tag = "&Section"
    Me.LSeccion2.Text = "&Sección"
    '
    '_ptl_2
    '
    Me._ptl_2.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_2.Location = New System.Drawing.Point(128, 8)
    Me._ptl_2.Name = "_ptl_2"
    Me._ptl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_2.Size = New System.Drawing.Size(61, 17)
    Me._ptl_2.TabIndex = 13
    Me._ptl_2.Tag = "To  node:"
    Me._ptl_2.Text = "A&l nudo"
    '
    '_ptl_1
    '
    Me._ptl_1.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_1.Location = New System.Drawing.Point(64, 8)
    Me._ptl_1.Name = "_ptl_1"
    Me._ptl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_1.Size = New System.Drawing.Size(61, 17)
    Me._ptl_1.TabIndex = 11
    Me._ptl_1.Tag = "From node:"
    Me._ptl_1.Text = "D&el nudo"
    '
    '_ptl_0
    '
    Me._ptl_0.BackColor = System.Drawing.SystemColors.Control
    Me._ptl_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._ptl_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._ptl_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me._ptl_0.Location = New System.Drawing.Point(4, 8)
    Me._ptl_0.Name = "_ptl_0"
    Me._ptl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._ptl_0.Size = New System.Drawing.Size(57, 17)
    Me._ptl_0.TabIndex = 9
    Me._ptl_0.Tag = "Member:"
    Me._ptl_0.Text = "&Barra"
    '
    'LvBarras
    '
    Me.LvBarras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.LvBarras.BackColor = System.Drawing.SystemColors.Window
    Me.LvBarras.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LvBarras.FullRowSelect = True
    Me.LvBarras.GridLines = True
    Me.LvBarras.HideSelection = False
    Me.LvBarras.Location = New System.Drawing.Point(6, 31)
    Me.LvBarras.Name = "LvBarras"
    Me.LvBarras.Size = New System.Drawing.Size(762, 278)
    Me.LvBarras.TabIndex = 53
    Me.LvBarras.UseCompatibleStateImageBehavior = False
    Me.LvBarras.View = System.Windows.Forms.View.Details
    '
    'TabParametros
    '
    Me.TabParametros.Controls.Add(Me.StrGrParametros)
    Me.TabParametros.Controls.Add(Me.TS_Parametros)
    Me.TabParametros.Location = New System.Drawing.Point(4, 22)
    Me.TabParametros.Name = "TabParametros"
    Me.TabParametros.Padding = New System.Windows.Forms.Padding(3)
    Me.TabParametros.Size = New System.Drawing.Size(774, 506)
    Me.TabParametros.TabIndex = 2
    Me.TabParametros.Text = "Parámetros"
    Me.TabParametros.UseVisualStyleBackColor = True
    '
    'StrGrParametros
    '
    Me.StrGrParametros.AlPulsarEnterDesplazarCursorHaciaAbajo = False
    Me.StrGrParametros.Dock = System.Windows.Forms.DockStyle.Fill
    Me.StrGrParametros.Location = New System.Drawing.Point(3, 28)
    Me.StrGrParametros.MostrarPanelInferior = False
    Me.StrGrParametros.MostrarPanelSuperior = False
    Me.StrGrParametros.Name = "StrGrParametros"
    Me.StrGrParametros.PieActualizacionAutomatica = False
    Me.StrGrParametros.Size = New System.Drawing.Size(768, 475)
    Me.StrGrParametros.TabIndex = 60
    '
    'TS_Parametros
    '
    Me.TS_Parametros.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ParamLista, Me.TSB_ParamCopiar, Me.ToolStripSeparator6, Me.TSB_ParamEditar, Me.TSB_ParamGrabar, Me.TSB_ParamBorrar, Me.ToolStripSeparator7, Me.TSB_ParamCerrar})
    Me.TS_Parametros.Location = New System.Drawing.Point(3, 3)
    Me.TS_Parametros.Name = "TS_Parametros"
    Me.TS_Parametros.Size = New System.Drawing.Size(768, 25)
    Me.TS_Parametros.TabIndex = 58
    Me.TS_Parametros.Text = "ToolStrip3"
    '
    'TSB_ParamLista
    '
    Me.TSB_ParamLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_ParamLista.Image = My.Resources.Resources.RehacerLista_16
    Me.TSB_ParamLista.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamLista.Name = "TSB_ParamLista"
    Me.TSB_ParamLista.Size = New System.Drawing.Size(23, 22)
    Me.TSB_ParamLista.Text = "(F5) Rehacer lista"
    '
    'TSB_ParamCopiar
    '
    Me.TSB_ParamCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_ParamCopiar.Image = My.Resources.Resources.CopyHS
    Me.TSB_ParamCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamCopiar.Name = "TSB_ParamCopiar"
    Me.TSB_ParamCopiar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_ParamCopiar.Text = "Copiar lista"
    '
    'ToolStripSeparator6
    '
    Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
    Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_ParamEditar
    '
    Me.TSB_ParamEditar.Checked = True
    Me.TSB_ParamEditar.CheckOnClick = True
    Me.TSB_ParamEditar.CheckState = System.Windows.Forms.CheckState.Checked
    Me.TSB_ParamEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_ParamEditar.Image = My.Resources.Resources.lock_open
    Me.TSB_ParamEditar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamEditar.Name = "TSB_ParamEditar"
    Me.TSB_ParamEditar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_ParamEditar.Text = "Editar datos"
    '
    'TSB_ParamGrabar
    '
    Me.TSB_ParamGrabar.Enabled = False
    Me.TSB_ParamGrabar.Image = My.Resources.Resources.saveHS
    Me.TSB_ParamGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamGrabar.Name = "TSB_ParamGrabar"
    Me.TSB_ParamGrabar.Size = New System.Drawing.Size(60, 22)
    Me.TSB_ParamGrabar.Text = "Grabar"
    '
    'TSB_ParamBorrar
    '
    Me.TSB_ParamBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.TSB_ParamBorrar.Image = My.Resources.Resources.DeleteHS
    Me.TSB_ParamBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamBorrar.Name = "TSB_ParamBorrar"
    Me.TSB_ParamBorrar.Size = New System.Drawing.Size(23, 22)
    Me.TSB_ParamBorrar.Text = "Borrar"
    '
    'ToolStripSeparator7
    '
    Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
    Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
    '
    'TSB_ParamCerrar
    '
    Me.TSB_ParamCerrar.Image = My.Resources.Resources.Cerrar16
    Me.TSB_ParamCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSB_ParamCerrar.Name = "TSB_ParamCerrar"
    Me.TSB_ParamCerrar.Size = New System.Drawing.Size(58, 22)
    Me.TSB_ParamCerrar.Text = "Cerrar"
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Info})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 544)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
    Me.StatusStrip1.TabIndex = 1
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'TSL_Info
    '
    Me.TSL_Info.Name = "TSL_Info"
    Me.TSL_Info.Size = New System.Drawing.Size(15, 17)
    Me.TSL_Info.Text = ".."
    '
    'FNudosBarras
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(792, 566)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.TabControl1)
    Me.KeyPreview = True
    Me.Name = "FNudosBarras"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Definición de datos"
    Me.TabControl1.ResumeLayout(False)
    Me.TabNudos.ResumeLayout(False)
    Me.TabNudos.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.TabBarras.ResumeLayout(False)
    Me.TabBarras.PerformLayout()
    Me.ToolStrip2.ResumeLayout(False)
    Me.ToolStrip2.PerformLayout()
    Me.p_barra.ResumeLayout(False)
    Me.p_barra.PerformLayout()
    Me.FrTipoBarra.ResumeLayout(False)
    Me.FrTipoBarra.PerformLayout()
    Me.PictBarra.ResumeLayout(False)
    Me.TabParametros.ResumeLayout(False)
    Me.TabParametros.PerformLayout()
    Me.TS_Parametros.ResumeLayout(False)
    Me.TS_Parametros.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabNudos As System.Windows.Forms.TabPage
    Friend WithEvents TabBarras As System.Windows.Forms.TabPage
    Public WithEvents LvBarras As System.Windows.Forms.ListView
    Public WithEvents p_barra As System.Windows.Forms.GroupBox
    Public WithEvents _tb_10 As System.Windows.Forms.TextBox
    Public WithEvents TExcNPos As System.Windows.Forms.TextBox
    Public WithEvents TExcNNeg As System.Windows.Forms.TextBox
    Public WithEvents _tb_9 As System.Windows.Forms.TextBox
    Public WithEvents _tb_8 As System.Windows.Forms.TextBox
    Public WithEvents FrTipoBarra As System.Windows.Forms.GroupBox
    Public WithEvents _OTipo_6 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_7 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_5 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_4 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_3 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OTipo_0 As System.Windows.Forms.RadioButton
    Public WithEvents _tb_7 As System.Windows.Forms.TextBox
    Public WithEvents _tb_6 As System.Windows.Forms.TextBox
    Public WithEvents BBarraGrabar As System.Windows.Forms.Button
    Public WithEvents C_rot_nf As System.Windows.Forms.CheckBox
    Public WithEvents c_rot_nd As System.Windows.Forms.CheckBox
    Public WithEvents PictBarra As System.Windows.Forms.Panel
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents _Line1_0 As System.Windows.Forms.Label
    Public WithEvents _Line1_1 As System.Windows.Forms.Label
    Public WithEvents _Line1_2 As System.Windows.Forms.Label
    Public WithEvents _Line1_3 As System.Windows.Forms.Label
    Public WithEvents _tb_0 As System.Windows.Forms.TextBox
    Public WithEvents _tb_1 As System.Windows.Forms.TextBox
    Public WithEvents _tb_2 As System.Windows.Forms.TextBox
    Public WithEvents _tb_3 As System.Windows.Forms.TextBox
    Public WithEvents _tb_4 As System.Windows.Forms.TextBox
    Public WithEvents _tb_5 As System.Windows.Forms.TextBox
    Public WithEvents _ptl_10 As System.Windows.Forms.Label
    Public WithEvents LLongi As System.Windows.Forms.Label
    Public WithEvents _LExc_1 As System.Windows.Forms.Label
    Public WithEvents _LExc_0 As System.Windows.Forms.Label
    Public WithEvents _ptl_9 As System.Windows.Forms.Label
    Public WithEvents _ptl_8 As System.Windows.Forms.Label
    Public WithEvents LMaterial As System.Windows.Forms.Label
    Public WithEvents LSeccion As System.Windows.Forms.Label
    Public WithEvents _ptl_7 As System.Windows.Forms.Label
    Public WithEvents _ptl_6 As System.Windows.Forms.Label
    Public WithEvents _ptl_5 As System.Windows.Forms.Label
    Public WithEvents _ptl_4 As System.Windows.Forms.Label
    Public WithEvents LSeccion2 As System.Windows.Forms.Label
    Public WithEvents _ptl_2 As System.Windows.Forms.Label
    Public WithEvents _ptl_1 As System.Windows.Forms.Label
    Public WithEvents _ptl_0 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StrGrNudos As TelreVia.StrGrid
    Friend WithEvents TSB_NudosCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_BarrasLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BarrasCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_BarrasCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_NudosBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_BarrasBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSB_NudosEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_NudosGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Redondear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TMatSeccion As System.Windows.Forms.TextBox
    Public WithEvents LLMatSeccion As System.Windows.Forms.Label
    Public WithEvents LMatSeccion As System.Windows.Forms.Label
    Friend WithEvents TabParametros As System.Windows.Forms.TabPage
    Friend WithEvents StrGrParametros As TelreVia.StrGrid
    Friend WithEvents TS_Parametros As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_ParamLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ParamCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ParamEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ParamGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ParamBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ParamCerrar As System.Windows.Forms.ToolStripButton
End Class
