<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPdfAnalizarTexto
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LNPaginas = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TResultado = New DevExpress.XtraEditors.MemoEdit()
        Me.TTextoEnCoordenadas = New DevExpress.XtraEditors.MemoEdit()
        Me.LError = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TRegExp = New DevExpress.XtraEditors.TextEdit()
        Me.TBuscar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BBuscar = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TCoord = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TY2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TX2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TY1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TX1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LPalabra = New DevExpress.XtraEditors.LabelControl()
        Me.BPalabraSiguiente = New DevExpress.XtraEditors.SimpleButton()
        Me.BPalabraAnterior = New DevExpress.XtraEditors.SimpleButton()
        Me.TPalabra = New DevExpress.XtraEditors.TextEdit()
        Me.LLPalabra = New DevExpress.XtraEditors.LabelControl()
        Me.BPaginaAnterior = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaginaSiguiente = New DevExpress.XtraEditors.SimpleButton()
        Me.TNumeroPagina = New DevExpress.XtraEditors.TextEdit()
        Me.LPagina = New DevExpress.XtraEditors.LabelControl()
        Me.TTextoPagina = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.TResultado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTextoEnCoordenadas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TRegExp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCoord.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPalabra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumeroPagina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTextoPagina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.bar2, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Cerrar})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 1
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar1
        '
        Me.bar1.BarName = "Tools"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 1
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.Text = "Tools"
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 0
        Me.BBI_Cerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(4, 4)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(754, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(4, 480)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(754, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(4, 49)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 431)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(758, 49)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 431)
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(4, 49)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LNPaginas)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl11)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TResultado)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TTextoEnCoordenadas)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LError)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl10)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TRegExp)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TBuscar)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BBuscar)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl7)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TCoord)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TY2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl6)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TX2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TY1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TX1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LPalabra)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BPalabraSiguiente)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BPalabraAnterior)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TPalabra)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LLPalabra)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BPaginaAnterior)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BPaginaSiguiente)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TNumeroPagina)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LPagina)
        Me.SplitContainerControl1.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TTextoPagina)
        Me.SplitContainerControl1.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(754, 431)
        Me.SplitContainerControl1.SplitterPosition = 467
        Me.SplitContainerControl1.TabIndex = 4
        '
        'LNPaginas
        '
        Me.LNPaginas.Location = New System.Drawing.Point(315, 33)
        Me.LNPaginas.Name = "LNPaginas"
        Me.LNPaginas.Size = New System.Drawing.Size(6, 13)
        Me.LNPaginas.TabIndex = 33
        Me.LNPaginas.Text = "0"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(243, 33)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "Nº páginas:"
        '
        'TResultado
        '
        Me.TResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TResultado.Location = New System.Drawing.Point(156, 331)
        Me.TResultado.MenuManager = Me.barManager1
        Me.TResultado.Name = "TResultado"
        Me.TResultado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TResultado.Properties.Appearance.Options.UseFont = True
        Me.TResultado.Properties.ReadOnly = True
        Me.TResultado.Size = New System.Drawing.Size(302, 45)
        Me.TResultado.TabIndex = 31
        '
        'TTextoEnCoordenadas
        '
        Me.TTextoEnCoordenadas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTextoEnCoordenadas.Location = New System.Drawing.Point(156, 229)
        Me.TTextoEnCoordenadas.MenuManager = Me.barManager1
        Me.TTextoEnCoordenadas.Name = "TTextoEnCoordenadas"
        Me.TTextoEnCoordenadas.Properties.ReadOnly = True
        Me.TTextoEnCoordenadas.Size = New System.Drawing.Size(302, 71)
        Me.TTextoEnCoordenadas.TabIndex = 30
        '
        'LError
        '
        Me.LError.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LError.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LError.Appearance.Options.UseForeColor = True
        Me.LError.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LError.Location = New System.Drawing.Point(6, 382)
        Me.LError.Name = "LError"
        Me.LError.Size = New System.Drawing.Size(425, 40)
        Me.LError.TabIndex = 29
        Me.LError.Text = "Err"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(96, 333)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl10.TabIndex = 28
        Me.LabelControl10.Text = "Resultado"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(20, 244)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(124, 13)
        Me.LabelControl9.TabIndex = 26
        Me.LabelControl9.Text = "Texto en las coordenadas"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(52, 309)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "Regular expression"
        '
        'TRegExp
        '
        Me.TRegExp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRegExp.EditValue = "Importe:? (\d+)"
        Me.TRegExp.Location = New System.Drawing.Point(156, 306)
        Me.TRegExp.MenuManager = Me.barManager1
        Me.TRegExp.Name = "TRegExp"
        Me.TRegExp.Size = New System.Drawing.Size(302, 20)
        Me.TRegExp.TabIndex = 24
        '
        'TBuscar
        '
        Me.TBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBuscar.Location = New System.Drawing.Point(105, 78)
        Me.TBuscar.MenuManager = Me.barManager1
        Me.TBuscar.Name = "TBuscar"
        Me.TBuscar.Size = New System.Drawing.Size(310, 20)
        Me.TBuscar.TabIndex = 22
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(18, 81)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl1.TabIndex = 21
        Me.LabelControl1.Text = "Buscar texto"
        '
        'BBuscar
        '
        Me.BBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBuscar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BBuscar.ImageOptions.SvgImage = My.Resources.Resources.find
        Me.BBuscar.Location = New System.Drawing.Point(421, 71)
        Me.BBuscar.Name = "BBuscar"
        Me.BBuscar.Size = New System.Drawing.Size(37, 33)
        Me.BBuscar.TabIndex = 20
        Me.BBuscar.ToolTip = "Siguiente página"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(20, 206)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Coordenadas X1;Y1;X2;Y2"
        '
        'TCoord
        '
        Me.TCoord.Location = New System.Drawing.Point(156, 203)
        Me.TCoord.MenuManager = Me.barManager1
        Me.TCoord.Name = "TCoord"
        Me.TCoord.Size = New System.Drawing.Size(279, 20)
        Me.TCoord.TabIndex = 18
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(365, 180)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "Y2"
        '
        'TY2
        '
        Me.TY2.Location = New System.Drawing.Point(390, 177)
        Me.TY2.MenuManager = Me.barManager1
        Me.TY2.Name = "TY2"
        Me.TY2.Size = New System.Drawing.Size(45, 20)
        Me.TY2.TabIndex = 16
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(291, 180)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "X2"
        '
        'TX2
        '
        Me.TX2.Location = New System.Drawing.Point(315, 177)
        Me.TX2.MenuManager = Me.barManager1
        Me.TX2.Name = "TX2"
        Me.TX2.Size = New System.Drawing.Size(40, 20)
        Me.TX2.TabIndex = 14
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(206, 180)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Y1"
        '
        'TY1
        '
        Me.TY1.Location = New System.Drawing.Point(231, 177)
        Me.TY1.MenuManager = Me.barManager1
        Me.TY1.Name = "TY1"
        Me.TY1.Size = New System.Drawing.Size(45, 20)
        Me.TY1.TabIndex = 12
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(132, 180)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "X1"
        '
        'TX1
        '
        Me.TX1.Location = New System.Drawing.Point(156, 177)
        Me.TX1.MenuManager = Me.barManager1
        Me.TX1.Name = "TX1"
        Me.TX1.Size = New System.Drawing.Size(40, 20)
        Me.TX1.TabIndex = 10
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 180)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Coordenadas (cm)"
        '
        'LPalabra
        '
        Me.LPalabra.Location = New System.Drawing.Point(108, 151)
        Me.LPalabra.Name = "LPalabra"
        Me.LPalabra.Size = New System.Drawing.Size(36, 13)
        Me.LPalabra.TabIndex = 8
        Me.LPalabra.Text = "Palabra"
        '
        'BPalabraSiguiente
        '
        Me.BPalabraSiguiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPalabraSiguiente.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPalabraSiguiente.ImageOptions.SvgImage = My.Resources.Resources._next
        Me.BPalabraSiguiente.Location = New System.Drawing.Point(421, 119)
        Me.BPalabraSiguiente.Name = "BPalabraSiguiente"
        Me.BPalabraSiguiente.Size = New System.Drawing.Size(37, 33)
        Me.BPalabraSiguiente.TabIndex = 7
        Me.BPalabraSiguiente.ToolTip = "Siguiente página"
        '
        'BPalabraAnterior
        '
        Me.BPalabraAnterior.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPalabraAnterior.ImageOptions.SvgImage = My.Resources.Resources.prev
        Me.BPalabraAnterior.Location = New System.Drawing.Point(65, 119)
        Me.BPalabraAnterior.Name = "BPalabraAnterior"
        Me.BPalabraAnterior.Size = New System.Drawing.Size(37, 32)
        Me.BPalabraAnterior.TabIndex = 6
        Me.BPalabraAnterior.ToolTip = "Página anterior"
        '
        'TPalabra
        '
        Me.TPalabra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPalabra.Location = New System.Drawing.Point(105, 126)
        Me.TPalabra.MenuManager = Me.barManager1
        Me.TPalabra.Name = "TPalabra"
        Me.TPalabra.Properties.ReadOnly = True
        Me.TPalabra.Size = New System.Drawing.Size(310, 20)
        Me.TPalabra.TabIndex = 5
        '
        'LLPalabra
        '
        Me.LLPalabra.Location = New System.Drawing.Point(18, 128)
        Me.LLPalabra.Name = "LLPalabra"
        Me.LLPalabra.Size = New System.Drawing.Size(36, 13)
        Me.LLPalabra.TabIndex = 4
        Me.LLPalabra.Text = "Palabra"
        '
        'BPaginaAnterior
        '
        Me.BPaginaAnterior.ImageOptions.Image = My.Resources.Resources.remove_16x16
        Me.BPaginaAnterior.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPaginaAnterior.Location = New System.Drawing.Point(65, 24)
        Me.BPaginaAnterior.Name = "BPaginaAnterior"
        Me.BPaginaAnterior.Size = New System.Drawing.Size(37, 32)
        Me.BPaginaAnterior.TabIndex = 3
        Me.BPaginaAnterior.ToolTip = "Página anterior"
        '
        'BPaginaSiguiente
        '
        Me.BPaginaSiguiente.ImageOptions.Image = My.Resources.Resources.add_16x16
        Me.BPaginaSiguiente.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BPaginaSiguiente.Location = New System.Drawing.Point(181, 24)
        Me.BPaginaSiguiente.Name = "BPaginaSiguiente"
        Me.BPaginaSiguiente.Size = New System.Drawing.Size(37, 33)
        Me.BPaginaSiguiente.TabIndex = 2
        Me.BPaginaSiguiente.ToolTip = "Siguiente página"
        '
        'TNumeroPagina
        '
        Me.TNumeroPagina.Location = New System.Drawing.Point(105, 30)
        Me.TNumeroPagina.MenuManager = Me.barManager1
        Me.TNumeroPagina.Name = "TNumeroPagina"
        Me.TNumeroPagina.Size = New System.Drawing.Size(72, 20)
        Me.TNumeroPagina.TabIndex = 1
        '
        'LPagina
        '
        Me.LPagina.Location = New System.Drawing.Point(18, 33)
        Me.LPagina.Name = "LPagina"
        Me.LPagina.Size = New System.Drawing.Size(32, 13)
        Me.LPagina.TabIndex = 0
        Me.LPagina.Text = "Página"
        '
        'TTextoPagina
        '
        Me.TTextoPagina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TTextoPagina.Location = New System.Drawing.Point(4, 4)
        Me.TTextoPagina.MenuManager = Me.barManager1
        Me.TTextoPagina.Name = "TTextoPagina"
        Me.TTextoPagina.Size = New System.Drawing.Size(269, 423)
        Me.TTextoPagina.TabIndex = 0
        '
        'FrmPdfAnalizarTexto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 504)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmPdfAnalizarTexto"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Analizar texto de archivo PDF"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        Me.SplitContainerControl1.Panel1.PerformLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.TResultado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTextoEnCoordenadas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TRegExp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCoord.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPalabra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumeroPagina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTextoPagina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BPaginaSiguiente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNumeroPagina As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LPagina As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTextoPagina As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BPaginaAnterior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPalabraSiguiente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPalabraAnterior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TPalabra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLPalabra As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPalabra As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCoord As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TY2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TX2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TY1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TX1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBuscar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TBuscar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TRegExp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LError As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTextoEnCoordenadas As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TResultado As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LNPaginas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
End Class
