<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZapatasLista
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CoResultados = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_GenerarPlanillas = New System.Windows.Forms.ToolStripButton()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBLista = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoNuevoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoAbrirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoGrabarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoGrabarComoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoCerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ParametrosGeneralesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZapataMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaZapataMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarZapaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarZapaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelIzda = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListaZapatas = New System.Windows.Forms.ListBox()
        Me.ListaTipos = New System.Windows.Forms.ListBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSL_CalcularTipos = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_EditarTipo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSL_Lista = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_NuevaZapata = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EditarZapata = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarZapata = New System.Windows.Forms.ToolStripButton()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChReducirLasZapatasAntesDeDimensionar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelIzda.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.CoResultados, Me.TSB_GenerarPlanillas, Me.ImprimirMenuItem, Me.ToolStripSeparator4, Me.TSBLista})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = Global.RenlaVan.My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(85, 22)
        Me.TSB_Calcular.Text = "&Dimensionar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel1.Text = "Resultados para selección de:"
        '
        'CoResultados
        '
        Me.CoResultados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoResultados.Name = "CoResultados"
        Me.CoResultados.Size = New System.Drawing.Size(100, 25)
        '
        'TSB_GenerarPlanillas
        '
        Me.TSB_GenerarPlanillas.Image = Global.RenlaVan.My.Resources.Resources.SaveFormDesignHS
        Me.TSB_GenerarPlanillas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GenerarPlanillas.Name = "TSB_GenerarPlanillas"
        Me.TSB_GenerarPlanillas.Size = New System.Drawing.Size(106, 22)
        Me.TSB_GenerarPlanillas.Text = "Generar planillas"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = Global.RenlaVan.My.Resources.Resources.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(73, 25)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSBLista
        '
        Me.TSBLista.Image = Global.RenlaVan.My.Resources.Resources.TableHS
        Me.TSBLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLista.Name = "TSBLista"
        Me.TSBLista.Size = New System.Drawing.Size(53, 22)
        Me.TSBLista.Text = "Tabla"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoMenuItem, Me.ZapataMenuItem, Me.OpcionesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoMenuItem
        '
        Me.ArchivoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoNuevoMenuItem, Me.ArchivoAbrirMenuItem, Me.ArchivoGrabarMenuItem, Me.ArchivoGrabarComoMenuItem, Me.ToolStripSeparator2, Me.ArchivoCerrarMenuItem, Me.ToolStripSeparator3, Me.ParametrosGeneralesMenuItem, Me.ToolStripSeparator1, Me.CerrarMenuItem})
        Me.ArchivoMenuItem.Name = "ArchivoMenuItem"
        Me.ArchivoMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoMenuItem.Text = "Archivo"
        '
        'ArchivoNuevoMenuItem
        '
        Me.ArchivoNuevoMenuItem.Image = Global.RenlaVan.My.Resources.Resources.NewDocumentHS
        Me.ArchivoNuevoMenuItem.Name = "ArchivoNuevoMenuItem"
        Me.ArchivoNuevoMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ArchivoNuevoMenuItem.Text = "Nuevo archivo"
        '
        'ArchivoAbrirMenuItem
        '
        Me.ArchivoAbrirMenuItem.Image = Global.RenlaVan.My.Resources.Resources.openHS
        Me.ArchivoAbrirMenuItem.Name = "ArchivoAbrirMenuItem"
        Me.ArchivoAbrirMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ArchivoAbrirMenuItem.Text = "Abrir archivo"
        '
        'ArchivoGrabarMenuItem
        '
        Me.ArchivoGrabarMenuItem.Image = Global.RenlaVan.My.Resources.Resources.saveHS
        Me.ArchivoGrabarMenuItem.Name = "ArchivoGrabarMenuItem"
        Me.ArchivoGrabarMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ArchivoGrabarMenuItem.Text = "Grabar"
        '
        'ArchivoGrabarComoMenuItem
        '
        Me.ArchivoGrabarComoMenuItem.Name = "ArchivoGrabarComoMenuItem"
        Me.ArchivoGrabarComoMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ArchivoGrabarComoMenuItem.Text = "Grabar como..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(187, 6)
        '
        'ArchivoCerrarMenuItem
        '
        Me.ArchivoCerrarMenuItem.Name = "ArchivoCerrarMenuItem"
        Me.ArchivoCerrarMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ArchivoCerrarMenuItem.Text = "Cerrar archivo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(187, 6)
        '
        'ParametrosGeneralesMenuItem
        '
        Me.ParametrosGeneralesMenuItem.Name = "ParametrosGeneralesMenuItem"
        Me.ParametrosGeneralesMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ParametrosGeneralesMenuItem.Text = "Parámetros generales"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(187, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = Global.RenlaVan.My.Resources.Resources.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CerrarMenuItem.Text = "Cerrar"
        '
        'ZapataMenuItem
        '
        Me.ZapataMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaZapataMenuItem, Me.EditarZapaMenuItem, Me.BorrarZapaMenuItem})
        Me.ZapataMenuItem.Name = "ZapataMenuItem"
        Me.ZapataMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ZapataMenuItem.Text = "Zapata"
        '
        'NuevaZapataMenuItem
        '
        Me.NuevaZapataMenuItem.Image = Global.RenlaVan.My.Resources.Resources.NewDocumentHS
        Me.NuevaZapataMenuItem.Name = "NuevaZapataMenuItem"
        Me.NuevaZapataMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.NuevaZapataMenuItem.Text = "Nueva zapata"
        '
        'EditarZapaMenuItem
        '
        Me.EditarZapaMenuItem.Image = Global.RenlaVan.My.Resources.Resources.openHS
        Me.EditarZapaMenuItem.Name = "EditarZapaMenuItem"
        Me.EditarZapaMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.EditarZapaMenuItem.Text = "Editar zapata seleccionada"
        '
        'BorrarZapaMenuItem
        '
        Me.BorrarZapaMenuItem.Image = Global.RenlaVan.My.Resources.Resources.DeleteHS
        Me.BorrarZapaMenuItem.Name = "BorrarZapaMenuItem"
        Me.BorrarZapaMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.BorrarZapaMenuItem.Text = "Borrar zapata seleccionada"
        '
        'PanelIzda
        '
        Me.PanelIzda.Controls.Add(Me.SplitContainer1)
        Me.PanelIzda.Controls.Add(Me.ToolStrip2)
        Me.PanelIzda.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelIzda.Location = New System.Drawing.Point(0, 49)
        Me.PanelIzda.Name = "PanelIzda"
        Me.PanelIzda.Size = New System.Drawing.Size(158, 717)
        Me.PanelIzda.TabIndex = 6
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListaZapatas)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListaTipos)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer1.Size = New System.Drawing.Size(158, 692)
        Me.SplitContainer1.SplitterDistance = 359
        Me.SplitContainer1.TabIndex = 2
        '
        'ListaZapatas
        '
        Me.ListaZapatas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaZapatas.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaZapatas.FormattingEnabled = True
        Me.ListaZapatas.ItemHeight = 14
        Me.ListaZapatas.Location = New System.Drawing.Point(0, 0)
        Me.ListaZapatas.Name = "ListaZapatas"
        Me.ListaZapatas.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaZapatas.Size = New System.Drawing.Size(158, 354)
        Me.ListaZapatas.TabIndex = 0
        '
        'ListaTipos
        '
        Me.ListaTipos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaTipos.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaTipos.FormattingEnabled = True
        Me.ListaTipos.ItemHeight = 14
        Me.ListaTipos.Location = New System.Drawing.Point(0, 25)
        Me.ListaTipos.Name = "ListaTipos"
        Me.ListaTipos.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaTipos.Size = New System.Drawing.Size(158, 298)
        Me.ListaTipos.TabIndex = 3
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_CalcularTipos, Me.TSB_EditarTipo})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(158, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'TSL_CalcularTipos
        '
        Me.TSL_CalcularTipos.Image = Global.RenlaVan.My.Resources.Resources.RehacerLista_16
        Me.TSL_CalcularTipos.Name = "TSL_CalcularTipos"
        Me.TSL_CalcularTipos.Size = New System.Drawing.Size(52, 22)
        Me.TSL_CalcularTipos.Text = "Tipos:"
        '
        'TSB_EditarTipo
        '
        Me.TSB_EditarTipo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EditarTipo.Image = Global.RenlaVan.My.Resources.Resources.openHS
        Me.TSB_EditarTipo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EditarTipo.Name = "TSB_EditarTipo"
        Me.TSB_EditarTipo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EditarTipo.Text = "Editar zapata"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Lista, Me.TSB_NuevaZapata, Me.TSB_EditarZapata, Me.TSB_BorrarZapata})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(158, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSL_Lista
        '
        Me.TSL_Lista.Image = Global.RenlaVan.My.Resources.Resources.RehacerLista_16
        Me.TSL_Lista.Name = "TSL_Lista"
        Me.TSL_Lista.Size = New System.Drawing.Size(61, 22)
        Me.TSL_Lista.Text = "Zapata:"
        '
        'TSB_NuevaZapata
        '
        Me.TSB_NuevaZapata.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_NuevaZapata.Image = Global.RenlaVan.My.Resources.Resources.NewDocumentHS
        Me.TSB_NuevaZapata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NuevaZapata.Name = "TSB_NuevaZapata"
        Me.TSB_NuevaZapata.Size = New System.Drawing.Size(23, 22)
        Me.TSB_NuevaZapata.Text = "Nueva zapata"
        '
        'TSB_EditarZapata
        '
        Me.TSB_EditarZapata.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EditarZapata.Image = Global.RenlaVan.My.Resources.Resources.openHS
        Me.TSB_EditarZapata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EditarZapata.Name = "TSB_EditarZapata"
        Me.TSB_EditarZapata.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EditarZapata.Text = "Editar zapata"
        '
        'TSB_BorrarZapata
        '
        Me.TSB_BorrarZapata.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_BorrarZapata.Image = Global.RenlaVan.My.Resources.Resources.DeleteHS
        Me.TSB_BorrarZapata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BorrarZapata.Name = "TSB_BorrarZapata"
        Me.TSB_BorrarZapata.Size = New System.Drawing.Size(23, 22)
        Me.TSB_BorrarZapata.Text = "Borrar zapata"
        '
        'PanelTop
        '
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(158, 49)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(858, 25)
        Me.PanelTop.TabIndex = 8
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChReducirLasZapatasAntesDeDimensionar})
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        '
        'ChReducirLasZapatasAntesDeDimensionar
        '
        Me.ChReducirLasZapatasAntesDeDimensionar.Checked = True
        Me.ChReducirLasZapatasAntesDeDimensionar.CheckOnClick = True
        Me.ChReducirLasZapatasAntesDeDimensionar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChReducirLasZapatasAntesDeDimensionar.Name = "ChReducirLasZapatasAntesDeDimensionar"
        Me.ChReducirLasZapatasAntesDeDimensionar.Size = New System.Drawing.Size(388, 22)
        Me.ChReducirLasZapatasAntesDeDimensionar.Text = "Reducir las zapatas a la dimensión mínima antes de dimensionar"
        '
        'FZapatasLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 766)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelIzda)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FZapatasLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definición y cálculo de zapatas rígidas, con ley de tensiones plana"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelIzda.ResumeLayout(False)
        Me.PanelIzda.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoNuevoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoAbrirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoGrabarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivoGrabarComoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosGeneralesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZapataMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevaZapataMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelIzda As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArchivoCerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaZapatas As System.Windows.Forms.ListBox
    Friend WithEvents EditarZapaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarZapaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSL_Lista As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_NuevaZapata As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EditarZapata As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BorrarZapata As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSL_CalcularTipos As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_EditarTipo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaTipos As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoResultados As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_GenerarPlanillas As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChReducirLasZapatasAntesDeDimensionar As System.Windows.Forms.ToolStripMenuItem

End Class
