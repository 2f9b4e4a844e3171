<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPreguntarFecha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPreguntarFecha))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BConfiguracion = New DevExpress.XtraEditors.SimpleButton()
        Me.LPregunta = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl = New DevExpress.XtraEditors.PanelControl()
        Me.CalendarControl1 = New DevExpress.XtraEditors.Controls.CalendarControl()
        Me.PanelFechaSeleccionada = New DevExpress.XtraEditors.PanelControl()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.BMas = New DevExpress.XtraEditors.SimpleButton()
        Me.BMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelInfoFechaActual = New DevExpress.XtraEditors.PanelControl()
        Me.LInfoFechaActual = New DevExpress.XtraEditors.LabelControl()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.ChZoomMenos = New DevExpress.XtraEditors.CheckButton()
        Me.LFuentes = New DevExpress.XtraEditors.LabelControl()
        Me.LConfigtipoCalendario = New DevExpress.XtraEditors.LabelControl()
        Me.LConfigTitulo = New DevExpress.XtraEditors.LabelControl()
        Me.ChZoom = New DevExpress.XtraEditors.CheckButton()
        Me.ChTactil = New DevExpress.XtraEditors.CheckButton()
        Me.ChTradicional = New DevExpress.XtraEditors.CheckButton()
        Me.PanelBotones = New DevExpress.XtraEditors.PanelControl()
        Me.BBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl.SuspendLayout()
        CType(Me.CalendarControl1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFechaSeleccionada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFechaSeleccionada.SuspendLayout()
        CType(Me.PanelInfoFechaActual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfoFechaActual.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        CType(Me.PanelBotones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.BConfiguracion)
        Me.PanelTop.Controls.Add(Me.LPregunta)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(368, 37)
        Me.PanelTop.TabIndex = 0
        '
        'BConfiguracion
        '
        Me.BConfiguracion.ImageOptions.SvgImage = My.Resources.Resources.customizegrid
        Me.BConfiguracion.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BConfiguracion.Location = New System.Drawing.Point(5, 5)
        Me.BConfiguracion.Name = "BConfiguracion"
        Me.BConfiguracion.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BConfiguracion.Size = New System.Drawing.Size(32, 29)
        Me.BConfiguracion.TabIndex = 5
        Me.BConfiguracion.TabStop = False
        Me.BConfiguracion.ToolTip = "Configuración del calendario"
        '
        'LPregunta
        '
        Me.LPregunta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPregunta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LPregunta.Appearance.Options.UseFont = True
        Me.LPregunta.Appearance.Options.UseTextOptions = True
        Me.LPregunta.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPregunta.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPregunta.Location = New System.Drawing.Point(59, 5)
        Me.LPregunta.Name = "LPregunta"
        Me.LPregunta.Size = New System.Drawing.Size(251, 26)
        Me.LPregunta.TabIndex = 1
        Me.LPregunta.Text = "Seleccione FECHA"
        '
        'PanelControl
        '
        Me.PanelControl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl.Controls.Add(Me.CalendarControl1)
        Me.PanelControl.Controls.Add(Me.PanelFechaSeleccionada)
        Me.PanelControl.Controls.Add(Me.PanelInfoFechaActual)
        Me.PanelControl.Controls.Add(Me.FlyoutPanel1)
        Me.PanelControl.Controls.Add(Me.PanelBotones)
        Me.PanelControl.Controls.Add(Me.PanelTop)
        Me.PanelControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(368, 453)
        Me.PanelControl.TabIndex = 1
        '
        'CalendarControl1
        '
        Me.CalendarControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.Appearance.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.Button.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.Button.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.ButtonHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.ButtonHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.ButtonPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.ButtonPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.CalendarHeader.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.CalendarHeader.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCell.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellDisabled.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellDisabled.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellHoliday.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellHoliday.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellInactive.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellInactive.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSelected.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CalendarControl1.CalendarAppearance.DayCellSelected.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecial.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecial.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialSelected.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellSpecialSelected.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.DayCellToday.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.DayCellToday.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.Header.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.HeaderHighlighted.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.HeaderHighlighted.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.HeaderPressed.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.HeaderPressed.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekDay.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CalendarControl1.CalendarAppearance.WeekDay.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CalendarControl1.CalendarAppearance.WeekNumber.ForeColor = System.Drawing.Color.Blue
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseBackColor = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseFont = True
        Me.CalendarControl1.CalendarAppearance.WeekNumber.Options.UseForeColor = True
        Me.CalendarControl1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalendarControl1.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.CalendarControl1.DateTime = New Date(2019, 9, 6, 0, 0, 0, 0)
        Me.CalendarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarControl1.EditValue = New Date(2019, 9, 6, 0, 0, 0, 0)
        Me.CalendarControl1.Location = New System.Drawing.Point(0, 37)
        Me.CalendarControl1.Name = "CalendarControl1"
        Me.CalendarControl1.ShowMonthNavigationButtons = DevExpress.Utils.DefaultBoolean.True
        Me.CalendarControl1.ShowWeekNumbers = True
        Me.CalendarControl1.Size = New System.Drawing.Size(368, 308)
        Me.CalendarControl1.TabIndex = 0
        '
        'PanelFechaSeleccionada
        '
        Me.PanelFechaSeleccionada.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelFechaSeleccionada.Controls.Add(Me.LFecha)
        Me.PanelFechaSeleccionada.Controls.Add(Me.BMas)
        Me.PanelFechaSeleccionada.Controls.Add(Me.BMenos)
        Me.PanelFechaSeleccionada.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelFechaSeleccionada.Location = New System.Drawing.Point(0, 345)
        Me.PanelFechaSeleccionada.Name = "PanelFechaSeleccionada"
        Me.PanelFechaSeleccionada.Size = New System.Drawing.Size(368, 34)
        Me.PanelFechaSeleccionada.TabIndex = 18
        '
        'LFecha
        '
        Me.LFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LFecha.Appearance.Options.UseFont = True
        Me.LFecha.Appearance.Options.UseTextOptions = True
        Me.LFecha.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LFecha.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LFecha.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LFecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LFecha.Location = New System.Drawing.Point(77, 0)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(214, 34)
        Me.LFecha.TabIndex = 20
        Me.LFecha.Text = "31/12/9999"
        '
        'BMas
        '
        Me.BMas.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BMas.Appearance.Options.UseFont = True
        Me.BMas.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BMas.Dock = System.Windows.Forms.DockStyle.Right
        Me.BMas.ImageOptions.Image = CType(resources.GetObject("BMas.ImageOptions.Image"), System.Drawing.Image)
        Me.BMas.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
        Me.BMas.ImageOptions.SvgImage = CType(resources.GetObject("BMas.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BMas.Location = New System.Drawing.Point(291, 0)
        Me.BMas.Name = "BMas"
        Me.BMas.Size = New System.Drawing.Size(77, 34)
        Me.BMas.TabIndex = 19
        Me.BMas.TabStop = False
        '
        'BMenos
        '
        Me.BMenos.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BMenos.Appearance.Options.UseFont = True
        Me.BMenos.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BMenos.Dock = System.Windows.Forms.DockStyle.Left
        Me.BMenos.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
        Me.BMenos.ImageOptions.SvgImage = CType(resources.GetObject("BMenos.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BMenos.Location = New System.Drawing.Point(0, 0)
        Me.BMenos.Name = "BMenos"
        Me.BMenos.Size = New System.Drawing.Size(77, 34)
        Me.BMenos.TabIndex = 0
        Me.BMenos.TabStop = False
        '
        'PanelInfoFechaActual
        '
        Me.PanelInfoFechaActual.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelInfoFechaActual.Controls.Add(Me.LInfoFechaActual)
        Me.PanelInfoFechaActual.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInfoFechaActual.Location = New System.Drawing.Point(0, 379)
        Me.PanelInfoFechaActual.Name = "PanelInfoFechaActual"
        Me.PanelInfoFechaActual.Size = New System.Drawing.Size(368, 35)
        Me.PanelInfoFechaActual.TabIndex = 3
        '
        'LInfoFechaActual
        '
        Me.LInfoFechaActual.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LInfoFechaActual.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LInfoFechaActual.Appearance.Options.UseFont = True
        Me.LInfoFechaActual.Appearance.Options.UseForeColor = True
        Me.LInfoFechaActual.Appearance.Options.UseTextOptions = True
        Me.LInfoFechaActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LInfoFechaActual.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LInfoFechaActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LInfoFechaActual.Location = New System.Drawing.Point(0, 0)
        Me.LInfoFechaActual.Name = "LInfoFechaActual"
        Me.LInfoFechaActual.Padding = New System.Windows.Forms.Padding(6)
        Me.LInfoFechaActual.Size = New System.Drawing.Size(368, 35)
        Me.LInfoFechaActual.TabIndex = 15
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(26, 6)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me.BConfiguracion
        Me.FlyoutPanel1.Size = New System.Drawing.Size(385, 276)
        Me.FlyoutPanel1.TabIndex = 1
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.BCerrar)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChZoomMenos)
        Me.FlyoutPanelControl1.Controls.Add(Me.LFuentes)
        Me.FlyoutPanelControl1.Controls.Add(Me.LConfigtipoCalendario)
        Me.FlyoutPanelControl1.Controls.Add(Me.LConfigTitulo)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChZoom)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChTactil)
        Me.FlyoutPanelControl1.Controls.Add(Me.ChTradicional)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(385, 276)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'BCerrar
        '
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter1
        Me.BCerrar.Location = New System.Drawing.Point(124, 202)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(116, 40)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.ToolTip = "Cerrar configuración"
        '
        'ChZoomMenos
        '
        Me.ChZoomMenos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChZoomMenos.Checked = True
        Me.ChZoomMenos.GroupIndex = 2
        Me.ChZoomMenos.ImageOptions.Image = CType(resources.GetObject("ChZoomMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.ChZoomMenos.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.ChZoomMenos.Location = New System.Drawing.Point(246, 128)
        Me.ChZoomMenos.Name = "ChZoomMenos"
        Me.ChZoomMenos.Size = New System.Drawing.Size(118, 40)
        Me.ChZoomMenos.TabIndex = 8
        Me.ChZoomMenos.Text = "Pequeña"
        '
        'LFuentes
        '
        Me.LFuentes.Location = New System.Drawing.Point(16, 142)
        Me.LFuentes.Name = "LFuentes"
        Me.LFuentes.Size = New System.Drawing.Size(39, 13)
        Me.LFuentes.TabIndex = 7
        Me.LFuentes.Text = "Fuentes"
        '
        'LConfigtipoCalendario
        '
        Me.LConfigtipoCalendario.Location = New System.Drawing.Point(16, 74)
        Me.LConfigtipoCalendario.Name = "LConfigtipoCalendario"
        Me.LConfigtipoCalendario.Size = New System.Drawing.Size(87, 13)
        Me.LConfigtipoCalendario.TabIndex = 6
        Me.LConfigtipoCalendario.Text = "Tipo de calendario"
        '
        'LConfigTitulo
        '
        Me.LConfigTitulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LConfigTitulo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LConfigTitulo.Appearance.Options.UseFont = True
        Me.LConfigTitulo.Appearance.Options.UseTextOptions = True
        Me.LConfigTitulo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LConfigTitulo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LConfigTitulo.Location = New System.Drawing.Point(10, 5)
        Me.LConfigTitulo.Name = "LConfigTitulo"
        Me.LConfigTitulo.Size = New System.Drawing.Size(375, 26)
        Me.LConfigTitulo.TabIndex = 5
        Me.LConfigTitulo.Text = "Configuración del calendario:"
        '
        'ChZoom
        '
        Me.ChZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChZoom.GroupIndex = 2
        Me.ChZoom.ImageOptions.Image = CType(resources.GetObject("ChZoom.ImageOptions.Image"), System.Drawing.Image)
        Me.ChZoom.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.ChZoom.Location = New System.Drawing.Point(124, 128)
        Me.ChZoom.Name = "ChZoom"
        Me.ChZoom.Size = New System.Drawing.Size(116, 40)
        Me.ChZoom.TabIndex = 4
        Me.ChZoom.TabStop = False
        Me.ChZoom.Text = "Grande"
        '
        'ChTactil
        '
        Me.ChTactil.GroupIndex = 1
        Me.ChTactil.ImageOptions.Image = CType(resources.GetObject("ChTactil.ImageOptions.Image"), System.Drawing.Image)
        Me.ChTactil.Location = New System.Drawing.Point(246, 60)
        Me.ChTactil.Name = "ChTactil"
        Me.ChTactil.Size = New System.Drawing.Size(118, 42)
        Me.ChTactil.TabIndex = 3
        Me.ChTactil.TabStop = False
        Me.ChTactil.Text = "Táctil"
        '
        'ChTradicional
        '
        Me.ChTradicional.Checked = True
        Me.ChTradicional.GroupIndex = 1
        Me.ChTradicional.ImageOptions.Image = CType(resources.GetObject("ChTradicional.ImageOptions.Image"), System.Drawing.Image)
        Me.ChTradicional.Location = New System.Drawing.Point(124, 60)
        Me.ChTradicional.Name = "ChTradicional"
        Me.ChTradicional.Size = New System.Drawing.Size(116, 42)
        Me.ChTradicional.TabIndex = 2
        Me.ChTradicional.Text = "Tradicional"
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BBorrar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 414)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(368, 39)
        Me.PanelBotones.TabIndex = 2
        '
        'BBorrar
        '
        Me.BBorrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BBorrar.Appearance.Options.UseFont = True
        Me.BBorrar.Dock = System.Windows.Forms.DockStyle.Right
        Me.BBorrar.ImageOptions.SvgImage = CType(resources.GetObject("BBorrar.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BBorrar.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BBorrar.Location = New System.Drawing.Point(175, 0)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BBorrar.Size = New System.Drawing.Size(93, 39)
        Me.BBorrar.TabIndex = 3
        Me.BBorrar.Text = "&Borrar"
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BAceptar.ImageOptions.SvgImage = My.Resources.Resources.bo_validation1
        Me.BAceptar.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BAceptar.Location = New System.Drawing.Point(0, 0)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BAceptar.Size = New System.Drawing.Size(175, 39)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.Dock = System.Windows.Forms.DockStyle.Right
        Me.BCancelar.ImageOptions.SvgImage = My.Resources.Resources.delete1
        Me.BCancelar.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BCancelar.Location = New System.Drawing.Point(268, 0)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BCancelar.Size = New System.Drawing.Size(100, 39)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "&Cancelar"
        '
        'FrmPreguntarFecha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl)
        Me.IconOptions.ShowIcon = False
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(250, 400)
        Me.Name = "FrmPreguntarFecha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.PanelControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl.ResumeLayout(False)
        Me.PanelControl.PerformLayout()
        CType(Me.CalendarControl1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFechaSeleccionada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFechaSeleccionada.ResumeLayout(False)
        CType(Me.PanelInfoFechaActual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfoFechaActual.ResumeLayout(False)
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.FlyoutPanelControl1.PerformLayout()
        CType(Me.PanelBotones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LPregunta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CalendarControl1 As DevExpress.XtraEditors.Controls.CalendarControl
    Friend WithEvents LInfoFechaActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChTactil As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChTradicional As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChZoom As DevExpress.XtraEditors.CheckButton
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents ChZoomMenos As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LFuentes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LConfigtipoCalendario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LConfigTitulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelFechaSeleccionada As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMenos As DevExpress.XtraEditors.SimpleButton
    Public WithEvents PanelControl As DevExpress.XtraEditors.PanelControl
    Public WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Public WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Public WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Public WithEvents BConfiguracion As DevExpress.XtraEditors.SimpleButton
    Public WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Public WithEvents PanelBotones As DevExpress.XtraEditors.PanelControl
    Public WithEvents PanelInfoFechaActual As DevExpress.XtraEditors.PanelControl
    Public WithEvents BBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
End Class
