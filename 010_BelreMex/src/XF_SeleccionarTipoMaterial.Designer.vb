<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_SeleccionarTipoMaterial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_SeleccionarTipoMaterial))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RaTipoMaterial = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaTipoMaterial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 2
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Herramientas"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        resources.ApplyResources(Me.Bar1, "Bar1")
        Me.Bar1.Visible = False
        '
        'Bar2
        '
        Me.Bar2.BarName = "Menú principal"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar2, "Bar2")
        '
        'BBI_Aceptar
        '
        resources.ApplyResources(Me.BBI_Aceptar, "BBI_Aceptar")
        Me.BBI_Aceptar.Glyph = CType(resources.GetObject("BBI_Aceptar.Glyph"), System.Drawing.Image)
        Me.BBI_Aceptar.Id = 0
        Me.BBI_Aceptar.LargeGlyph = CType(resources.GetObject("BBI_Aceptar.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Aceptar.Name = "BBI_Aceptar"
        Me.BBI_Aceptar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        resources.ApplyResources(Me.BBI_Cancelar, "BBI_Cancelar")
        Me.BBI_Cancelar.Glyph = CType(resources.GetObject("BBI_Cancelar.Glyph"), System.Drawing.Image)
        Me.BBI_Cancelar.Id = 1
        Me.BBI_Cancelar.LargeGlyph = CType(resources.GetObject("BBI_Cancelar.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Cancelar.Name = "BBI_Cancelar"
        Me.BBI_Cancelar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        resources.ApplyResources(Me.Bar3, "Bar3")
        '
        'barDockControlTop
        '
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        Me.barDockControlTop.Appearance.FontSizeDelta = CType(resources.GetObject("barDockControlTop.Appearance.FontSizeDelta"), Integer)
        Me.barDockControlTop.Appearance.FontStyleDelta = CType(resources.GetObject("barDockControlTop.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.barDockControlTop.Appearance.GradientMode = CType(resources.GetObject("barDockControlTop.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlTop.Appearance.Image = CType(resources.GetObject("barDockControlTop.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlTop.CausesValidation = False
        '
        'barDockControlBottom
        '
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        Me.barDockControlBottom.Appearance.FontSizeDelta = CType(resources.GetObject("barDockControlBottom.Appearance.FontSizeDelta"), Integer)
        Me.barDockControlBottom.Appearance.FontStyleDelta = CType(resources.GetObject("barDockControlBottom.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.barDockControlBottom.Appearance.GradientMode = CType(resources.GetObject("barDockControlBottom.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlBottom.Appearance.Image = CType(resources.GetObject("barDockControlBottom.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlBottom.CausesValidation = False
        '
        'barDockControlLeft
        '
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        Me.barDockControlLeft.Appearance.FontSizeDelta = CType(resources.GetObject("barDockControlLeft.Appearance.FontSizeDelta"), Integer)
        Me.barDockControlLeft.Appearance.FontStyleDelta = CType(resources.GetObject("barDockControlLeft.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.barDockControlLeft.Appearance.GradientMode = CType(resources.GetObject("barDockControlLeft.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlLeft.Appearance.Image = CType(resources.GetObject("barDockControlLeft.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlLeft.CausesValidation = False
        '
        'barDockControlRight
        '
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        Me.barDockControlRight.Appearance.FontSizeDelta = CType(resources.GetObject("barDockControlRight.Appearance.FontSizeDelta"), Integer)
        Me.barDockControlRight.Appearance.FontStyleDelta = CType(resources.GetObject("barDockControlRight.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.barDockControlRight.Appearance.GradientMode = CType(resources.GetObject("barDockControlRight.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlRight.Appearance.Image = CType(resources.GetObject("barDockControlRight.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlRight.CausesValidation = False
        '
        'RaTipoMaterial
        '
        resources.ApplyResources(Me.RaTipoMaterial, "RaTipoMaterial")
        Me.RaTipoMaterial.MenuManager = Me.BarManager1
        Me.RaTipoMaterial.Name = "RaTipoMaterial"
        Me.RaTipoMaterial.Properties.AccessibleDescription = resources.GetString("RaTipoMaterial.Properties.AccessibleDescription")
        Me.RaTipoMaterial.Properties.AccessibleName = resources.GetString("RaTipoMaterial.Properties.AccessibleName")
        Me.RaTipoMaterial.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items"), resources.GetString("RaTipoMaterial.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items2"), resources.GetString("RaTipoMaterial.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items4"), resources.GetString("RaTipoMaterial.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items6"), resources.GetString("RaTipoMaterial.Properties.Items7")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items8"), resources.GetString("RaTipoMaterial.Properties.Items9")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items10"), resources.GetString("RaTipoMaterial.Properties.Items11")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("RaTipoMaterial.Properties.Items12"), resources.GetString("RaTipoMaterial.Properties.Items13"))})
        '
        'XF_SeleccionarTipoMaterial
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.RaTipoMaterial)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_SeleccionarTipoMaterial"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaTipoMaterial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RaTipoMaterial As DevExpress.XtraEditors.RadioGroup
End Class
