<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTerminalServer
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTerminalServer))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.BSI_InfoSesiones = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_InfoProcesos = New DevExpress.XtraBars.BarStaticItem()
        Me.BSI_Bits = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.LProcesoActual = New DevExpress.XtraEditors.LabelControl()
        Me.LIdSesion = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageSesiones = New DevExpress.XtraTab.XtraTabPage()
        Me.GridSesiones = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabPageProcesos = New DevExpress.XtraTab.XtraTabPage()
        Me.GridProcesos = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ChExcluirSesionActual = New DevExpress.XtraEditors.CheckEdit()
        Me.TIdSesion = New DevExpress.XtraEditors.TextEdit()
        Me.LIdSesionProceso = New DevExpress.XtraEditors.LabelControl()
        Me.BNumeroProcesos = New DevExpress.XtraEditors.SimpleButton()
        Me.TProceso = New DevExpress.XtraEditors.TextEdit()
        Me.LProceso = New DevExpress.XtraEditors.LabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageSesiones.SuspendLayout()
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageProcesos.SuspendLayout()
        CType(Me.GridProcesos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChExcluirSesionActual.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIdSesion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_RehacerLista, Me.BBI_Cerrar, Me.BSI_InfoSesiones, Me.BSI_InfoProcesos, Me.BSI_Bits})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 6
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "(F5) Rehacer lista"
        Me.BBI_RehacerLista.Id = 0
        Me.BBI_RehacerLista.ImageOptions.Image = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_RehacerLista.ImageOptions.LargeImage = CType(resources.GetObject("BBI_RehacerLista.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        Me.BBI_RehacerLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Id = 1
        Me.BBI_Cerrar.ImageOptions.Image = CType(resources.GetObject("BBI_Cerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cerrar.ImageOptions.LargeImage"), System.Drawing.Image)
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
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_InfoSesiones), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_InfoProcesos), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Bits)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'BSI_InfoSesiones
        '
        Me.BSI_InfoSesiones.Caption = "..."
        Me.BSI_InfoSesiones.Id = 2
        Me.BSI_InfoSesiones.Name = "BSI_InfoSesiones"
        '
        'BSI_InfoProcesos
        '
        Me.BSI_InfoProcesos.Caption = "..."
        Me.BSI_InfoProcesos.Id = 3
        Me.BSI_InfoProcesos.Name = "BSI_InfoProcesos"
        '
        'BSI_Bits
        '
        Me.BSI_Bits.Caption = "xx bits"
        Me.BSI_Bits.Id = 5
        Me.BSI_Bits.Name = "BSI_Bits"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(777, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 433)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(777, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 48)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 385)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(780, 48)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 385)
        '
        'PanelTop
        '
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.LProcesoActual)
        Me.PanelTop.Controls.Add(Me.LIdSesion)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 48)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(777, 46)
        Me.PanelTop.TabIndex = 5
        '
        'LProcesoActual
        '
        Me.LProcesoActual.Location = New System.Drawing.Point(352, 15)
        Me.LProcesoActual.Name = "LProcesoActual"
        Me.LProcesoActual.Size = New System.Drawing.Size(74, 13)
        Me.LProcesoActual.TabIndex = 1
        Me.LProcesoActual.Text = "Proceso actual:"
        '
        'LIdSesion
        '
        Me.LIdSesion.Location = New System.Drawing.Point(26, 15)
        Me.LIdSesion.Name = "LIdSesion"
        Me.LIdSesion.Size = New System.Drawing.Size(79, 13)
        Me.LIdSesion.TabIndex = 0
        Me.LIdSesion.Text = "Id sesión actual:"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(3, 94)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageSesiones
        Me.XtraTabC.Size = New System.Drawing.Size(777, 339)
        Me.XtraTabC.TabIndex = 6
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageSesiones, Me.XtraTabPageProcesos})
        '
        'XtraTabPageSesiones
        '
        Me.XtraTabPageSesiones.Controls.Add(Me.GridSesiones)
        Me.XtraTabPageSesiones.Name = "XtraTabPageSesiones"
        Me.XtraTabPageSesiones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageSesiones.Size = New System.Drawing.Size(775, 314)
        Me.XtraTabPageSesiones.Text = "Sesiones"
        '
        'GridSesiones
        '
        Me.GridSesiones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSesiones.Location = New System.Drawing.Point(3, 3)
        Me.GridSesiones.MainView = Me.GridView1
        Me.GridSesiones.MenuManager = Me.barManager1
        Me.GridSesiones.Name = "GridSesiones"
        Me.GridSesiones.Size = New System.Drawing.Size(769, 308)
        Me.GridSesiones.TabIndex = 2
        Me.GridSesiones.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridSesiones
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'XtraTabPageProcesos
        '
        Me.XtraTabPageProcesos.Controls.Add(Me.GridProcesos)
        Me.XtraTabPageProcesos.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageProcesos.Name = "XtraTabPageProcesos"
        Me.XtraTabPageProcesos.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageProcesos.Size = New System.Drawing.Size(775, 314)
        Me.XtraTabPageProcesos.Text = "Procesos"
        '
        'GridProcesos
        '
        Me.GridProcesos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProcesos.Location = New System.Drawing.Point(3, 49)
        Me.GridProcesos.MainView = Me.GridView2
        Me.GridProcesos.MenuManager = Me.barManager1
        Me.GridProcesos.Name = "GridProcesos"
        Me.GridProcesos.Size = New System.Drawing.Size(769, 262)
        Me.GridProcesos.TabIndex = 7
        Me.GridProcesos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridProcesos
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowFooter = True
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.ChExcluirSesionActual)
        Me.PanelControl1.Controls.Add(Me.TIdSesion)
        Me.PanelControl1.Controls.Add(Me.LIdSesionProceso)
        Me.PanelControl1.Controls.Add(Me.BNumeroProcesos)
        Me.PanelControl1.Controls.Add(Me.TProceso)
        Me.PanelControl1.Controls.Add(Me.LProceso)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(769, 46)
        Me.PanelControl1.TabIndex = 6
        '
        'ChExcluirSesionActual
        '
        Me.ChExcluirSesionActual.Location = New System.Drawing.Point(467, 12)
        Me.ChExcluirSesionActual.MenuManager = Me.barManager1
        Me.ChExcluirSesionActual.Name = "ChExcluirSesionActual"
        Me.ChExcluirSesionActual.Properties.Caption = "Excluir sesión actual"
        Me.ChExcluirSesionActual.Size = New System.Drawing.Size(209, 20)
        Me.ChExcluirSesionActual.TabIndex = 5
        '
        'TIdSesion
        '
        Me.TIdSesion.Location = New System.Drawing.Point(348, 12)
        Me.TIdSesion.MenuManager = Me.barManager1
        Me.TIdSesion.Name = "TIdSesion"
        Me.TIdSesion.Size = New System.Drawing.Size(69, 20)
        Me.TIdSesion.TabIndex = 4
        '
        'LIdSesionProceso
        '
        Me.LIdSesionProceso.Location = New System.Drawing.Point(295, 15)
        Me.LIdSesionProceso.Name = "LIdSesionProceso"
        Me.LIdSesionProceso.Size = New System.Drawing.Size(44, 13)
        Me.LIdSesionProceso.TabIndex = 3
        Me.LIdSesionProceso.Text = "ID sesión"
        '
        'BNumeroProcesos
        '
        Me.BNumeroProcesos.Location = New System.Drawing.Point(176, 10)
        Me.BNumeroProcesos.Name = "BNumeroProcesos"
        Me.BNumeroProcesos.Size = New System.Drawing.Size(32, 23)
        Me.BNumeroProcesos.TabIndex = 2
        Me.BNumeroProcesos.Text = "N#"
        '
        'TProceso
        '
        Me.TProceso.Location = New System.Drawing.Point(70, 12)
        Me.TProceso.MenuManager = Me.barManager1
        Me.TProceso.Name = "TProceso"
        Me.TProceso.Size = New System.Drawing.Size(100, 20)
        Me.TProceso.TabIndex = 1
        '
        'LProceso
        '
        Me.LProceso.Location = New System.Drawing.Point(26, 15)
        Me.LProceso.Name = "LProceso"
        Me.LProceso.Size = New System.Drawing.Size(38, 13)
        Me.LProceso.TabIndex = 0
        Me.LProceso.Text = "Proceso"
        '
        'FrmTerminalServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(783, 458)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmTerminalServer"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Terminal Server"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageSesiones.ResumeLayout(False)
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageProcesos.ResumeLayout(False)
        CType(Me.GridProcesos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ChExcluirSesionActual.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIdSesion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageSesiones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridSesiones As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraTabPageProcesos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LIdSesion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LProceso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BNumeroProcesos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TProceso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ChExcluirSesionActual As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TIdSesion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LIdSesionProceso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridProcesos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BSI_InfoSesiones As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_InfoProcesos As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_Bits As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LProcesoActual As DevExpress.XtraEditors.LabelControl
End Class
