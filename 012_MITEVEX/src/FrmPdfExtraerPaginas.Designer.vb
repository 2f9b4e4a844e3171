<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPdfExtraerPaginas
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_NuevaPlantilla = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GuardarPlantilla = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_BorrarPlantilla = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Extraer = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.BBI_Info = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.THasta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TDesde = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TCarpeta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TPagina = New DevExpress.XtraEditors.TextEdit()
        Me.BPaginaMas = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaginaMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.LValorSeleccion = New DevExpress.XtraEditors.LabelControl()
        Me.LValor4 = New DevExpress.XtraEditors.LabelControl()
        Me.LValor3 = New DevExpress.XtraEditors.LabelControl()
        Me.LValor2 = New DevExpress.XtraEditors.LabelControl()
        Me.LValor1 = New DevExpress.XtraEditors.LabelControl()
        Me.TSeleccionActual = New DevExpress.XtraEditors.TextEdit()
        Me.LSeleccionActual = New DevExpress.XtraEditors.LabelControl()
        Me.TCampo4 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TCampo3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TCampo2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TCampo1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.CoConfiguracion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GrArchivos = New DevExpress.XtraEditors.GroupControl()
        Me.BQuitarArchivo = New DevExpress.XtraEditors.SimpleButton()
        Me.BNuevoArchivo = New DevExpress.XtraEditors.SimpleButton()
        Me.ListaArchivos = New DevExpress.XtraEditors.ListBoxControl()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.THasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCarpeta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TPagina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSeleccionActual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCampo4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCampo3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCampo2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCampo1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.CoConfiguracion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrArchivos.SuspendLayout()
        CType(Me.ListaArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.SuspendLayout()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Extraer, Me.BBI_Cancelar, Me.BBI_GuardarPlantilla, Me.BBI_BorrarPlantilla, Me.BBI_NuevaPlantilla, Me.BBI_Info})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 7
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_NuevaPlantilla), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GuardarPlantilla), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_BorrarPlantilla), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Extraer, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_NuevaPlantilla
        '
        Me.BBI_NuevaPlantilla.Caption = "Nueva plantilla"
        Me.BBI_NuevaPlantilla.Id = 4
        Me.BBI_NuevaPlantilla.ImageOptions.SvgImage = My.Resources.Resources.new1
        Me.BBI_NuevaPlantilla.Name = "BBI_NuevaPlantilla"
        Me.BBI_NuevaPlantilla.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_GuardarPlantilla
        '
        Me.BBI_GuardarPlantilla.Caption = "Guardar plantilla"
        Me.BBI_GuardarPlantilla.Enabled = False
        Me.BBI_GuardarPlantilla.Id = 2
        Me.BBI_GuardarPlantilla.ImageOptions.SvgImage = My.Resources.Resources.save1
        Me.BBI_GuardarPlantilla.Name = "BBI_GuardarPlantilla"
        Me.BBI_GuardarPlantilla.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_BorrarPlantilla
        '
        Me.BBI_BorrarPlantilla.Caption = "Borrar plantilla"
        Me.BBI_BorrarPlantilla.Enabled = False
        Me.BBI_BorrarPlantilla.Id = 3
        Me.BBI_BorrarPlantilla.ImageOptions.SvgImage = My.Resources.Resources.removedataitems1
        Me.BBI_BorrarPlantilla.Name = "BBI_BorrarPlantilla"
        Me.BBI_BorrarPlantilla.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Extraer
        '
        Me.BBI_Extraer.Caption = "Extraer páginas"
        Me.BBI_Extraer.Id = 0
        Me.BBI_Extraer.ImageOptions.SvgImage = My.Resources.Resources.differentfirstpage
        Me.BBI_Extraer.Name = "BBI_Extraer"
        Me.BBI_Extraer.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Id = 1
        Me.BBI_Cancelar.ImageOptions.SvgImage = My.Resources.Resources.delete
        Me.BBI_Cancelar.Name = "BBI_Cancelar"
        Me.BBI_Cancelar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Info)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'BBI_Info
        '
        Me.BBI_Info.Caption = "Info"
        Me.BBI_Info.Id = 6
        Me.BBI_Info.ImageOptions.SvgImage = My.Resources.Resources.about1
        Me.BBI_Info.Name = "BBI_Info"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(939, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 526)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(939, 26)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 481)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(939, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 481)
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.THasta)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.TDesde)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 225)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(181, 100)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Páginas"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(6, 77)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(169, 13)
        Me.LabelControl11.TabIndex = 9
        Me.LabelControl11.Text = "(Vacío: desde primera hasta última)"
        '
        'THasta
        '
        Me.THasta.Location = New System.Drawing.Point(80, 52)
        Me.THasta.MenuManager = Me.barManager1
        Me.THasta.Name = "THasta"
        Me.THasta.Size = New System.Drawing.Size(78, 20)
        Me.THasta.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 55)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Hasta"
        '
        'TDesde
        '
        Me.TDesde.Location = New System.Drawing.Point(80, 29)
        Me.TDesde.MenuManager = Me.barManager1
        Me.TDesde.Name = "TDesde"
        Me.TDesde.Size = New System.Drawing.Size(78, 20)
        Me.TDesde.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(18, 32)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Desde"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.TNombre)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.TCarpeta)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Location = New System.Drawing.Point(4, 331)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(674, 144)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "Archivos a generar"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(117, 116)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(258, 13)
        Me.LabelControl10.TabIndex = 7
        Me.LabelControl10.Text = "Ejemplo:   A{{Campo1}}-{{Campo2}}-{{Pagina}}.PDF"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(117, 97)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(469, 13)
        Me.LabelControl9.TabIndex = 6
        Me.LabelControl9.Text = "Variables:   {{Campo1}}   {{Pagina}}   {{Pagina::00}}   {{Hoy::yyyyMMdd}}   {{Carpe" &
            "taArchivo}}"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(117, 61)
        Me.TNombre.MenuManager = Me.barManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(541, 20)
        Me.TNombre.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(18, 64)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Nombre de archivo"
        '
        'TCarpeta
        '
        Me.TCarpeta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCarpeta.Location = New System.Drawing.Point(117, 35)
        Me.TCarpeta.MenuManager = Me.barManager1
        Me.TCarpeta.Name = "TCarpeta"
        Me.TCarpeta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TCarpeta.Size = New System.Drawing.Size(541, 20)
        Me.TCarpeta.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(18, 38)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Nombre de carpeta"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.TPagina)
        Me.GroupControl3.Controls.Add(Me.BPaginaMas)
        Me.GroupControl3.Controls.Add(Me.BPaginaMenos)
        Me.GroupControl3.Controls.Add(Me.LValorSeleccion)
        Me.GroupControl3.Controls.Add(Me.LValor4)
        Me.GroupControl3.Controls.Add(Me.LValor3)
        Me.GroupControl3.Controls.Add(Me.LValor2)
        Me.GroupControl3.Controls.Add(Me.LValor1)
        Me.GroupControl3.Controls.Add(Me.TSeleccionActual)
        Me.GroupControl3.Controls.Add(Me.LSeleccionActual)
        Me.GroupControl3.Controls.Add(Me.TCampo4)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.TCampo3)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.TCampo2)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.TCampo1)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Location = New System.Drawing.Point(191, 161)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(487, 164)
        Me.GroupControl3.TabIndex = 10
        Me.GroupControl3.Text = "Coordenadas de campos"
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.Location = New System.Drawing.Point(349, 4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl12.TabIndex = 18
        Me.LabelControl12.Text = "Página"
        '
        'TPagina
        '
        Me.TPagina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPagina.EditValue = ""
        Me.TPagina.Location = New System.Drawing.Point(416, 1)
        Me.TPagina.MenuManager = Me.barManager1
        Me.TPagina.Name = "TPagina"
        Me.TPagina.Size = New System.Drawing.Size(36, 20)
        Me.TPagina.TabIndex = 16
        Me.TPagina.ToolTip = "Número de página"
        '
        'BPaginaMas
        '
        Me.BPaginaMas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPaginaMas.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BPaginaMas.ImageOptions.SvgImage = My.Resources.Resources.next3
        Me.BPaginaMas.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BPaginaMas.Location = New System.Drawing.Point(454, -4)
        Me.BPaginaMas.Name = "BPaginaMas"
        Me.BPaginaMas.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BPaginaMas.Size = New System.Drawing.Size(29, 30)
        Me.BPaginaMas.TabIndex = 17
        Me.BPaginaMas.ToolTip = "Siguiente página"
        '
        'BPaginaMenos
        '
        Me.BPaginaMenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPaginaMenos.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BPaginaMenos.ImageOptions.SvgImage = My.Resources.Resources.previous1
        Me.BPaginaMenos.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BPaginaMenos.Location = New System.Drawing.Point(385, -4)
        Me.BPaginaMenos.Name = "BPaginaMenos"
        Me.BPaginaMenos.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BPaginaMenos.Size = New System.Drawing.Size(29, 30)
        Me.BPaginaMenos.TabIndex = 15
        Me.BPaginaMenos.ToolTip = "Página anterio"
        '
        'LValorSeleccion
        '
        Me.LValorSeleccion.Location = New System.Drawing.Point(240, 127)
        Me.LValorSeleccion.Name = "LValorSeleccion"
        Me.LValorSeleccion.Size = New System.Drawing.Size(68, 13)
        Me.LValorSeleccion.TabIndex = 14
        Me.LValorSeleccion.Text = "ValorSeleccion"
        '
        'LValor4
        '
        Me.LValor4.Location = New System.Drawing.Point(240, 103)
        Me.LValor4.Name = "LValor4"
        Me.LValor4.Size = New System.Drawing.Size(30, 13)
        Me.LValor4.TabIndex = 13
        Me.LValor4.Text = "Valor4"
        '
        'LValor3
        '
        Me.LValor3.Location = New System.Drawing.Point(240, 80)
        Me.LValor3.Name = "LValor3"
        Me.LValor3.Size = New System.Drawing.Size(30, 13)
        Me.LValor3.TabIndex = 12
        Me.LValor3.Text = "Valor3"
        '
        'LValor2
        '
        Me.LValor2.Location = New System.Drawing.Point(240, 57)
        Me.LValor2.Name = "LValor2"
        Me.LValor2.Size = New System.Drawing.Size(30, 13)
        Me.LValor2.TabIndex = 11
        Me.LValor2.Text = "Valor2"
        '
        'LValor1
        '
        Me.LValor1.Location = New System.Drawing.Point(240, 34)
        Me.LValor1.Name = "LValor1"
        Me.LValor1.Size = New System.Drawing.Size(30, 13)
        Me.LValor1.TabIndex = 10
        Me.LValor1.Text = "Valor1"
        '
        'TSeleccionActual
        '
        Me.TSeleccionActual.Location = New System.Drawing.Point(95, 124)
        Me.TSeleccionActual.MenuManager = Me.barManager1
        Me.TSeleccionActual.Name = "TSeleccionActual"
        Me.TSeleccionActual.Size = New System.Drawing.Size(129, 20)
        Me.TSeleccionActual.TabIndex = 9
        '
        'LSeleccionActual
        '
        Me.LSeleccionActual.Location = New System.Drawing.Point(13, 127)
        Me.LSeleccionActual.Name = "LSeleccionActual"
        Me.LSeleccionActual.Size = New System.Drawing.Size(76, 13)
        Me.LSeleccionActual.TabIndex = 8
        Me.LSeleccionActual.Text = "Selección actual"
        '
        'TCampo4
        '
        Me.TCampo4.Location = New System.Drawing.Point(95, 100)
        Me.TCampo4.MenuManager = Me.barManager1
        Me.TCampo4.Name = "TCampo4"
        Me.TCampo4.Size = New System.Drawing.Size(129, 20)
        Me.TCampo4.TabIndex = 7
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(13, 103)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Campo 4"
        '
        'TCampo3
        '
        Me.TCampo3.Location = New System.Drawing.Point(95, 77)
        Me.TCampo3.MenuManager = Me.barManager1
        Me.TCampo3.Name = "TCampo3"
        Me.TCampo3.Size = New System.Drawing.Size(129, 20)
        Me.TCampo3.TabIndex = 5
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(13, 80)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl8.TabIndex = 4
        Me.LabelControl8.Text = "Campo 3"
        '
        'TCampo2
        '
        Me.TCampo2.Location = New System.Drawing.Point(95, 54)
        Me.TCampo2.MenuManager = Me.barManager1
        Me.TCampo2.Name = "TCampo2"
        Me.TCampo2.Size = New System.Drawing.Size(129, 20)
        Me.TCampo2.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(13, 57)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Campo 2"
        '
        'TCampo1
        '
        Me.TCampo1.Location = New System.Drawing.Point(95, 31)
        Me.TCampo1.MenuManager = Me.barManager1
        Me.TCampo1.Name = "TCampo1"
        Me.TCampo1.Size = New System.Drawing.Size(129, 20)
        Me.TCampo1.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(13, 34)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Campo 1"
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.CoConfiguracion)
        Me.GroupControl4.Location = New System.Drawing.Point(4, 161)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(181, 58)
        Me.GroupControl4.TabIndex = 15
        Me.GroupControl4.Text = "Plantilla"
        '
        'CoConfiguracion
        '
        Me.CoConfiguracion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoConfiguracion.Location = New System.Drawing.Point(18, 29)
        Me.CoConfiguracion.Name = "CoConfiguracion"
        Me.CoConfiguracion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoConfiguracion.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CoConfiguracion.Size = New System.Drawing.Size(140, 20)
        Me.CoConfiguracion.TabIndex = 8
        '
        'GrArchivos
        '
        Me.GrArchivos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrArchivos.Controls.Add(Me.BQuitarArchivo)
        Me.GrArchivos.Controls.Add(Me.BNuevoArchivo)
        Me.GrArchivos.Controls.Add(Me.ListaArchivos)
        Me.GrArchivos.Location = New System.Drawing.Point(4, 4)
        Me.GrArchivos.Name = "GrArchivos"
        Me.GrArchivos.Size = New System.Drawing.Size(674, 151)
        Me.GrArchivos.TabIndex = 20
        Me.GrArchivos.Text = "Archivos"
        '
        'BQuitarArchivo
        '
        Me.BQuitarArchivo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BQuitarArchivo.ImageOptions.SvgImage = My.Resources.Resources.close
        Me.BQuitarArchivo.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.BQuitarArchivo.Location = New System.Drawing.Point(11, 69)
        Me.BQuitarArchivo.Name = "BQuitarArchivo"
        Me.BQuitarArchivo.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BQuitarArchivo.Size = New System.Drawing.Size(29, 30)
        Me.BQuitarArchivo.TabIndex = 17
        Me.BQuitarArchivo.ToolTip = "Quitar archivo seleccionado"
        '
        'BNuevoArchivo
        '
        Me.BNuevoArchivo.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BNuevoArchivo.ImageOptions.SvgImage = My.Resources.Resources.open21
        Me.BNuevoArchivo.Location = New System.Drawing.Point(11, 27)
        Me.BNuevoArchivo.Name = "BNuevoArchivo"
        Me.BNuevoArchivo.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BNuevoArchivo.Size = New System.Drawing.Size(29, 30)
        Me.BNuevoArchivo.TabIndex = 16
        Me.BNuevoArchivo.ToolTip = "Añadir archivos"
        '
        'ListaArchivos
        '
        Me.ListaArchivos.AllowDrop = True
        Me.ListaArchivos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaArchivos.HorizontalScrollbar = True
        Me.ListaArchivos.Location = New System.Drawing.Point(49, 26)
        Me.ListaArchivos.Name = "ListaArchivos"
        Me.ListaArchivos.Size = New System.Drawing.Size(620, 120)
        Me.ListaArchivos.TabIndex = 0
        '
        'SplitC
        '
        Me.SplitC.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 45)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.GrArchivos)
        Me.SplitC.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitC.Panel1.Controls.Add(Me.GroupControl3)
        Me.SplitC.Panel1.Controls.Add(Me.GroupControl4)
        Me.SplitC.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitC.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitC.Panel1.Text = "Panel1"
        Me.SplitC.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(939, 481)
        Me.SplitC.SplitterPosition = 681
        Me.SplitC.TabIndex = 25
        '
        'FrmPdfExtraerPaginas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 552)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimumSize = New System.Drawing.Size(700, 560)
        Me.Name = "FrmPdfExtraerPaginas"
        Me.Text = "Extraer páginas"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.THasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCarpeta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TPagina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSeleccionActual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCampo4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCampo3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCampo2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCampo1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.CoConfiguracion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrArchivos.ResumeLayout(False)
        CType(Me.ListaArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel1.ResumeLayout(False)
        CType(Me.SplitC.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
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
    Friend WithEvents BBI_Extraer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents THasta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TDesde As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCarpeta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TCampo4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCampo3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCampo2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCampo1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TSeleccionActual As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LSeleccionActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_GuardarPlantilla As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_BorrarPlantilla As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BPaginaMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LValorSeleccion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LValor4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LValor3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LValor2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LValor1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPaginaMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TPagina As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BBI_NuevaPlantilla As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CoConfiguracion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrArchivos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ListaArchivos As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents BNuevoArchivo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BQuitarArchivo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBI_Info As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
End Class
