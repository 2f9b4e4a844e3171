<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FGrDatos
    Inherits System.Windows.Forms.Form
#Region "Código generado por Windows Form Designer "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents BCopiar As System.Windows.Forms.Button
    Public WithEvents BMostrar As System.Windows.Forms.Button
    Public WithEvents BGrabar As System.Windows.Forms.Button
    Friend WithEvents BAbrir As System.Windows.Forms.Button
    Friend WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents ListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAArchivoXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstructuraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAArchivoDeTextoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraciónDeImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdiciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGrDatos As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuLista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarXMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarTextoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionImpresoraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionPaginaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdiciónToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarSeleccionadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuscarSiguienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarTodoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarXMLDatosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarXmlEstructuraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorSeleccionarTodo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MultiSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrigenListadoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SqlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchemaTableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CamposClaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModoEdicionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorEditar As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuevoRegistroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarRegistroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparadorBorrar As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarRegistroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaCompletaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabLV As System.Windows.Forms.TabPage
    Friend WithEvents TabDataGrid As System.Windows.Forms.TabPage
    Friend WithEvents ChEditar As System.Windows.Forms.CheckBox
    Friend WithEvents ImageListCandado As System.Windows.Forms.ImageList
    Friend WithEvents StrGr As TelreVia.StrGrid
    Friend WithEvents InfoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SumarColumnaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents BError As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGrDatos))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BError = New System.Windows.Forms.Button
        Me.BMostrar = New System.Windows.Forms.Button
        Me.BImprimir = New System.Windows.Forms.Button
        Me.BNuevo = New System.Windows.Forms.Button
        Me.BAbrir = New System.Windows.Forms.Button
        Me.BCopiar = New System.Windows.Forms.Button
        Me.BBorrar = New System.Windows.Forms.Button
        Me.BGrabar = New System.Windows.Forms.Button
        Me.LV = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LInfo = New System.Windows.Forms.Label
        Me.ListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarAArchivoXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EstructuraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarAArchivoDeTextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImprimirListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeleccionarImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguraciónDeImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EdiciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.ChEditar = New System.Windows.Forms.CheckBox
        Me.ImageListCandado = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button
        Me.BCerrar = New System.Windows.Forms.Button
        Me.MenuGrDatos = New System.Windows.Forms.MenuStrip
        Me.MenuLista = New System.Windows.Forms.ToolStripMenuItem
        Me.RehacerListadoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.OrigenListadoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SqlMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchemaTableMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CamposClaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarXMLMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarXMLDatosMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarXmlEstructuraMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportarTextoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionImpresoraMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionPaginaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.InfoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EdiciónToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiarListaCompletaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiarSeleccionadoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.BuscarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuscarSiguienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparadorSeleccionarTodo = New System.Windows.Forms.ToolStripSeparator
        Me.MultiSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeleccionarTodoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SumarColumnaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatosMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModoEdicionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparadorEditar = New System.Windows.Forms.ToolStripSeparator
        Me.NuevoRegistroMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarRegistroMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeparadorBorrar = New System.Windows.Forms.ToolStripSeparator
        Me.BorrarRegistroMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BorrarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabC = New System.Windows.Forms.TabControl
        Me.TabLV = New System.Windows.Forms.TabPage
        Me.TabDataGrid = New System.Windows.Forms.TabPage
        Me.StrGr = New TelreVia.StrGrid
        Me.PanelTop.SuspendLayout()
        Me.MenuGrDatos.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabLV.SuspendLayout()
        Me.TabDataGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'BError
        '
        Me.BError.BackColor = System.Drawing.SystemColors.Control
        Me.BError.Cursor = System.Windows.Forms.Cursors.Default
        Me.BError.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BError.Image = CType(resources.GetObject("BError.Image"), System.Drawing.Image)
        Me.BError.Location = New System.Drawing.Point(483, 3)
        Me.BError.Name = "BError"
        Me.BError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BError.Size = New System.Drawing.Size(32, 24)
        Me.BError.TabIndex = 15
        Me.BError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BError, "Imprimir listado")
        Me.BError.UseVisualStyleBackColor = False
        Me.BError.Visible = False
        '
        'BMostrar
        '
        Me.BMostrar.BackColor = System.Drawing.SystemColors.Control
        Me.BMostrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMostrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BMostrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMostrar.Image = CType(resources.GetObject("BMostrar.Image"), System.Drawing.Image)
        Me.BMostrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BMostrar.Location = New System.Drawing.Point(3, 3)
        Me.BMostrar.Name = "BMostrar"
        Me.BMostrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMostrar.Size = New System.Drawing.Size(114, 24)
        Me.BMostrar.TabIndex = 2
        Me.BMostrar.Text = "(F5) Rellena lista"
        Me.BMostrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BMostrar, "Rehacer el listado")
        Me.BMostrar.UseVisualStyleBackColor = False
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = CType(resources.GetObject("BImprimir.Image"), System.Drawing.Image)
        Me.BImprimir.Location = New System.Drawing.Point(161, 3)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(32, 24)
        Me.BImprimir.TabIndex = 13
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BImprimir, "Imprimir listado")
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.Location = New System.Drawing.Point(307, 3)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.Size = New System.Drawing.Size(32, 24)
        Me.BNuevo.TabIndex = 3
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BNuevo, "Nuevo registro")
        '
        'BAbrir
        '
        Me.BAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAbrir.Image = CType(resources.GetObject("BAbrir.Image"), System.Drawing.Image)
        Me.BAbrir.Location = New System.Drawing.Point(345, 3)
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.Size = New System.Drawing.Size(32, 24)
        Me.BAbrir.TabIndex = 4
        Me.BAbrir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BAbrir, "Editar registro")
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.Location = New System.Drawing.Point(123, 3)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(32, 24)
        Me.BCopiar.TabIndex = 6
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BCopiar, "Copia el listado completo en el portapapeles")
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.Location = New System.Drawing.Point(421, 3)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(32, 24)
        Me.BBorrar.TabIndex = 9
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BBorrar, "Borrar el registro actual")
        Me.BBorrar.UseVisualStyleBackColor = False
        '
        'BGrabar
        '
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrabar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrabar.Image = CType(resources.GetObject("BGrabar.Image"), System.Drawing.Image)
        Me.BGrabar.Location = New System.Drawing.Point(383, 3)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrabar.Size = New System.Drawing.Size(32, 24)
        Me.BGrabar.TabIndex = 5
        Me.BGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BGrabar, "Grabar los cambios")
        Me.BGrabar.UseVisualStyleBackColor = False
        Me.BGrabar.Visible = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 3)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(775, 349)
        Me.LV.TabIndex = 8
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Location = New System.Drawing.Point(526, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(83, 23)
        Me.LInfo.TabIndex = 14
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListadoToolStripMenuItem
        '
        Me.ListadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.ToolStripSeparator1, Me.ExportarListaToolStripMenuItem, Me.ToolStripSeparator2, Me.ImprimirListaToolStripMenuItem, Me.SeleccionarImpresoraToolStripMenuItem, Me.ConfiguraciónDeImpresoraToolStripMenuItem, Me.ToolStripSeparator3, Me.CerrarToolStripMenuItem})
        Me.ListadoToolStripMenuItem.Name = "ListadoToolStripMenuItem"
        Me.ListadoToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ListadoToolStripMenuItem.Text = "Listado"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'ExportarListaToolStripMenuItem
        '
        Me.ExportarListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarAArchivoXMLToolStripMenuItem, Me.ExportarAArchivoDeTextoToolStripMenuItem})
        Me.ExportarListaToolStripMenuItem.Name = "ExportarListaToolStripMenuItem"
        Me.ExportarListaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ExportarListaToolStripMenuItem.Text = "Exportar lista"
        '
        'ExportarAArchivoXMLToolStripMenuItem
        '
        Me.ExportarAArchivoXMLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstructuraToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.ExportarAArchivoXMLToolStripMenuItem.Name = "ExportarAArchivoXMLToolStripMenuItem"
        Me.ExportarAArchivoXMLToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExportarAArchivoXMLToolStripMenuItem.Text = "Exportar a archivo XML"
        '
        'EstructuraToolStripMenuItem
        '
        Me.EstructuraToolStripMenuItem.Name = "EstructuraToolStripMenuItem"
        Me.EstructuraToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.EstructuraToolStripMenuItem.Text = "Estructura"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DatosToolStripMenuItem.Text = "Datos"
        '
        'ExportarAArchivoDeTextoToolStripMenuItem
        '
        Me.ExportarAArchivoDeTextoToolStripMenuItem.Name = "ExportarAArchivoDeTextoToolStripMenuItem"
        Me.ExportarAArchivoDeTextoToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExportarAArchivoDeTextoToolStripMenuItem.Text = "Exportar a archivo de texto"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'ImprimirListaToolStripMenuItem
        '
        Me.ImprimirListaToolStripMenuItem.Name = "ImprimirListaToolStripMenuItem"
        Me.ImprimirListaToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ImprimirListaToolStripMenuItem.Text = "Imprimir lista"
        '
        'SeleccionarImpresoraToolStripMenuItem
        '
        Me.SeleccionarImpresoraToolStripMenuItem.Name = "SeleccionarImpresoraToolStripMenuItem"
        Me.SeleccionarImpresoraToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SeleccionarImpresoraToolStripMenuItem.Text = "Seleccionar impresora"
        '
        'ConfiguraciónDeImpresoraToolStripMenuItem
        '
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Name = "ConfiguraciónDeImpresoraToolStripMenuItem"
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ConfiguraciónDeImpresoraToolStripMenuItem.Text = "Configuración de página"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'EdiciónToolStripMenuItem
        '
        Me.EdiciónToolStripMenuItem.Name = "EdiciónToolStripMenuItem"
        Me.EdiciónToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.EdiciónToolStripMenuItem.Text = "Edición"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.ChEditar)
        Me.PanelTop.Controls.Add(Me.BError)
        Me.PanelTop.Controls.Add(Me.BMostrar)
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Controls.Add(Me.BImprimir)
        Me.PanelTop.Controls.Add(Me.BNuevo)
        Me.PanelTop.Controls.Add(Me.BAbrir)
        Me.PanelTop.Controls.Add(Me.BCopiar)
        Me.PanelTop.Controls.Add(Me.BBorrar)
        Me.PanelTop.Controls.Add(Me.BGrabar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(792, 31)
        Me.PanelTop.TabIndex = 16
        '
        'ChEditar
        '
        Me.ChEditar.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChEditar.Checked = True
        Me.ChEditar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChEditar.ImageIndex = 1
        Me.ChEditar.ImageList = Me.ImageListCandado
        Me.ChEditar.Location = New System.Drawing.Point(267, 3)
        Me.ChEditar.Name = "ChEditar"
        Me.ChEditar.Size = New System.Drawing.Size(34, 24)
        Me.ChEditar.TabIndex = 16
        Me.ChEditar.UseVisualStyleBackColor = True
        '
        'ImageListCandado
        '
        Me.ImageListCandado.ImageStream = CType(resources.GetObject("ImageListCandado.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListCandado.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListCandado.Images.SetKeyName(0, "lock-16x16.png")
        Me.ImageListCandado.Images.SetKeyName(1, "lock-off-16x16.png")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(607, 3)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(76, 24)
        Me.BCancelar.TabIndex = 12
        Me.BCancelar.TabStop = False
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(689, 3)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(98, 24)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "(F3) Cerr&ar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'MenuGrDatos
        '
        Me.MenuGrDatos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLista, Me.EdiciónToolStripMenuItem1, Me.DatosMenuItem})
        Me.MenuGrDatos.Location = New System.Drawing.Point(0, 0)
        Me.MenuGrDatos.Name = "MenuGrDatos"
        Me.MenuGrDatos.Size = New System.Drawing.Size(792, 24)
        Me.MenuGrDatos.TabIndex = 17
        Me.MenuGrDatos.Text = "MenuStrip1"
        '
        'MenuLista
        '
        Me.MenuLista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListadoMenuItem, Me.Sep1, Me.OrigenListadoMenuItem, Me.Sep2, Me.ExportarListaMenuItem, Me.Sep3, Me.ImprimirMenuItem, Me.ConfiguracionImpresoraMenuItem, Me.ConfiguracionPaginaMenuItem, Me.ToolStripSeparator5, Me.InfoMenuItem, Me.ToolStripSeparator9, Me.CerrarMenuItem})
        Me.MenuLista.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MenuLista.Name = "MenuLista"
        Me.MenuLista.Size = New System.Drawing.Size(53, 20)
        Me.MenuLista.Text = "&Listado"
        '
        'RehacerListadoMenuItem
        '
        Me.RehacerListadoMenuItem.Image = CType(resources.GetObject("RehacerListadoMenuItem.Image"), System.Drawing.Image)
        Me.RehacerListadoMenuItem.Name = "RehacerListadoMenuItem"
        Me.RehacerListadoMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListadoMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RehacerListadoMenuItem.Text = "Rehacer listado"
        '
        'Sep1
        '
        Me.Sep1.Name = "Sep1"
        Me.Sep1.Size = New System.Drawing.Size(213, 6)
        '
        'OrigenListadoMenuItem
        '
        Me.OrigenListadoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SqlMenuItem, Me.SchemaTableMenuItem, Me.CamposClaveMenuItem})
        Me.OrigenListadoMenuItem.Name = "OrigenListadoMenuItem"
        Me.OrigenListadoMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.OrigenListadoMenuItem.Text = "Origen del listado"
        '
        'SqlMenuItem
        '
        Me.SqlMenuItem.Name = "SqlMenuItem"
        Me.SqlMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SqlMenuItem.Text = "Instrucción SQL"
        '
        'SchemaTableMenuItem
        '
        Me.SchemaTableMenuItem.Name = "SchemaTableMenuItem"
        Me.SchemaTableMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SchemaTableMenuItem.Text = "Visualizar SchemaTable"
        '
        'CamposClaveMenuItem
        '
        Me.CamposClaveMenuItem.Name = "CamposClaveMenuItem"
        Me.CamposClaveMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CamposClaveMenuItem.Text = "Campos clave"
        '
        'Sep2
        '
        Me.Sep2.Name = "Sep2"
        Me.Sep2.Size = New System.Drawing.Size(213, 6)
        '
        'ExportarListaMenuItem
        '
        Me.ExportarListaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarXMLMenuItem, Me.ExportarTextoMenuItem})
        Me.ExportarListaMenuItem.Image = CType(resources.GetObject("ExportarListaMenuItem.Image"), System.Drawing.Image)
        Me.ExportarListaMenuItem.Name = "ExportarListaMenuItem"
        Me.ExportarListaMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ExportarListaMenuItem.Text = "Exportar lista"
        '
        'ExportarXMLMenuItem
        '
        Me.ExportarXMLMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarXMLDatosMenuItem, Me.ExportarXmlEstructuraMenuItem})
        Me.ExportarXMLMenuItem.Name = "ExportarXMLMenuItem"
        Me.ExportarXMLMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExportarXMLMenuItem.Text = "Exportar a archivo XML"
        '
        'ExportarXMLDatosMenuItem
        '
        Me.ExportarXMLDatosMenuItem.Name = "ExportarXMLDatosMenuItem"
        Me.ExportarXMLDatosMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ExportarXMLDatosMenuItem.Text = "Datos"
        '
        'ExportarXmlEstructuraMenuItem
        '
        Me.ExportarXmlEstructuraMenuItem.Name = "ExportarXmlEstructuraMenuItem"
        Me.ExportarXmlEstructuraMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ExportarXmlEstructuraMenuItem.Text = "Estructura"
        '
        'ExportarTextoMenuItem
        '
        Me.ExportarTextoMenuItem.Name = "ExportarTextoMenuItem"
        Me.ExportarTextoMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExportarTextoMenuItem.Text = "Exportar a archivo de texto"
        '
        'Sep3
        '
        Me.Sep3.Name = "Sep3"
        Me.Sep3.Size = New System.Drawing.Size(213, 6)
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = CType(resources.GetObject("ImprimirMenuItem.Image"), System.Drawing.Image)
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ConfiguracionImpresoraMenuItem
        '
        Me.ConfiguracionImpresoraMenuItem.Image = CType(resources.GetObject("ConfiguracionImpresoraMenuItem.Image"), System.Drawing.Image)
        Me.ConfiguracionImpresoraMenuItem.Name = "ConfiguracionImpresoraMenuItem"
        Me.ConfiguracionImpresoraMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ConfiguracionImpresoraMenuItem.Text = "Configuración de impresora"
        '
        'ConfiguracionPaginaMenuItem
        '
        Me.ConfiguracionPaginaMenuItem.Image = CType(resources.GetObject("ConfiguracionPaginaMenuItem.Image"), System.Drawing.Image)
        Me.ConfiguracionPaginaMenuItem.Name = "ConfiguracionPaginaMenuItem"
        Me.ConfiguracionPaginaMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ConfiguracionPaginaMenuItem.Text = "Configuración de página"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(213, 6)
        '
        'InfoMenuItem
        '
        Me.InfoMenuItem.Name = "InfoMenuItem"
        Me.InfoMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.InfoMenuItem.Text = "Información del listado"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(213, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = CType(resources.GetObject("CerrarMenuItem.Image"), System.Drawing.Image)
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CerrarMenuItem.Text = "Cerrar"
        '
        'EdiciónToolStripMenuItem1
        '
        Me.EdiciónToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarListaMenuItem, Me.CopiarListaCompletaMenuItem, Me.CopiarSeleccionadoMenuItem, Me.ToolStripSeparator7, Me.BuscarToolStripMenuItem, Me.BuscarSiguienteToolStripMenuItem, Me.SeparadorSeleccionarTodo, Me.MultiSeleccionMenuItem, Me.SeleccionarTodoMenuItem, Me.ToolStripSeparator8, Me.SumarColumnaToolStripMenuItem})
        Me.EdiciónToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.EdiciónToolStripMenuItem1.Name = "EdiciónToolStripMenuItem1"
        Me.EdiciónToolStripMenuItem1.Size = New System.Drawing.Size(52, 20)
        Me.EdiciónToolStripMenuItem1.Text = "&Edición"
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.CopiarListaMenuItem.Text = "Copiar datos desde la instrucción SQL"
        '
        'CopiarListaCompletaMenuItem
        '
        Me.CopiarListaCompletaMenuItem.Name = "CopiarListaCompletaMenuItem"
        Me.CopiarListaCompletaMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.CopiarListaCompletaMenuItem.Text = "Copiar listado completo"
        '
        'CopiarSeleccionadoMenuItem
        '
        Me.CopiarSeleccionadoMenuItem.Name = "CopiarSeleccionadoMenuItem"
        Me.CopiarSeleccionadoMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.CopiarSeleccionadoMenuItem.Text = "Copiar listado seleccionado"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(262, 6)
        '
        'BuscarToolStripMenuItem
        '
        Me.BuscarToolStripMenuItem.Name = "BuscarToolStripMenuItem"
        Me.BuscarToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.BuscarToolStripMenuItem.Text = "Buscar"
        '
        'BuscarSiguienteToolStripMenuItem
        '
        Me.BuscarSiguienteToolStripMenuItem.Name = "BuscarSiguienteToolStripMenuItem"
        Me.BuscarSiguienteToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.BuscarSiguienteToolStripMenuItem.Text = "Buscar siguiente"
        '
        'SeparadorSeleccionarTodo
        '
        Me.SeparadorSeleccionarTodo.Name = "SeparadorSeleccionarTodo"
        Me.SeparadorSeleccionarTodo.Size = New System.Drawing.Size(262, 6)
        Me.SeparadorSeleccionarTodo.Visible = False
        '
        'MultiSeleccionMenuItem
        '
        Me.MultiSeleccionMenuItem.Checked = True
        Me.MultiSeleccionMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MultiSeleccionMenuItem.Name = "MultiSeleccionMenuItem"
        Me.MultiSeleccionMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.MultiSeleccionMenuItem.Text = "Habilitar selección múltiple"
        '
        'SeleccionarTodoMenuItem
        '
        Me.SeleccionarTodoMenuItem.Name = "SeleccionarTodoMenuItem"
        Me.SeleccionarTodoMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SeleccionarTodoMenuItem.Text = "Seleccionar todo"
        Me.SeleccionarTodoMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(262, 6)
        '
        'SumarColumnaToolStripMenuItem
        '
        Me.SumarColumnaToolStripMenuItem.Name = "SumarColumnaToolStripMenuItem"
        Me.SumarColumnaToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SumarColumnaToolStripMenuItem.Text = "Sumar columna"
        Me.SumarColumnaToolStripMenuItem.Visible = False
        '
        'DatosMenuItem
        '
        Me.DatosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModoEdicionMenuItem, Me.SeparadorEditar, Me.NuevoRegistroMenuItem, Me.EditarRegistroMenuItem, Me.SeparadorBorrar, Me.BorrarRegistroMenuItem, Me.BorrarSeleccionMenuItem})
        Me.DatosMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.DatosMenuItem.Name = "DatosMenuItem"
        Me.DatosMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.DatosMenuItem.Text = "Datos"
        '
        'ModoEdicionMenuItem
        '
        Me.ModoEdicionMenuItem.Checked = True
        Me.ModoEdicionMenuItem.CheckOnClick = True
        Me.ModoEdicionMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ModoEdicionMenuItem.Name = "ModoEdicionMenuItem"
        Me.ModoEdicionMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ModoEdicionMenuItem.Text = "Modo edición de datos"
        '
        'SeparadorEditar
        '
        Me.SeparadorEditar.Name = "SeparadorEditar"
        Me.SeparadorEditar.Size = New System.Drawing.Size(226, 6)
        '
        'NuevoRegistroMenuItem
        '
        Me.NuevoRegistroMenuItem.Image = CType(resources.GetObject("NuevoRegistroMenuItem.Image"), System.Drawing.Image)
        Me.NuevoRegistroMenuItem.Name = "NuevoRegistroMenuItem"
        Me.NuevoRegistroMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.NuevoRegistroMenuItem.Text = "Nuevo registro"
        '
        'EditarRegistroMenuItem
        '
        Me.EditarRegistroMenuItem.Image = CType(resources.GetObject("EditarRegistroMenuItem.Image"), System.Drawing.Image)
        Me.EditarRegistroMenuItem.Name = "EditarRegistroMenuItem"
        Me.EditarRegistroMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EditarRegistroMenuItem.Text = "Editar registro"
        '
        'SeparadorBorrar
        '
        Me.SeparadorBorrar.Name = "SeparadorBorrar"
        Me.SeparadorBorrar.Size = New System.Drawing.Size(226, 6)
        '
        'BorrarRegistroMenuItem
        '
        Me.BorrarRegistroMenuItem.Image = CType(resources.GetObject("BorrarRegistroMenuItem.Image"), System.Drawing.Image)
        Me.BorrarRegistroMenuItem.Name = "BorrarRegistroMenuItem"
        Me.BorrarRegistroMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BorrarRegistroMenuItem.Text = "Borrar registro actual"
        '
        'BorrarSeleccionMenuItem
        '
        Me.BorrarSeleccionMenuItem.Image = CType(resources.GetObject("BorrarSeleccionMenuItem.Image"), System.Drawing.Image)
        Me.BorrarSeleccionMenuItem.Name = "BorrarSeleccionMenuItem"
        Me.BorrarSeleccionMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BorrarSeleccionMenuItem.Text = "Borrar registros seleccionados"
        Me.BorrarSeleccionMenuItem.Visible = False
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabLV)
        Me.TabC.Controls.Add(Me.TabDataGrid)
        Me.TabC.Location = New System.Drawing.Point(3, 57)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(789, 381)
        Me.TabC.TabIndex = 0
        '
        'TabLV
        '
        Me.TabLV.Controls.Add(Me.LV)
        Me.TabLV.Location = New System.Drawing.Point(4, 22)
        Me.TabLV.Name = "TabLV"
        Me.TabLV.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLV.Size = New System.Drawing.Size(781, 355)
        Me.TabLV.TabIndex = 0
        Me.TabLV.Text = "Lista"
        Me.TabLV.UseVisualStyleBackColor = True
        '
        'TabDataGrid
        '
        Me.TabDataGrid.Controls.Add(Me.StrGr)
        Me.TabDataGrid.Location = New System.Drawing.Point(4, 22)
        Me.TabDataGrid.Name = "TabDataGrid"
        Me.TabDataGrid.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDataGrid.Size = New System.Drawing.Size(781, 355)
        Me.TabDataGrid.TabIndex = 1
        Me.TabDataGrid.Text = "Grid"
        Me.TabDataGrid.UseVisualStyleBackColor = True
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGr.Location = New System.Drawing.Point(3, 3)
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(775, 349)
        Me.StrGr.TabIndex = 18
        '
        'FGrDatos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 440)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuGrDatos)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(5, 29)
        Me.MainMenuStrip = Me.MenuGrDatos
        Me.MinimizeBox = False
        Me.Name = "FGrDatos"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Acceso a datos"
        Me.PanelTop.ResumeLayout(False)
        Me.MenuGrDatos.ResumeLayout(False)
        Me.MenuGrDatos.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabLV.ResumeLayout(False)
        Me.TabDataGrid.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
