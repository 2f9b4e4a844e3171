Partial Class FrmDiccionario
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Archivo = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_NuevoDiccionarioEnBlancoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Importar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_ImportarSobreActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoAbrirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoGuardarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivoCerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarComplementoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarDiccionarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_Guardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Comprobar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Salir = New System.Windows.Forms.ToolStripButton()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSL_Conexion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_Fecha = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPrincipal = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LFechaModificacion = New System.Windows.Forms.Label()
        Me.LArchivo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoTipoDiccionario = New System.Windows.Forms.ComboBox()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TVersionRevision = New System.Windows.Forms.TextBox()
        Me.TVersionBuild = New System.Windows.Forms.TextBox()
        Me.TVersionMinor = New System.Windows.Forms.TextBox()
        Me.TVersionMajor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TPrograma = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabTablas = New System.Windows.Forms.TabPage()
        Me.SplitCTablas = New System.Windows.Forms.SplitContainer()
        Me.ListaTablas = New System.Windows.Forms.ListBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_TablaLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TablaNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TablaBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TTablaFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.StrGrCampos = New TelreVia.StrGrid()
        Me.BNuevosCamposMaestro = New System.Windows.Forms.Button()
        Me.BCamposMas = New System.Windows.Forms.Button()
        Me.LCampos = New System.Windows.Forms.Label()
        Me.TTablaObservacion = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LTablaFechaCrea = New System.Windows.Forms.Label()
        Me.TTablaFechaObsoleta = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TTablaReplica = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TTablaVersion = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TTablaDescripcion = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TTablaAlias = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CoTablaTipo = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TTabla = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TTablaPropietario = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabVistas = New System.Windows.Forms.TabPage()
        Me.SplitCVistas = New System.Windows.Forms.SplitContainer()
        Me.ListaVistas = New System.Windows.Forms.ListBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_VistaNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TVistaFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.TVistaInstruccionSql = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TVistaObservacion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LVistaFechaCrea = New System.Windows.Forms.Label()
        Me.TVistaFechaObsoleta = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TVistaReplica = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TVistaVersion = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TVistaAlias = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TVistaDescripcion = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CoVistaTipo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TVista = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TVistaPropietario = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabClavesExternas = New System.Windows.Forms.TabPage()
        Me.TabClaves = New System.Windows.Forms.TabControl()
        Me.TabClavesCampo = New System.Windows.Forms.TabPage()
        Me.StrGrClavesExternas = New TelreVia.StrGrid()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabIndices = New System.Windows.Forms.TabPage()
        Me.TabTrigger = New System.Windows.Forms.TabPage()
        Me.TabProcedimientos = New System.Windows.Forms.TabPage()
        Me.SplitContainerProcedimientos = New System.Windows.Forms.SplitContainer()
        Me.ListaProcedimientos = New System.Windows.Forms.ListBox()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.TSB_NuevoProcedimiento = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarProcedimiento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TFiltroProcedimiento = New System.Windows.Forms.ToolStripTextBox()
        Me.TProcSql = New System.Windows.Forms.TextBox()
        Me.LProcSql = New System.Windows.Forms.Label()
        Me.TProcObservacion = New System.Windows.Forms.TextBox()
        Me.LProcObservacion = New System.Windows.Forms.Label()
        Me.LProcFechaCrea = New System.Windows.Forms.Label()
        Me.TProcFechaObsoleto = New System.Windows.Forms.TextBox()
        Me.LProcFechaObsoleto = New System.Windows.Forms.Label()
        Me.LLProcFechaCrea = New System.Windows.Forms.Label()
        Me.TProcVersion = New System.Windows.Forms.TextBox()
        Me.LProcVersion = New System.Windows.Forms.Label()
        Me.TProcDescripcion = New System.Windows.Forms.TextBox()
        Me.LProcDescripcion = New System.Windows.Forms.Label()
        Me.CoProcTipo = New System.Windows.Forms.ComboBox()
        Me.LProcTipo = New System.Windows.Forms.Label()
        Me.TProcedimiento = New System.Windows.Forms.TextBox()
        Me.LProcedimiento = New System.Windows.Forms.Label()
        Me.TProcPropietario = New System.Windows.Forms.TextBox()
        Me.LProcPropietario = New System.Windows.Forms.Label()
        Me.TabTareas = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.TabTablas.SuspendLayout()
        CType(Me.SplitCTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCTablas.Panel1.SuspendLayout()
        Me.SplitCTablas.Panel2.SuspendLayout()
        Me.SplitCTablas.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabVistas.SuspendLayout()
        CType(Me.SplitCVistas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVistas.Panel1.SuspendLayout()
        Me.SplitCVistas.Panel2.SuspendLayout()
        Me.SplitCVistas.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabClavesExternas.SuspendLayout()
        Me.TabClaves.SuspendLayout()
        Me.TabClavesCampo.SuspendLayout()
        Me.TabProcedimientos.SuspendLayout()
        CType(Me.SplitContainerProcedimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerProcedimientos.Panel1.SuspendLayout()
        Me.SplitContainerProcedimientos.Panel2.SuspendLayout()
        Me.SplitContainerProcedimientos.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.TabTareas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Archivo, Me.TSB_Guardar, Me.ToolStripSeparator1, Me.TSB_Comprobar, Me.ToolStripSeparator3, Me.TSB_Salir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(778, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Archivo
        '
        Me.TSB_Archivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NuevoDiccionarioEnBlancoMenuItem, Me.ToolStripSeparator9, Me.TSB_Importar, Me.TSB_ImportarSobreActual, Me.ToolStripSeparator4, Me.ArchivoAbrirMenuItem, Me.ArchivoGuardarMenuItem, Me.ToolStripSeparator5, Me.ArchivoCerrarMenuItem, Me.ToolStripSeparator6, Me.ImportarComplementoMenuItem, Me.ExportarDiccionarioMenuItem, Me.ToolStripSeparator7, Me.SalirMenuItem})
        Me.TSB_Archivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Archivo.Name = "TSB_Archivo"
        Me.TSB_Archivo.Size = New System.Drawing.Size(64, 22)
        Me.TSB_Archivo.Text = "&Archivo"
        '
        'TSB_NuevoDiccionarioEnBlancoMenuItem
        '
        Me.TSB_NuevoDiccionarioEnBlancoMenuItem.Image = My.Resources.Resources.New_16x16
        Me.TSB_NuevoDiccionarioEnBlancoMenuItem.Name = "TSB_NuevoDiccionarioEnBlancoMenuItem"
        Me.TSB_NuevoDiccionarioEnBlancoMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.TSB_NuevoDiccionarioEnBlancoMenuItem.Text = "Nuevo diccionario en blanco"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(429, 6)
        '
        'TSB_Importar
        '
        Me.TSB_Importar.Name = "TSB_Importar"
        Me.TSB_Importar.Size = New System.Drawing.Size(432, 22)
        Me.TSB_Importar.Text = "Nuevo diccionario importando la estructura de la base de datos"
        '
        'TSB_ImportarSobreActual
        '
        Me.TSB_ImportarSobreActual.Name = "TSB_ImportarSobreActual"
        Me.TSB_ImportarSobreActual.Size = New System.Drawing.Size(432, 22)
        Me.TSB_ImportarSobreActual.Text = "Importar la estructura de la base de datos sobre el diccionario actual"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(429, 6)
        '
        'ArchivoAbrirMenuItem
        '
        Me.ArchivoAbrirMenuItem.Image = My.Resources.Resources.Open_16x16
        Me.ArchivoAbrirMenuItem.Name = "ArchivoAbrirMenuItem"
        Me.ArchivoAbrirMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.ArchivoAbrirMenuItem.Text = "Abrir"
        '
        'ArchivoGuardarMenuItem
        '
        Me.ArchivoGuardarMenuItem.Image = My.Resources.Resources.Save_16x16
        Me.ArchivoGuardarMenuItem.Name = "ArchivoGuardarMenuItem"
        Me.ArchivoGuardarMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ArchivoGuardarMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.ArchivoGuardarMenuItem.Text = "Guardar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(429, 6)
        '
        'ArchivoCerrarMenuItem
        '
        Me.ArchivoCerrarMenuItem.Name = "ArchivoCerrarMenuItem"
        Me.ArchivoCerrarMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.ArchivoCerrarMenuItem.Text = "Cerrar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(429, 6)
        '
        'ImportarComplementoMenuItem
        '
        Me.ImportarComplementoMenuItem.Image = My.Resources.Resources.Importar_16x16
        Me.ImportarComplementoMenuItem.Name = "ImportarComplementoMenuItem"
        Me.ImportarComplementoMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.ImportarComplementoMenuItem.Text = "Importar complemento"
        '
        'ExportarDiccionarioMenuItem
        '
        Me.ExportarDiccionarioMenuItem.Name = "ExportarDiccionarioMenuItem"
        Me.ExportarDiccionarioMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.ExportarDiccionarioMenuItem.Text = "Exportar diccionario"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(429, 6)
        '
        'SalirMenuItem
        '
        Me.SalirMenuItem.Name = "SalirMenuItem"
        Me.SalirMenuItem.Size = New System.Drawing.Size(432, 22)
        Me.SalirMenuItem.Text = "Salir"
        '
        'TSB_Guardar
        '
        Me.TSB_Guardar.Enabled = False
        Me.TSB_Guardar.Image = My.Resources.Resources.Save_16x16
        Me.TSB_Guardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Guardar.Name = "TSB_Guardar"
        Me.TSB_Guardar.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Comprobar
        '
        Me.TSB_Comprobar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Comprobar.Name = "TSB_Comprobar"
        Me.TSB_Comprobar.Size = New System.Drawing.Size(128, 22)
        Me.TSB_Comprobar.Text = "Comprobar estructura"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Salir
        '
        Me.TSB_Salir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Salir.Name = "TSB_Salir"
        Me.TSB_Salir.Size = New System.Drawing.Size(33, 22)
        Me.TSB_Salir.Text = "Salir"
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.Location = New System.Drawing.Point(542, 0)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(224, 23)
        Me.LInfo.TabIndex = 20
        Me.LInfo.Text = "Información"
        Me.LInfo.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Conexion, Me.TSL_Fecha, Me.TSL_Info})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 595)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(778, 22)
        Me.StatusStrip1.TabIndex = 21
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSL_Conexion
        '
        Me.TSL_Conexion.Name = "TSL_Conexion"
        Me.TSL_Conexion.Size = New System.Drawing.Size(16, 17)
        Me.TSL_Conexion.Text = "..."
        '
        'TSL_Fecha
        '
        Me.TSL_Fecha.Name = "TSL_Fecha"
        Me.TSL_Fecha.Size = New System.Drawing.Size(38, 17)
        Me.TSL_Fecha.Text = "Fecha"
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(26, 17)
        Me.TSL_Info.Text = "STR"
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabPrincipal)
        Me.TabC.Controls.Add(Me.TabTablas)
        Me.TabC.Controls.Add(Me.TabVistas)
        Me.TabC.Controls.Add(Me.TabClavesExternas)
        Me.TabC.Controls.Add(Me.TabIndices)
        Me.TabC.Controls.Add(Me.TabTrigger)
        Me.TabC.Controls.Add(Me.TabProcedimientos)
        Me.TabC.Controls.Add(Me.TabTareas)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(0, 25)
        Me.TabC.Margin = New System.Windows.Forms.Padding(0)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(778, 570)
        Me.TabC.TabIndex = 22
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.Label19)
        Me.TabPrincipal.Controls.Add(Me.TCodigo)
        Me.TabPrincipal.Controls.Add(Me.Label16)
        Me.TabPrincipal.Controls.Add(Me.LFechaModificacion)
        Me.TabPrincipal.Controls.Add(Me.LArchivo)
        Me.TabPrincipal.Controls.Add(Me.Label6)
        Me.TabPrincipal.Controls.Add(Me.Label5)
        Me.TabPrincipal.Controls.Add(Me.CoTipoDiccionario)
        Me.TabPrincipal.Controls.Add(Me.TObservacion)
        Me.TabPrincipal.Controls.Add(Me.Label4)
        Me.TabPrincipal.Controls.Add(Me.TEmpresa)
        Me.TabPrincipal.Controls.Add(Me.Label3)
        Me.TabPrincipal.Controls.Add(Me.TVersionRevision)
        Me.TabPrincipal.Controls.Add(Me.TVersionBuild)
        Me.TabPrincipal.Controls.Add(Me.TVersionMinor)
        Me.TabPrincipal.Controls.Add(Me.TVersionMajor)
        Me.TabPrincipal.Controls.Add(Me.Label2)
        Me.TabPrincipal.Controls.Add(Me.TPrograma)
        Me.TabPrincipal.Controls.Add(Me.Label1)
        Me.TabPrincipal.Location = New System.Drawing.Point(4, 22)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPrincipal.Size = New System.Drawing.Size(770, 544)
        Me.TabPrincipal.TabIndex = 0
        Me.TabPrincipal.Text = "Principal"
        Me.TabPrincipal.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(27, 522)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "Fecha"
        '
        'TCodigo
        '
        Me.TCodigo.Location = New System.Drawing.Point(110, 31)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(218, 21)
        Me.TCodigo.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Código"
        '
        'LFechaModificacion
        '
        Me.LFechaModificacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LFechaModificacion.AutoSize = True
        Me.LFechaModificacion.Location = New System.Drawing.Point(107, 522)
        Me.LFechaModificacion.Name = "LFechaModificacion"
        Me.LFechaModificacion.Size = New System.Drawing.Size(19, 13)
        Me.LFechaModificacion.TabIndex = 17
        Me.LFechaModificacion.Text = "..."
        '
        'LArchivo
        '
        Me.LArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LArchivo.AutoSize = True
        Me.LArchivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArchivo.Location = New System.Drawing.Point(107, 504)
        Me.LArchivo.Name = "LArchivo"
        Me.LArchivo.Size = New System.Drawing.Size(16, 13)
        Me.LArchivo.TabIndex = 16
        Me.LArchivo.Text = "..."
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 504)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Archivo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(359, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Tipo"
        '
        'CoTipoDiccionario
        '
        Me.CoTipoDiccionario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoDiccionario.FormattingEnabled = True
        Me.CoTipoDiccionario.Location = New System.Drawing.Point(393, 82)
        Me.CoTipoDiccionario.Name = "CoTipoDiccionario"
        Me.CoTipoDiccionario.Size = New System.Drawing.Size(121, 21)
        Me.CoTipoDiccionario.TabIndex = 10
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(110, 135)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObservacion.Size = New System.Drawing.Size(618, 362)
        Me.TObservacion.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Observaciones"
        '
        'TEmpresa
        '
        Me.TEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEmpresa.Location = New System.Drawing.Point(110, 109)
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(618, 21)
        Me.TEmpresa.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Empresa"
        '
        'TVersionRevision
        '
        Me.TVersionRevision.Location = New System.Drawing.Point(278, 83)
        Me.TVersionRevision.Name = "TVersionRevision"
        Me.TVersionRevision.Size = New System.Drawing.Size(50, 21)
        Me.TVersionRevision.TabIndex = 8
        '
        'TVersionBuild
        '
        Me.TVersionBuild.Location = New System.Drawing.Point(222, 83)
        Me.TVersionBuild.Name = "TVersionBuild"
        Me.TVersionBuild.Size = New System.Drawing.Size(50, 21)
        Me.TVersionBuild.TabIndex = 7
        '
        'TVersionMinor
        '
        Me.TVersionMinor.Location = New System.Drawing.Point(166, 83)
        Me.TVersionMinor.Name = "TVersionMinor"
        Me.TVersionMinor.Size = New System.Drawing.Size(50, 21)
        Me.TVersionMinor.TabIndex = 6
        '
        'TVersionMajor
        '
        Me.TVersionMajor.Location = New System.Drawing.Point(110, 83)
        Me.TVersionMajor.Name = "TVersionMajor"
        Me.TVersionMajor.Size = New System.Drawing.Size(50, 21)
        Me.TVersionMajor.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Versión"
        '
        'TPrograma
        '
        Me.TPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPrograma.Location = New System.Drawing.Point(110, 57)
        Me.TPrograma.Name = "TPrograma"
        Me.TPrograma.Size = New System.Drawing.Size(618, 21)
        Me.TPrograma.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Programa"
        '
        'TabTablas
        '
        Me.TabTablas.Controls.Add(Me.SplitCTablas)
        Me.TabTablas.Location = New System.Drawing.Point(4, 22)
        Me.TabTablas.Name = "TabTablas"
        Me.TabTablas.Size = New System.Drawing.Size(770, 544)
        Me.TabTablas.TabIndex = 1
        Me.TabTablas.Text = "Tablas"
        Me.TabTablas.UseVisualStyleBackColor = True
        '
        'SplitCTablas
        '
        Me.SplitCTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCTablas.Location = New System.Drawing.Point(0, 0)
        Me.SplitCTablas.Name = "SplitCTablas"
        '
        'SplitCTablas.Panel1
        '
        Me.SplitCTablas.Panel1.Controls.Add(Me.ListaTablas)
        Me.SplitCTablas.Panel1.Controls.Add(Me.ToolStrip3)
        '
        'SplitCTablas.Panel2
        '
        Me.SplitCTablas.Panel2.Controls.Add(Me.StrGrCampos)
        Me.SplitCTablas.Panel2.Controls.Add(Me.BNuevosCamposMaestro)
        Me.SplitCTablas.Panel2.Controls.Add(Me.BCamposMas)
        Me.SplitCTablas.Panel2.Controls.Add(Me.LCampos)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaObservacion)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label24)
        Me.SplitCTablas.Panel2.Controls.Add(Me.LTablaFechaCrea)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaFechaObsoleta)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label26)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label27)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaReplica)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label28)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaVersion)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label29)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaDescripcion)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label30)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaAlias)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label20)
        Me.SplitCTablas.Panel2.Controls.Add(Me.CoTablaTipo)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label21)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTabla)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label22)
        Me.SplitCTablas.Panel2.Controls.Add(Me.TTablaPropietario)
        Me.SplitCTablas.Panel2.Controls.Add(Me.Label23)
        Me.SplitCTablas.Size = New System.Drawing.Size(770, 544)
        Me.SplitCTablas.SplitterDistance = 208
        Me.SplitCTablas.TabIndex = 0
        '
        'ListaTablas
        '
        Me.ListaTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaTablas.FormattingEnabled = True
        Me.ListaTablas.Location = New System.Drawing.Point(0, 25)
        Me.ListaTablas.Name = "ListaTablas"
        Me.ListaTablas.Size = New System.Drawing.Size(208, 519)
        Me.ListaTablas.Sorted = True
        Me.ListaTablas.TabIndex = 3
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_TablaLista, Me.TSB_TablaNueva, Me.TSB_TablaBorrar, Me.ToolStripSeparator2, Me.TTablaFiltro})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(208, 25)
        Me.ToolStrip3.TabIndex = 2
        '
        'TSB_TablaLista
        '
        Me.TSB_TablaLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_TablaLista.Image = My.Resources.Resources.Recurrence_16x16
        Me.TSB_TablaLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TablaLista.Name = "TSB_TablaLista"
        Me.TSB_TablaLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_TablaLista.Text = "Rehacer lista"
        Me.TSB_TablaLista.Visible = False
        '
        'TSB_TablaNueva
        '
        Me.TSB_TablaNueva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_TablaNueva.Image = My.Resources.Resources.New_16x16
        Me.TSB_TablaNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TablaNueva.Name = "TSB_TablaNueva"
        Me.TSB_TablaNueva.Size = New System.Drawing.Size(23, 22)
        Me.TSB_TablaNueva.Text = "Nueva vista"
        '
        'TSB_TablaBorrar
        '
        Me.TSB_TablaBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_TablaBorrar.Image = My.Resources.Resources.Delete_16x16
        Me.TSB_TablaBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TablaBorrar.Name = "TSB_TablaBorrar"
        Me.TSB_TablaBorrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_TablaBorrar.Text = "Borrar vista"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TTablaFiltro
        '
        Me.TTablaFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TTablaFiltro.Name = "TTablaFiltro"
        Me.TTablaFiltro.Size = New System.Drawing.Size(100, 25)
        Me.TTablaFiltro.ToolTipText = "Filtro nombre de la tabla"
        '
        'StrGrCampos
        '
        Me.StrGrCampos.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrCampos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrCampos.Location = New System.Drawing.Point(5, 193)
        Me.StrGrCampos.MostrarPanelInferior = False
        Me.StrGrCampos.MostrarPanelSuperior = False
        Me.StrGrCampos.Name = "StrGrCampos"
        Me.StrGrCampos.PieActualizacionAutomatica = False
        Me.StrGrCampos.Size = New System.Drawing.Size(550, 348)
        Me.StrGrCampos.TabIndex = 43
        '
        'BNuevosCamposMaestro
        '
        Me.BNuevosCamposMaestro.Image = My.Resources.Resources.New_16x16
        Me.BNuevosCamposMaestro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNuevosCamposMaestro.Location = New System.Drawing.Point(57, 164)
        Me.BNuevosCamposMaestro.Name = "BNuevosCamposMaestro"
        Me.BNuevosCamposMaestro.Size = New System.Drawing.Size(68, 23)
        Me.BNuevosCamposMaestro.TabIndex = 42
        Me.BNuevosCamposMaestro.Text = "Maestro"
        Me.BNuevosCamposMaestro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BNuevosCamposMaestro.UseVisualStyleBackColor = True
        '
        'BCamposMas
        '
        Me.BCamposMas.Image = My.Resources.Resources.New_16x16
        Me.BCamposMas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCamposMas.Location = New System.Drawing.Point(5, 164)
        Me.BCamposMas.Name = "BCamposMas"
        Me.BCamposMas.Size = New System.Drawing.Size(32, 23)
        Me.BCamposMas.TabIndex = 41
        Me.BCamposMas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCamposMas.UseVisualStyleBackColor = True
        '
        'LCampos
        '
        Me.LCampos.AutoSize = True
        Me.LCampos.Location = New System.Drawing.Point(157, 172)
        Me.LCampos.Name = "LCampos"
        Me.LCampos.Size = New System.Drawing.Size(49, 13)
        Me.LCampos.TabIndex = 39
        Me.LCampos.Text = "Campos:"
        '
        'TTablaObservacion
        '
        Me.TTablaObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTablaObservacion.Location = New System.Drawing.Point(81, 111)
        Me.TTablaObservacion.MaxLength = 0
        Me.TTablaObservacion.Multiline = True
        Me.TTablaObservacion.Name = "TTablaObservacion"
        Me.TTablaObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TTablaObservacion.Size = New System.Drawing.Size(474, 48)
        Me.TTablaObservacion.TabIndex = 38
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 13)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "Observación"
        '
        'LTablaFechaCrea
        '
        Me.LTablaFechaCrea.AutoSize = True
        Me.LTablaFechaCrea.Location = New System.Drawing.Point(95, 88)
        Me.LTablaFechaCrea.Name = "LTablaFechaCrea"
        Me.LTablaFechaCrea.Size = New System.Drawing.Size(19, 13)
        Me.LTablaFechaCrea.TabIndex = 36
        Me.LTablaFechaCrea.Text = "..."
        '
        'TTablaFechaObsoleta
        '
        Me.TTablaFechaObsoleta.Location = New System.Drawing.Point(327, 85)
        Me.TTablaFechaObsoleta.Name = "TTablaFechaObsoleta"
        Me.TTablaFechaObsoleta.Size = New System.Drawing.Size(148, 21)
        Me.TTablaFechaObsoleta.TabIndex = 35
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(245, 88)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 13)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Fecha obsoleta"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 88)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Fecha creación"
        '
        'TTablaReplica
        '
        Me.TTablaReplica.Location = New System.Drawing.Point(327, 57)
        Me.TTablaReplica.Name = "TTablaReplica"
        Me.TTablaReplica.Size = New System.Drawing.Size(148, 21)
        Me.TTablaReplica.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(245, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 13)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Tabla esquema"
        '
        'TTablaVersion
        '
        Me.TTablaVersion.Location = New System.Drawing.Point(81, 57)
        Me.TTablaVersion.Name = "TTablaVersion"
        Me.TTablaVersion.Size = New System.Drawing.Size(138, 21)
        Me.TTablaVersion.TabIndex = 30
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 13)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "Versión"
        '
        'TTablaDescripcion
        '
        Me.TTablaDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTablaDescripcion.Location = New System.Drawing.Point(81, 31)
        Me.TTablaDescripcion.Name = "TTablaDescripcion"
        Me.TTablaDescripcion.Size = New System.Drawing.Size(474, 21)
        Me.TTablaDescripcion.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 13)
        Me.Label30.TabIndex = 27
        Me.Label30.Text = "Descripción"
        '
        'TTablaAlias
        '
        Me.TTablaAlias.Location = New System.Drawing.Point(380, 5)
        Me.TTablaAlias.Name = "TTablaAlias"
        Me.TTablaAlias.Size = New System.Drawing.Size(39, 21)
        Me.TTablaAlias.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(349, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Alias"
        '
        'CoTablaTipo
        '
        Me.CoTablaTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTablaTipo.FormattingEnabled = True
        Me.CoTablaTipo.Location = New System.Drawing.Point(471, 5)
        Me.CoTablaTipo.Name = "CoTablaTipo"
        Me.CoTablaTipo.Size = New System.Drawing.Size(88, 21)
        Me.CoTablaTipo.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(437, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Tipo"
        '
        'TTabla
        '
        Me.TTabla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTabla.Location = New System.Drawing.Point(190, 5)
        Me.TTabla.Name = "TTabla"
        Me.TTabla.Size = New System.Drawing.Size(153, 20)
        Me.TTabla.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(157, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Tabla"
        '
        'TTablaPropietario
        '
        Me.TTablaPropietario.Location = New System.Drawing.Point(81, 5)
        Me.TTablaPropietario.Name = "TTablaPropietario"
        Me.TTablaPropietario.Size = New System.Drawing.Size(61, 21)
        Me.TTablaPropietario.TabIndex = 18
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Propietario"
        '
        'TabVistas
        '
        Me.TabVistas.Controls.Add(Me.SplitCVistas)
        Me.TabVistas.Location = New System.Drawing.Point(4, 22)
        Me.TabVistas.Name = "TabVistas"
        Me.TabVistas.Size = New System.Drawing.Size(770, 544)
        Me.TabVistas.TabIndex = 2
        Me.TabVistas.Text = "Vistas"
        Me.TabVistas.UseVisualStyleBackColor = True
        '
        'SplitCVistas
        '
        Me.SplitCVistas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCVistas.Location = New System.Drawing.Point(0, 0)
        Me.SplitCVistas.Name = "SplitCVistas"
        '
        'SplitCVistas.Panel1
        '
        Me.SplitCVistas.Panel1.Controls.Add(Me.ListaVistas)
        Me.SplitCVistas.Panel1.Controls.Add(Me.ToolStrip2)
        '
        'SplitCVistas.Panel2
        '
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaInstruccionSql)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label18)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaObservacion)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label17)
        Me.SplitCVistas.Panel2.Controls.Add(Me.LVistaFechaCrea)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaFechaObsoleta)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label15)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label14)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaReplica)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label13)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaVersion)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label12)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaAlias)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label11)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaDescripcion)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label10)
        Me.SplitCVistas.Panel2.Controls.Add(Me.CoVistaTipo)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label9)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVista)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label8)
        Me.SplitCVistas.Panel2.Controls.Add(Me.TVistaPropietario)
        Me.SplitCVistas.Panel2.Controls.Add(Me.Label7)
        Me.SplitCVistas.Size = New System.Drawing.Size(770, 544)
        Me.SplitCVistas.SplitterDistance = 208
        Me.SplitCVistas.TabIndex = 0
        '
        'ListaVistas
        '
        Me.ListaVistas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaVistas.FormattingEnabled = True
        Me.ListaVistas.Location = New System.Drawing.Point(0, 25)
        Me.ListaVistas.Name = "ListaVistas"
        Me.ListaVistas.Size = New System.Drawing.Size(208, 519)
        Me.ListaVistas.Sorted = True
        Me.ListaVistas.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_VistaNueva, Me.TSB_VistaBorrar, Me.ToolStripSeparator8, Me.TVistaFiltro})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(208, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_VistaNueva
        '
        Me.TSB_VistaNueva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaNueva.Image = My.Resources.Resources.New_16x16
        Me.TSB_VistaNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaNueva.Name = "TSB_VistaNueva"
        Me.TSB_VistaNueva.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VistaNueva.Text = "Nueva vista"
        '
        'TSB_VistaBorrar
        '
        Me.TSB_VistaBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaBorrar.Image = My.Resources.Resources.Delete_16x16
        Me.TSB_VistaBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaBorrar.Name = "TSB_VistaBorrar"
        Me.TSB_VistaBorrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VistaBorrar.Text = "Borrar vista"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TVistaFiltro
        '
        Me.TVistaFiltro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TVistaFiltro.Name = "TVistaFiltro"
        Me.TVistaFiltro.Size = New System.Drawing.Size(100, 25)
        Me.TVistaFiltro.ToolTipText = "Filtro nombre de la tabla"
        '
        'TVistaInstruccionSql
        '
        Me.TVistaInstruccionSql.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVistaInstruccionSql.Location = New System.Drawing.Point(11, 197)
        Me.TVistaInstruccionSql.MaxLength = 0
        Me.TVistaInstruccionSql.Multiline = True
        Me.TVistaInstruccionSql.Name = "TVistaInstruccionSql"
        Me.TVistaInstruccionSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TVistaInstruccionSql.Size = New System.Drawing.Size(540, 344)
        Me.TVistaInstruccionSql.TabIndex = 28
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Instrucción SQL"
        '
        'TVistaObservacion
        '
        Me.TVistaObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVistaObservacion.Location = New System.Drawing.Point(81, 111)
        Me.TVistaObservacion.MaxLength = 0
        Me.TVistaObservacion.Multiline = True
        Me.TVistaObservacion.Name = "TVistaObservacion"
        Me.TVistaObservacion.Size = New System.Drawing.Size(470, 56)
        Me.TVistaObservacion.TabIndex = 26
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 114)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "Observación"
        '
        'LVistaFechaCrea
        '
        Me.LVistaFechaCrea.AutoSize = True
        Me.LVistaFechaCrea.Location = New System.Drawing.Point(95, 88)
        Me.LVistaFechaCrea.Name = "LVistaFechaCrea"
        Me.LVistaFechaCrea.Size = New System.Drawing.Size(19, 13)
        Me.LVistaFechaCrea.TabIndex = 24
        Me.LVistaFechaCrea.Text = "..."
        '
        'TVistaFechaObsoleta
        '
        Me.TVistaFechaObsoleta.Location = New System.Drawing.Point(327, 85)
        Me.TVistaFechaObsoleta.Name = "TVistaFechaObsoleta"
        Me.TVistaFechaObsoleta.Size = New System.Drawing.Size(148, 21)
        Me.TVistaFechaObsoleta.TabIndex = 23
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(245, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Fecha obsoleta"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Fecha creación"
        '
        'TVistaReplica
        '
        Me.TVistaReplica.Location = New System.Drawing.Point(327, 57)
        Me.TVistaReplica.Name = "TVistaReplica"
        Me.TVistaReplica.Size = New System.Drawing.Size(148, 21)
        Me.TVistaReplica.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(245, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Vista réplica"
        '
        'TVistaVersion
        '
        Me.TVistaVersion.Location = New System.Drawing.Point(81, 57)
        Me.TVistaVersion.Name = "TVistaVersion"
        Me.TVistaVersion.Size = New System.Drawing.Size(138, 21)
        Me.TVistaVersion.TabIndex = 18
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Versión"
        '
        'TVistaAlias
        '
        Me.TVistaAlias.Location = New System.Drawing.Point(380, 5)
        Me.TVistaAlias.Name = "TVistaAlias"
        Me.TVistaAlias.Size = New System.Drawing.Size(39, 21)
        Me.TVistaAlias.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(349, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Alias"
        '
        'TVistaDescripcion
        '
        Me.TVistaDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVistaDescripcion.Location = New System.Drawing.Point(81, 31)
        Me.TVistaDescripcion.Name = "TVistaDescripcion"
        Me.TVistaDescripcion.Size = New System.Drawing.Size(470, 21)
        Me.TVistaDescripcion.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Descripción"
        '
        'CoVistaTipo
        '
        Me.CoVistaTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoVistaTipo.FormattingEnabled = True
        Me.CoVistaTipo.Location = New System.Drawing.Point(463, 5)
        Me.CoVistaTipo.Name = "CoVistaTipo"
        Me.CoVistaTipo.Size = New System.Drawing.Size(88, 21)
        Me.CoVistaTipo.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(429, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Tipo"
        '
        'TVista
        '
        Me.TVista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TVista.Location = New System.Drawing.Point(190, 5)
        Me.TVista.Name = "TVista"
        Me.TVista.Size = New System.Drawing.Size(153, 20)
        Me.TVista.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(157, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Vista"
        '
        'TVistaPropietario
        '
        Me.TVistaPropietario.Location = New System.Drawing.Point(81, 5)
        Me.TVistaPropietario.Name = "TVistaPropietario"
        Me.TVistaPropietario.Size = New System.Drawing.Size(61, 21)
        Me.TVistaPropietario.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Propietario"
        '
        'TabClavesExternas
        '
        Me.TabClavesExternas.Controls.Add(Me.TabClaves)
        Me.TabClavesExternas.Controls.Add(Me.Label25)
        Me.TabClavesExternas.Location = New System.Drawing.Point(4, 22)
        Me.TabClavesExternas.Name = "TabClavesExternas"
        Me.TabClavesExternas.Size = New System.Drawing.Size(770, 544)
        Me.TabClavesExternas.TabIndex = 3
        Me.TabClavesExternas.Text = "Claves externas"
        Me.TabClavesExternas.UseVisualStyleBackColor = True
        '
        'TabClaves
        '
        Me.TabClaves.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabClaves.Controls.Add(Me.TabClavesCampo)
        Me.TabClaves.Location = New System.Drawing.Point(7, 34)
        Me.TabClaves.Name = "TabClaves"
        Me.TabClaves.SelectedIndex = 0
        Me.TabClaves.Size = New System.Drawing.Size(756, 504)
        Me.TabClaves.TabIndex = 1
        '
        'TabClavesCampo
        '
        Me.TabClavesCampo.Controls.Add(Me.StrGrClavesExternas)
        Me.TabClavesCampo.Location = New System.Drawing.Point(4, 22)
        Me.TabClavesCampo.Name = "TabClavesCampo"
        Me.TabClavesCampo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClavesCampo.Size = New System.Drawing.Size(748, 478)
        Me.TabClavesCampo.TabIndex = 1
        Me.TabClavesCampo.Text = "Definidas a nivel de campo"
        Me.TabClavesCampo.UseVisualStyleBackColor = True
        '
        'StrGrClavesExternas
        '
        Me.StrGrClavesExternas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrClavesExternas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGrClavesExternas.Location = New System.Drawing.Point(3, 3)
        Me.StrGrClavesExternas.MostrarPanelInferior = False
        Me.StrGrClavesExternas.MostrarPanelSuperior = False
        Me.StrGrClavesExternas.Name = "StrGrClavesExternas"
        Me.StrGrClavesExternas.PieActualizacionAutomatica = False
        Me.StrGrClavesExternas.Size = New System.Drawing.Size(742, 472)
        Me.StrGrClavesExternas.TabIndex = 44
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(18, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(659, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Puede definir claves externas desde la definición de campos, indicando la tabla y " &
    "campo de referencia, y marcando la opción 'Integridad'"
        '
        'TabIndices
        '
        Me.TabIndices.Location = New System.Drawing.Point(4, 22)
        Me.TabIndices.Name = "TabIndices"
        Me.TabIndices.Size = New System.Drawing.Size(770, 544)
        Me.TabIndices.TabIndex = 4
        Me.TabIndices.Text = "Índices"
        Me.TabIndices.UseVisualStyleBackColor = True
        '
        'TabTrigger
        '
        Me.TabTrigger.Location = New System.Drawing.Point(4, 22)
        Me.TabTrigger.Name = "TabTrigger"
        Me.TabTrigger.Size = New System.Drawing.Size(770, 544)
        Me.TabTrigger.TabIndex = 5
        Me.TabTrigger.Text = "Triggers"
        Me.TabTrigger.UseVisualStyleBackColor = True
        '
        'TabProcedimientos
        '
        Me.TabProcedimientos.Controls.Add(Me.SplitContainerProcedimientos)
        Me.TabProcedimientos.Location = New System.Drawing.Point(4, 22)
        Me.TabProcedimientos.Name = "TabProcedimientos"
        Me.TabProcedimientos.Size = New System.Drawing.Size(770, 544)
        Me.TabProcedimientos.TabIndex = 6
        Me.TabProcedimientos.Text = "Procedimientos"
        Me.TabProcedimientos.UseVisualStyleBackColor = True
        '
        'SplitContainerProcedimientos
        '
        Me.SplitContainerProcedimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerProcedimientos.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerProcedimientos.Name = "SplitContainerProcedimientos"
        '
        'SplitContainerProcedimientos.Panel1
        '
        Me.SplitContainerProcedimientos.Panel1.Controls.Add(Me.ListaProcedimientos)
        Me.SplitContainerProcedimientos.Panel1.Controls.Add(Me.ToolStrip4)
        '
        'SplitContainerProcedimientos.Panel2
        '
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcSql)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcSql)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcObservacion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcObservacion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcFechaCrea)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcFechaObsoleto)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcFechaObsoleto)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LLProcFechaCrea)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcVersion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcVersion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcDescripcion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcDescripcion)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.CoProcTipo)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcTipo)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcedimiento)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcedimiento)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.TProcPropietario)
        Me.SplitContainerProcedimientos.Panel2.Controls.Add(Me.LProcPropietario)
        Me.SplitContainerProcedimientos.Size = New System.Drawing.Size(770, 544)
        Me.SplitContainerProcedimientos.SplitterDistance = 208
        Me.SplitContainerProcedimientos.TabIndex = 1
        '
        'ListaProcedimientos
        '
        Me.ListaProcedimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaProcedimientos.FormattingEnabled = True
        Me.ListaProcedimientos.Location = New System.Drawing.Point(0, 25)
        Me.ListaProcedimientos.Name = "ListaProcedimientos"
        Me.ListaProcedimientos.Size = New System.Drawing.Size(208, 519)
        Me.ListaProcedimientos.Sorted = True
        Me.ListaProcedimientos.TabIndex = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NuevoProcedimiento, Me.TSB_BorrarProcedimiento, Me.ToolStripSeparator10, Me.TFiltroProcedimiento})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(208, 25)
        Me.ToolStrip4.TabIndex = 1
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'TSB_NuevoProcedimiento
        '
        Me.TSB_NuevoProcedimiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_NuevoProcedimiento.Image = My.Resources.Resources.New_16x16
        Me.TSB_NuevoProcedimiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NuevoProcedimiento.Name = "TSB_NuevoProcedimiento"
        Me.TSB_NuevoProcedimiento.Size = New System.Drawing.Size(23, 22)
        Me.TSB_NuevoProcedimiento.Text = "Nueva procedimiento"
        '
        'TSB_BorrarProcedimiento
        '
        Me.TSB_BorrarProcedimiento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_BorrarProcedimiento.Image = My.Resources.Resources.Delete_16x16
        Me.TSB_BorrarProcedimiento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BorrarProcedimiento.Name = "TSB_BorrarProcedimiento"
        Me.TSB_BorrarProcedimiento.Size = New System.Drawing.Size(23, 22)
        Me.TSB_BorrarProcedimiento.Text = "Borrar procedimiento"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TFiltroProcedimiento
        '
        Me.TFiltroProcedimiento.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TFiltroProcedimiento.Name = "TFiltroProcedimiento"
        Me.TFiltroProcedimiento.Size = New System.Drawing.Size(100, 25)
        Me.TFiltroProcedimiento.ToolTipText = "Filtro nombre del procedimiento"
        '
        'TProcSql
        '
        Me.TProcSql.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProcSql.Location = New System.Drawing.Point(11, 197)
        Me.TProcSql.MaxLength = 0
        Me.TProcSql.Multiline = True
        Me.TProcSql.Name = "TProcSql"
        Me.TProcSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TProcSql.Size = New System.Drawing.Size(540, 344)
        Me.TProcSql.TabIndex = 28
        '
        'LProcSql
        '
        Me.LProcSql.AutoSize = True
        Me.LProcSql.Location = New System.Drawing.Point(8, 181)
        Me.LProcSql.Name = "LProcSql"
        Me.LProcSql.Size = New System.Drawing.Size(82, 13)
        Me.LProcSql.TabIndex = 27
        Me.LProcSql.Text = "Instrucción SQL"
        '
        'TProcObservacion
        '
        Me.TProcObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProcObservacion.Location = New System.Drawing.Point(81, 111)
        Me.TProcObservacion.MaxLength = 0
        Me.TProcObservacion.Multiline = True
        Me.TProcObservacion.Name = "TProcObservacion"
        Me.TProcObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TProcObservacion.Size = New System.Drawing.Size(470, 56)
        Me.TProcObservacion.TabIndex = 26
        '
        'LProcObservacion
        '
        Me.LProcObservacion.AutoSize = True
        Me.LProcObservacion.Location = New System.Drawing.Point(8, 114)
        Me.LProcObservacion.Name = "LProcObservacion"
        Me.LProcObservacion.Size = New System.Drawing.Size(67, 13)
        Me.LProcObservacion.TabIndex = 25
        Me.LProcObservacion.Text = "Observación"
        '
        'LProcFechaCrea
        '
        Me.LProcFechaCrea.AutoSize = True
        Me.LProcFechaCrea.Location = New System.Drawing.Point(95, 88)
        Me.LProcFechaCrea.Name = "LProcFechaCrea"
        Me.LProcFechaCrea.Size = New System.Drawing.Size(19, 13)
        Me.LProcFechaCrea.TabIndex = 24
        Me.LProcFechaCrea.Text = "..."
        '
        'TProcFechaObsoleto
        '
        Me.TProcFechaObsoleto.Location = New System.Drawing.Point(327, 85)
        Me.TProcFechaObsoleto.Name = "TProcFechaObsoleto"
        Me.TProcFechaObsoleto.Size = New System.Drawing.Size(148, 21)
        Me.TProcFechaObsoleto.TabIndex = 23
        '
        'LProcFechaObsoleto
        '
        Me.LProcFechaObsoleto.AutoSize = True
        Me.LProcFechaObsoleto.Location = New System.Drawing.Point(245, 88)
        Me.LProcFechaObsoleto.Name = "LProcFechaObsoleto"
        Me.LProcFechaObsoleto.Size = New System.Drawing.Size(80, 13)
        Me.LProcFechaObsoleto.TabIndex = 22
        Me.LProcFechaObsoleto.Text = "Fecha obsoleto"
        '
        'LLProcFechaCrea
        '
        Me.LLProcFechaCrea.AutoSize = True
        Me.LLProcFechaCrea.Location = New System.Drawing.Point(8, 88)
        Me.LLProcFechaCrea.Name = "LLProcFechaCrea"
        Me.LLProcFechaCrea.Size = New System.Drawing.Size(79, 13)
        Me.LLProcFechaCrea.TabIndex = 21
        Me.LLProcFechaCrea.Text = "Fecha creación"
        '
        'TProcVersion
        '
        Me.TProcVersion.Location = New System.Drawing.Point(81, 57)
        Me.TProcVersion.Name = "TProcVersion"
        Me.TProcVersion.Size = New System.Drawing.Size(138, 21)
        Me.TProcVersion.TabIndex = 18
        '
        'LProcVersion
        '
        Me.LProcVersion.AutoSize = True
        Me.LProcVersion.Location = New System.Drawing.Point(8, 60)
        Me.LProcVersion.Name = "LProcVersion"
        Me.LProcVersion.Size = New System.Drawing.Size(42, 13)
        Me.LProcVersion.TabIndex = 17
        Me.LProcVersion.Text = "Versión"
        '
        'TProcDescripcion
        '
        Me.TProcDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TProcDescripcion.Location = New System.Drawing.Point(81, 31)
        Me.TProcDescripcion.Name = "TProcDescripcion"
        Me.TProcDescripcion.Size = New System.Drawing.Size(470, 21)
        Me.TProcDescripcion.TabIndex = 14
        '
        'LProcDescripcion
        '
        Me.LProcDescripcion.AutoSize = True
        Me.LProcDescripcion.Location = New System.Drawing.Point(8, 34)
        Me.LProcDescripcion.Name = "LProcDescripcion"
        Me.LProcDescripcion.Size = New System.Drawing.Size(61, 13)
        Me.LProcDescripcion.TabIndex = 13
        Me.LProcDescripcion.Text = "Descripción"
        '
        'CoProcTipo
        '
        Me.CoProcTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoProcTipo.FormattingEnabled = True
        Me.CoProcTipo.Location = New System.Drawing.Point(466, 5)
        Me.CoProcTipo.Name = "CoProcTipo"
        Me.CoProcTipo.Size = New System.Drawing.Size(88, 21)
        Me.CoProcTipo.TabIndex = 12
        '
        'LProcTipo
        '
        Me.LProcTipo.AutoSize = True
        Me.LProcTipo.Location = New System.Drawing.Point(437, 8)
        Me.LProcTipo.Name = "LProcTipo"
        Me.LProcTipo.Size = New System.Drawing.Size(27, 13)
        Me.LProcTipo.TabIndex = 4
        Me.LProcTipo.Text = "Tipo"
        '
        'TProcedimiento
        '
        Me.TProcedimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TProcedimiento.Location = New System.Drawing.Point(228, 5)
        Me.TProcedimiento.Name = "TProcedimiento"
        Me.TProcedimiento.Size = New System.Drawing.Size(203, 20)
        Me.TProcedimiento.TabIndex = 3
        '
        'LProcedimiento
        '
        Me.LProcedimiento.AutoSize = True
        Me.LProcedimiento.Location = New System.Drawing.Point(148, 8)
        Me.LProcedimiento.Name = "LProcedimiento"
        Me.LProcedimiento.Size = New System.Drawing.Size(74, 13)
        Me.LProcedimiento.TabIndex = 2
        Me.LProcedimiento.Text = "Procedimiento"
        '
        'TProcPropietario
        '
        Me.TProcPropietario.Location = New System.Drawing.Point(81, 5)
        Me.TProcPropietario.Name = "TProcPropietario"
        Me.TProcPropietario.Size = New System.Drawing.Size(61, 21)
        Me.TProcPropietario.TabIndex = 1
        '
        'LProcPropietario
        '
        Me.LProcPropietario.AutoSize = True
        Me.LProcPropietario.Location = New System.Drawing.Point(8, 8)
        Me.LProcPropietario.Name = "LProcPropietario"
        Me.LProcPropietario.Size = New System.Drawing.Size(59, 13)
        Me.LProcPropietario.TabIndex = 0
        Me.LProcPropietario.Text = "Propietario"
        '
        'TabTareas
        '
        Me.TabTareas.Controls.Add(Me.Label31)
        Me.TabTareas.Location = New System.Drawing.Point(4, 22)
        Me.TabTareas.Name = "TabTareas"
        Me.TabTareas.Size = New System.Drawing.Size(770, 544)
        Me.TabTareas.TabIndex = 7
        Me.TabTareas.Text = "Tareas"
        Me.TabTareas.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(16, 13)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(452, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Las tareas le permiten automatizar acciones que se producen al actualizar una bas" &
    "e de datos"
        '
        'FrmDiccionario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 617)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmDiccionario"
        Me.Text = "Diccionario"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabPrincipal.ResumeLayout(False)
        Me.TabPrincipal.PerformLayout()
        Me.TabTablas.ResumeLayout(False)
        Me.SplitCTablas.Panel1.ResumeLayout(False)
        Me.SplitCTablas.Panel1.PerformLayout()
        Me.SplitCTablas.Panel2.ResumeLayout(False)
        Me.SplitCTablas.Panel2.PerformLayout()
        CType(Me.SplitCTablas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCTablas.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabVistas.ResumeLayout(False)
        Me.SplitCVistas.Panel1.ResumeLayout(False)
        Me.SplitCVistas.Panel1.PerformLayout()
        Me.SplitCVistas.Panel2.ResumeLayout(False)
        Me.SplitCVistas.Panel2.PerformLayout()
        CType(Me.SplitCVistas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVistas.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabClavesExternas.ResumeLayout(False)
        Me.TabClavesExternas.PerformLayout()
        Me.TabClaves.ResumeLayout(False)
        Me.TabClavesCampo.ResumeLayout(False)
        Me.TabProcedimientos.ResumeLayout(False)
        Me.SplitContainerProcedimientos.Panel1.ResumeLayout(False)
        Me.SplitContainerProcedimientos.Panel1.PerformLayout()
        Me.SplitContainerProcedimientos.Panel2.ResumeLayout(False)
        Me.SplitContainerProcedimientos.Panel2.PerformLayout()
        CType(Me.SplitContainerProcedimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerProcedimientos.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabTareas.ResumeLayout(False)
        Me.TabTareas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
