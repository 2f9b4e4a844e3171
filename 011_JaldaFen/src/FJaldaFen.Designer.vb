<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FJaldaFen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FJaldaFen))
        Me.StrPanelTop = New TelreVia.StrPanel()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BNueva = New System.Windows.Forms.Button()
        Me.StrPanel3 = New TelreVia.StrPanel()
        Me.BSelOperar = New System.Windows.Forms.Button()
        Me.BSelBorrar = New System.Windows.Forms.Button()
        Me.BSelGirar = New System.Windows.Forms.Button()
        Me.BSelImprimir = New System.Windows.Forms.Button()
        Me.BSElPegar = New System.Windows.Forms.Button()
        Me.BSelCopiar = New System.Windows.Forms.Button()
        Me.BSelUnidades = New System.Windows.Forms.Button()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.StrPanel2 = New TelreVia.StrPanel()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.Icono = New System.Windows.Forms.PictureBox()
        Me.LCanto = New System.Windows.Forms.Label()
        Me.LAncho = New System.Windows.Forms.Label()
        Me.LVSecc = New System.Windows.Forms.ListView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LCantoMaximo = New System.Windows.Forms.Label()
        Me.LAnchoMaximo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.Panel()
        Me.MenuDibujo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopiarDibujoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaSeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarSeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrabarSeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UnidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.XMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarXMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarXMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirSeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OperarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GirarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarSecciónRecortadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarSeccionRecortadaHormigonMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeJaldaFenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MaterialesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Calculo = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsfuerzosUltimosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirEsfuerzosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoElasticoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DibujarLineasAnchoCantoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DibujarGAnchoCantoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.StrPanelTop.SuspendLayout()
        Me.StrPanel3.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.PanelInf.SuspendLayout()
        CType(Me.Icono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuDibujo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StrPanelTop
        '
        Me.StrPanelTop.BordeTexto = TelreVia.StrPanel.StrBorderStyle.None
        Me.StrPanelTop.CentrarTitulo = True
        Me.StrPanelTop.ColorRelleno = System.Drawing.Color.White
        Me.StrPanelTop.Controls.Add(Me.BEditar)
        Me.StrPanelTop.Controls.Add(Me.BNueva)
        Me.StrPanelTop.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.StrPanelTop.Grosor = 1.0!
        Me.StrPanelTop.Location = New System.Drawing.Point(4, 4)
        Me.StrPanelTop.MargenDerecha = 1.0!
        Me.StrPanelTop.MargenInferior = 1.0!
        Me.StrPanelTop.MargenIzquierda = 1.0!
        Me.StrPanelTop.MargenSuperior = 5.0!
        Me.StrPanelTop.Name = "StrPanelTop"
        Me.StrPanelTop.Radio = 10.0!
        Me.StrPanelTop.RellenarFondo = True
        Me.StrPanelTop.Size = New System.Drawing.Size(180, 76)
        Me.StrPanelTop.TabIndex = 0
        Me.StrPanelTop.Text = "SECCION"
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = My.Resources.openHS
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(92, 28)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.Size = New System.Drawing.Size(68, 40)
        Me.BEditar.TabIndex = 4
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BNueva
        '
        Me.BNueva.BackColor = System.Drawing.SystemColors.Control
        Me.BNueva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNueva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNueva.Image = My.Resources.NewDocumentHS
        Me.BNueva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNueva.Location = New System.Drawing.Point(20, 28)
        Me.BNueva.Name = "BNueva"
        Me.BNueva.Size = New System.Drawing.Size(68, 40)
        Me.BNueva.TabIndex = 3
        Me.BNueva.Text = "&Nueva"
        Me.BNueva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNueva.UseVisualStyleBackColor = False
        '
        'StrPanel3
        '
        Me.StrPanel3.BordeTexto = TelreVia.StrPanel.StrBorderStyle.None
        Me.StrPanel3.CentrarTitulo = True
        Me.StrPanel3.ColorRelleno = System.Drawing.Color.White
        Me.StrPanel3.Controls.Add(Me.BSelOperar)
        Me.StrPanel3.Controls.Add(Me.BSelBorrar)
        Me.StrPanel3.Controls.Add(Me.BSelGirar)
        Me.StrPanel3.Controls.Add(Me.BSelImprimir)
        Me.StrPanel3.Controls.Add(Me.BSElPegar)
        Me.StrPanel3.Controls.Add(Me.BSelCopiar)
        Me.StrPanel3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.StrPanel3.Grosor = 1.0!
        Me.StrPanel3.Location = New System.Drawing.Point(188, 4)
        Me.StrPanel3.MargenDerecha = 1.0!
        Me.StrPanel3.MargenInferior = 1.0!
        Me.StrPanel3.MargenIzquierda = 1.0!
        Me.StrPanel3.MargenSuperior = 5.0!
        Me.StrPanel3.Name = "StrPanel3"
        Me.StrPanel3.Radio = 10.0!
        Me.StrPanel3.RellenarFondo = True
        Me.StrPanel3.Size = New System.Drawing.Size(419, 76)
        Me.StrPanel3.TabIndex = 3
        Me.StrPanel3.Text = "SELECCION ACTUAL"
        '
        'BSelOperar
        '
        Me.BSelOperar.BackColor = System.Drawing.SystemColors.Control
        Me.BSelOperar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelOperar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelOperar.Image = My.Resources.services
        Me.BSelOperar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelOperar.Location = New System.Drawing.Point(276, 28)
        Me.BSelOperar.Name = "BSelOperar"
        Me.BSelOperar.Size = New System.Drawing.Size(60, 40)
        Me.BSelOperar.TabIndex = 9
        Me.BSelOperar.Text = "Operar"
        Me.BSelOperar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelOperar.UseVisualStyleBackColor = False
        '
        'BSelBorrar
        '
        Me.BSelBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BSelBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelBorrar.Image = My.Resources.DeleteHS
        Me.BSelBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelBorrar.Location = New System.Drawing.Point(212, 28)
        Me.BSelBorrar.Name = "BSelBorrar"
        Me.BSelBorrar.Size = New System.Drawing.Size(60, 40)
        Me.BSelBorrar.TabIndex = 6
        Me.BSelBorrar.Text = "Borrar"
        Me.BSelBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelBorrar.UseVisualStyleBackColor = False
        '
        'BSelGirar
        '
        Me.BSelGirar.BackColor = System.Drawing.SystemColors.Control
        Me.BSelGirar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelGirar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelGirar.Image = My.Resources.RepeatHS
        Me.BSelGirar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelGirar.Location = New System.Drawing.Point(340, 28)
        Me.BSelGirar.Name = "BSelGirar"
        Me.BSelGirar.Size = New System.Drawing.Size(60, 40)
        Me.BSelGirar.TabIndex = 8
        Me.BSelGirar.Text = "Girar"
        Me.BSelGirar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelGirar.UseVisualStyleBackColor = False
        '
        'BSelImprimir
        '
        Me.BSelImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BSelImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelImprimir.Image = My.Resources.PrintHS
        Me.BSelImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelImprimir.Location = New System.Drawing.Point(148, 28)
        Me.BSelImprimir.Name = "BSelImprimir"
        Me.BSelImprimir.Size = New System.Drawing.Size(60, 40)
        Me.BSelImprimir.TabIndex = 5
        Me.BSelImprimir.Text = "Imprimir"
        Me.BSelImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelImprimir.UseVisualStyleBackColor = False
        '
        'BSElPegar
        '
        Me.BSElPegar.BackColor = System.Drawing.SystemColors.Control
        Me.BSElPegar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSElPegar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSElPegar.Image = My.Resources.PasteHS
        Me.BSElPegar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSElPegar.Location = New System.Drawing.Point(84, 28)
        Me.BSElPegar.Name = "BSElPegar"
        Me.BSElPegar.Size = New System.Drawing.Size(60, 40)
        Me.BSElPegar.TabIndex = 4
        Me.BSElPegar.Text = "Pegar"
        Me.BSElPegar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSElPegar.UseVisualStyleBackColor = False
        '
        'BSelCopiar
        '
        Me.BSelCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BSelCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelCopiar.Image = My.Resources.CopyHS
        Me.BSelCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelCopiar.Location = New System.Drawing.Point(20, 28)
        Me.BSelCopiar.Name = "BSelCopiar"
        Me.BSelCopiar.Size = New System.Drawing.Size(60, 40)
        Me.BSelCopiar.TabIndex = 3
        Me.BSelCopiar.Text = "Copiar"
        Me.BSelCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelCopiar.UseVisualStyleBackColor = False
        '
        'BSelUnidades
        '
        Me.BSelUnidades.BackColor = System.Drawing.SystemColors.Control
        Me.BSelUnidades.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSelUnidades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSelUnidades.Image = My.Resources.ShowRulerHS
        Me.BSelUnidades.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSelUnidades.Location = New System.Drawing.Point(612, 32)
        Me.BSelUnidades.Name = "BSelUnidades"
        Me.BSelUnidades.Size = New System.Drawing.Size(68, 40)
        Me.BSelUnidades.TabIndex = 7
        Me.BSelUnidades.Text = "Unidades"
        Me.BSelUnidades.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSelUnidades.UseVisualStyleBackColor = False
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.StrPanelTop)
        Me.PanelTop.Controls.Add(Me.StrPanel3)
        Me.PanelTop.Controls.Add(Me.BSelUnidades)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(764, 84)
        Me.PanelTop.TabIndex = 4
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(686, 32)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'StrPanel2
        '
        Me.StrPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.StrPanel2.BordeTexto = TelreVia.StrPanel.StrBorderStyle.None
        Me.StrPanel2.CentrarTitulo = False
        Me.StrPanel2.ColorRelleno = System.Drawing.Color.White
        Me.StrPanel2.Grosor = 1.0!
        Me.StrPanel2.Location = New System.Drawing.Point(4, 4)
        Me.StrPanel2.MargenDerecha = 1.0!
        Me.StrPanel2.MargenInferior = 1.0!
        Me.StrPanel2.MargenIzquierda = 1.0!
        Me.StrPanel2.MargenSuperior = 5.0!
        Me.StrPanel2.Name = "StrPanel2"
        Me.StrPanel2.Radio = 20.0!
        Me.StrPanel2.RellenarFondo = True
        Me.StrPanel2.Size = New System.Drawing.Size(712, 44)
        Me.StrPanel2.TabIndex = 2
        Me.StrPanel2.Text = ""
        '
        'PanelInf
        '
        Me.PanelInf.Controls.Add(Me.StrPanel2)
        Me.PanelInf.Controls.Add(Me.Icono)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 489)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(764, 52)
        Me.PanelInf.TabIndex = 5
        '
        'Icono
        '
        Me.Icono.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Icono.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Icono.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icono.Image = CType(resources.GetObject("Icono.Image"), System.Drawing.Image)
        Me.Icono.Location = New System.Drawing.Point(722, 8)
        Me.Icono.Name = "Icono"
        Me.Icono.Size = New System.Drawing.Size(36, 36)
        Me.Icono.TabIndex = 21
        Me.Icono.TabStop = False
        '
        'LCanto
        '
        Me.LCanto.BackColor = System.Drawing.SystemColors.Control
        Me.LCanto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCanto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCanto.Location = New System.Drawing.Point(118, 28)
        Me.LCanto.Name = "LCanto"
        Me.LCanto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCanto.Size = New System.Drawing.Size(104, 20)
        Me.LCanto.TabIndex = 20
        '
        'LAncho
        '
        Me.LAncho.BackColor = System.Drawing.SystemColors.Control
        Me.LAncho.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAncho.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAncho.Location = New System.Drawing.Point(8, 28)
        Me.LAncho.Name = "LAncho"
        Me.LAncho.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAncho.Size = New System.Drawing.Size(104, 20)
        Me.LAncho.TabIndex = 19
        '
        'LVSecc
        '
        Me.LVSecc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVSecc.Dock = System.Windows.Forms.DockStyle.Left
        Me.LVSecc.FullRowSelect = True
        Me.LVSecc.GridLines = True
        Me.LVSecc.HideSelection = False
        Me.LVSecc.Location = New System.Drawing.Point(0, 108)
        Me.LVSecc.Name = "LVSecc"
        Me.LVSecc.Size = New System.Drawing.Size(500, 381)
        Me.LVSecc.TabIndex = 22
        Me.LVSecc.UseCompatibleStateImageBehavior = False
        Me.LVSecc.View = System.Windows.Forms.View.Details
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(500, 108)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 381)
        Me.Splitter1.TabIndex = 23
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LCantoMaximo)
        Me.Panel1.Controls.Add(Me.LAnchoMaximo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LCanto)
        Me.Panel1.Controls.Add(Me.LAncho)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(503, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(261, 100)
        Me.Panel1.TabIndex = 24
        '
        'LCantoMaximo
        '
        Me.LCantoMaximo.BackColor = System.Drawing.SystemColors.Control
        Me.LCantoMaximo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCantoMaximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCantoMaximo.Location = New System.Drawing.Point(118, 51)
        Me.LCantoMaximo.Name = "LCantoMaximo"
        Me.LCantoMaximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCantoMaximo.Size = New System.Drawing.Size(104, 20)
        Me.LCantoMaximo.TabIndex = 25
        '
        'LAnchoMaximo
        '
        Me.LAnchoMaximo.BackColor = System.Drawing.SystemColors.Control
        Me.LAnchoMaximo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnchoMaximo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAnchoMaximo.Location = New System.Drawing.Point(8, 51)
        Me.LAnchoMaximo.Name = "LAnchoMaximo"
        Me.LAnchoMaximo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnchoMaximo.Size = New System.Drawing.Size(104, 20)
        Me.LAnchoMaximo.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(121, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Canto"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(101, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Ancho"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.ContextMenuStrip = Me.MenuDibujo
        Me.P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P1.Location = New System.Drawing.Point(503, 108)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(261, 281)
        Me.P1.TabIndex = 26
        '
        'MenuDibujo
        '
        Me.MenuDibujo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarDibujoToolStripMenuItem, Me.ImprimirToolStripMenuItem1})
        Me.MenuDibujo.Name = "MenuDibujo"
        Me.MenuDibujo.Size = New System.Drawing.Size(162, 48)
        '
        'CopiarDibujoToolStripMenuItem
        '
        Me.CopiarDibujoToolStripMenuItem.Image = My.Resources.CopyHS
        Me.CopiarDibujoToolStripMenuItem.Name = "CopiarDibujoToolStripMenuItem"
        Me.CopiarDibujoToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CopiarDibujoToolStripMenuItem.Text = "Copiar dibujo"
        '
        'ImprimirToolStripMenuItem1
        '
        Me.ImprimirToolStripMenuItem1.Image = My.Resources.PrintHS
        Me.ImprimirToolStripMenuItem1.Name = "ImprimirToolStripMenuItem1"
        Me.ImprimirToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ImprimirToolStripMenuItem1.Text = "Imprimir sección"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaSeccionMenuItem, Me.EditarMenuItem, Me.ToolStripSeparator5, Me.ImportarSeccionesToolStripMenuItem, Me.GrabarSeccionesToolStripMenuItem, Me.ToolStripSeparator1, Me.UnidadesToolStripMenuItem, Me.ToolStripSeparator9, Me.XMLMenuItem, Me.ToolStripSeparator6, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'NuevaSeccionMenuItem
        '
        Me.NuevaSeccionMenuItem.Image = My.Resources.NewDocumentHS
        Me.NuevaSeccionMenuItem.Name = "NuevaSeccionMenuItem"
        Me.NuevaSeccionMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.NuevaSeccionMenuItem.Text = "Nueva sección"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.EditarMenuItem.Text = "Editar sección"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(173, 6)
        '
        'ImportarSeccionesToolStripMenuItem
        '
        Me.ImportarSeccionesToolStripMenuItem.Image = My.Resources.Entrar_16
        Me.ImportarSeccionesToolStripMenuItem.Name = "ImportarSeccionesToolStripMenuItem"
        Me.ImportarSeccionesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ImportarSeccionesToolStripMenuItem.Text = "Importar secciones"
        '
        'GrabarSeccionesToolStripMenuItem
        '
        Me.GrabarSeccionesToolStripMenuItem.Image = My.Resources.saveHS
        Me.GrabarSeccionesToolStripMenuItem.Name = "GrabarSeccionesToolStripMenuItem"
        Me.GrabarSeccionesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.GrabarSeccionesToolStripMenuItem.Text = "Grabar secciones"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(173, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'UnidadesToolStripMenuItem
        '
        Me.UnidadesToolStripMenuItem.Image = My.Resources.ShowRulerHS
        Me.UnidadesToolStripMenuItem.Name = "UnidadesToolStripMenuItem"
        Me.UnidadesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.UnidadesToolStripMenuItem.Text = "Unidades"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(173, 6)
        '
        'XMLMenuItem
        '
        Me.XMLMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarXMLMenuItem, Me.ImportarXMLMenuItem})
        Me.XMLMenuItem.Name = "XMLMenuItem"
        Me.XMLMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.XMLMenuItem.Text = "XML"
        Me.XMLMenuItem.Visible = False
        '
        'ExportarXMLMenuItem
        '
        Me.ExportarXMLMenuItem.Name = "ExportarXMLMenuItem"
        Me.ExportarXMLMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ExportarXMLMenuItem.Text = "Exportar a XML"
        '
        'ImportarXMLMenuItem
        '
        Me.ImportarXMLMenuItem.Name = "ImportarXMLMenuItem"
        Me.ImportarXMLMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ImportarXMLMenuItem.Text = "Importar de XML"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(173, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Image = My.Resources.Cerrar16
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarToolStripMenuItem, Me.PegarToolStripMenuItem, Me.ToolStripSeparator2, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator3, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator4, Me.OperarToolStripMenuItem, Me.GirarToolStripMenuItem, Me.ToolStripSeparator7, Me.ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem, Me.GenerarSecciónRecortadaToolStripMenuItem, Me.GenerarSeccionRecortadaHormigonMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.SelecciónToolStripMenuItem.Text = "&Selección"
        '
        'CopiarToolStripMenuItem
        '
        Me.CopiarToolStripMenuItem.Image = My.Resources.CopyHS
        Me.CopiarToolStripMenuItem.Name = "CopiarToolStripMenuItem"
        Me.CopiarToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.CopiarToolStripMenuItem.Text = "Copiar"
        '
        'PegarToolStripMenuItem
        '
        Me.PegarToolStripMenuItem.Image = My.Resources.PasteHS
        Me.PegarToolStripMenuItem.Name = "PegarToolStripMenuItem"
        Me.PegarToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.PegarToolStripMenuItem.Text = "Pegar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(331, 6)
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirSeccionesToolStripMenuItem, Me.ImprimirListadoToolStripMenuItem})
        Me.ImprimirToolStripMenuItem.Image = My.Resources.PrintHS
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'ImprimirSeccionesToolStripMenuItem
        '
        Me.ImprimirSeccionesToolStripMenuItem.Name = "ImprimirSeccionesToolStripMenuItem"
        Me.ImprimirSeccionesToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ImprimirSeccionesToolStripMenuItem.Text = "Imprimir secciones"
        '
        'ImprimirListadoToolStripMenuItem
        '
        Me.ImprimirListadoToolStripMenuItem.Name = "ImprimirListadoToolStripMenuItem"
        Me.ImprimirListadoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ImprimirListadoToolStripMenuItem.Text = "Imprimir listado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(331, 6)
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(331, 6)
        '
        'OperarToolStripMenuItem
        '
        Me.OperarToolStripMenuItem.Image = My.Resources.services
        Me.OperarToolStripMenuItem.Name = "OperarToolStripMenuItem"
        Me.OperarToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.OperarToolStripMenuItem.Text = "Operar"
        '
        'GirarToolStripMenuItem
        '
        Me.GirarToolStripMenuItem.Image = My.Resources.RepeatHS
        Me.GirarToolStripMenuItem.Name = "GirarToolStripMenuItem"
        Me.GirarToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.GirarToolStripMenuItem.Text = "Girar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(331, 6)
        '
        'ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem
        '
        Me.ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem.Name = "ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem"
        Me.ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem.Text = "Reemplazar contornos circulares por poligonales"
        '
        'GenerarSecciónRecortadaToolStripMenuItem
        '
        Me.GenerarSecciónRecortadaToolStripMenuItem.Name = "GenerarSecciónRecortadaToolStripMenuItem"
        Me.GenerarSecciónRecortadaToolStripMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.GenerarSecciónRecortadaToolStripMenuItem.Text = "Generar sección recortada"
        '
        'GenerarSeccionRecortadaHormigonMenuItem
        '
        Me.GenerarSeccionRecortadaHormigonMenuItem.Name = "GenerarSeccionRecortadaHormigonMenuItem"
        Me.GenerarSeccionRecortadaHormigonMenuItem.Size = New System.Drawing.Size(334, 22)
        Me.GenerarSeccionRecortadaHormigonMenuItem.Text = "Generar sección recortada (quitando sólo hormigón)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaToolStripMenuItem, Me.AcercaDeJaldaFenToolStripMenuItem})
        Me.ToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'AcercaDeJaldaFenToolStripMenuItem
        '
        Me.AcercaDeJaldaFenToolStripMenuItem.Name = "AcercaDeJaldaFenToolStripMenuItem"
        Me.AcercaDeJaldaFenToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AcercaDeJaldaFenToolStripMenuItem.Text = "Acerca de JaldaFen"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.MaterialesMenuItem, Me.TSM_Calculo, Me.OpcionesMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(764, 24)
        Me.MenuStrip1.TabIndex = 27
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MaterialesMenuItem
        '
        Me.MaterialesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MaterialesMenuItem.Name = "MaterialesMenuItem"
        Me.MaterialesMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.MaterialesMenuItem.Text = "&Materiales"
        '
        'TSM_Calculo
        '
        Me.TSM_Calculo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsfuerzosUltimosMenuItem, Me.ToolStripSeparator10, Me.DefinirEsfuerzosToolStripMenuItem, Me.CalculoElasticoMenuItem})
        Me.TSM_Calculo.Name = "TSM_Calculo"
        Me.TSM_Calculo.Size = New System.Drawing.Size(53, 20)
        Me.TSM_Calculo.Text = "Cálculo"
        '
        'EsfuerzosUltimosMenuItem
        '
        Me.EsfuerzosUltimosMenuItem.Name = "EsfuerzosUltimosMenuItem"
        Me.EsfuerzosUltimosMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.EsfuerzosUltimosMenuItem.Text = "Cálculo de esfuerzos últimos"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(217, 6)
        '
        'DefinirEsfuerzosToolStripMenuItem
        '
        Me.DefinirEsfuerzosToolStripMenuItem.Name = "DefinirEsfuerzosToolStripMenuItem"
        Me.DefinirEsfuerzosToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.DefinirEsfuerzosToolStripMenuItem.Text = "Definir esfuerzos"
        '
        'CalculoElasticoMenuItem
        '
        Me.CalculoElasticoMenuItem.Name = "CalculoElasticoMenuItem"
        Me.CalculoElasticoMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CalculoElasticoMenuItem.Text = "Calculo elástico"
        '
        'OpcionesMenuItem
        '
        Me.OpcionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DibujarLineasAnchoCantoMenuItem, Me.DibujarGAnchoCantoMenuItem, Me.ToolStripSeparator8})
        Me.OpcionesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.OpcionesMenuItem.Name = "OpcionesMenuItem"
        Me.OpcionesMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.OpcionesMenuItem.Text = "Opciones"
        '
        'DibujarLineasAnchoCantoMenuItem
        '
        Me.DibujarLineasAnchoCantoMenuItem.Checked = True
        Me.DibujarLineasAnchoCantoMenuItem.CheckOnClick = True
        Me.DibujarLineasAnchoCantoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DibujarLineasAnchoCantoMenuItem.Name = "DibujarLineasAnchoCantoMenuItem"
        Me.DibujarLineasAnchoCantoMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.DibujarLineasAnchoCantoMenuItem.Text = "Dibujar líneas indicando ancho y canto en punto actual"
        '
        'DibujarGAnchoCantoMenuItem
        '
        Me.DibujarGAnchoCantoMenuItem.Checked = True
        Me.DibujarGAnchoCantoMenuItem.CheckOnClick = True
        Me.DibujarGAnchoCantoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DibujarGAnchoCantoMenuItem.Name = "DibujarGAnchoCantoMenuItem"
        Me.DibujarGAnchoCantoMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.DibujarGAnchoCantoMenuItem.Text = "Dibujar centro de gravedad de las líneas de ancho y canto"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(361, 6)
        '
        'FJaldaFen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.ClientSize = New System.Drawing.Size(764, 541)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.LVSecc)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FJaldaFen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JaldaFen"
        Me.StrPanelTop.ResumeLayout(False)
        Me.StrPanelTop.PerformLayout()
        Me.StrPanel3.ResumeLayout(False)
        Me.StrPanel3.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelInf.ResumeLayout(False)
        CType(Me.Icono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.MenuDibujo.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StrPanelTop As TelreVia.StrPanel
    Friend WithEvents BNueva As System.Windows.Forms.Button
    Friend WithEvents BEditar As System.Windows.Forms.Button
    Friend WithEvents StrPanel3 As TelreVia.StrPanel
    Friend WithEvents BSElPegar As System.Windows.Forms.Button
    Friend WithEvents BSelCopiar As System.Windows.Forms.Button
    Friend WithEvents BSelImprimir As System.Windows.Forms.Button
    Friend WithEvents BSelBorrar As System.Windows.Forms.Button
    Friend WithEvents BSelUnidades As System.Windows.Forms.Button
    Friend WithEvents BSelGirar As System.Windows.Forms.Button
    Friend WithEvents BSelOperar As System.Windows.Forms.Button
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents StrPanel2 As TelreVia.StrPanel
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Public WithEvents Icono As System.Windows.Forms.PictureBox
    Public WithEvents LCanto As System.Windows.Forms.Label
    Public WithEvents LAncho As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarSeccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrabarSeccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PegarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirSeccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OperarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GirarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeJaldaFenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents LCantoMaximo As System.Windows.Forms.Label
    Public WithEvents LAnchoMaximo As System.Windows.Forms.Label
    Friend WithEvents MaterialesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevaSeccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarXMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarXMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents MenuDibujo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopiarDibujoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DibujarLineasAnchoCantoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DibujarGAnchoCantoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReemplazarContornosCircularesPorPoligonalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarSecciónRecortadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnidadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarSeccionRecortadaHormigonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Calculo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsfuerzosUltimosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefinirEsfuerzosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculoElasticoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LVSecc As System.Windows.Forms.ListView
End Class
