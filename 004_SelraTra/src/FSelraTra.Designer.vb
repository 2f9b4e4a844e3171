<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSelraTra
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSelraTra))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GuardarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarComoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarHTMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PropiedadesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarPaginaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeshacerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CortarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarTabMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarTodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReemplazarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertarSaltoPaginaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertarImagenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnirLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom050MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom075MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom085MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom1MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom2MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom5MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zoom10MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerSaltosDePaginaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Abrir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Propiedades = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cortar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Pegar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Deshacer = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Rehacer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.CoFuente = New System.Windows.Forms.ToolStripComboBox()
        Me.CoTamaFuente = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_Negrita = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cursiva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Subrayada = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FontColor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AlinIzquierda = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AlinCentro = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AlinDerecha = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSB_TipoArchivo = New System.Windows.Forms.ToolStripSplitButton()
        Me.TXTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTFMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.RTB = New SelraTra.ClRtb()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.EditarToolStripMenuItem, Me.InsertarMenuItem, Me.HerramientasToolStripMenuItem, Me.VerToolStripMenuItem, Me.ToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoMenuItem, Me.AbrirMenuItem, Me.ToolStripSeparator1, Me.GuardarMenuItem, Me.GuardarComoMenuItem, Me.ToolStripSeparator16, Me.ExportarMenuItem, Me.ImportarMenuItem, Me.ToolStripSeparator2, Me.PropiedadesMenuItem, Me.ToolStripSeparator5, Me.ImpresoraMenuItem, Me.ConfigurarPaginaMenuItem, Me.ToolStripSeparator4, Me.ImprimirMenuItem, Me.VistaPreviaMenuItem, Me.ToolStripSeparator3, Me.CerrarMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        resources.ApplyResources(Me.ArchivoToolStripMenuItem, "ArchivoToolStripMenuItem")
        '
        'NuevoMenuItem
        '
        Me.NuevoMenuItem.Image = My.Resources.Resources.NewDocumentHS
        Me.NuevoMenuItem.Name = "NuevoMenuItem"
        resources.ApplyResources(Me.NuevoMenuItem, "NuevoMenuItem")
        '
        'AbrirMenuItem
        '
        Me.AbrirMenuItem.Image = My.Resources.Resources.openHS
        Me.AbrirMenuItem.Name = "AbrirMenuItem"
        resources.ApplyResources(Me.AbrirMenuItem, "AbrirMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'GuardarMenuItem
        '
        Me.GuardarMenuItem.Image = My.Resources.Resources.saveHS
        Me.GuardarMenuItem.Name = "GuardarMenuItem"
        resources.ApplyResources(Me.GuardarMenuItem, "GuardarMenuItem")
        '
        'GuardarComoMenuItem
        '
        Me.GuardarComoMenuItem.Name = "GuardarComoMenuItem"
        resources.ApplyResources(Me.GuardarComoMenuItem, "GuardarComoMenuItem")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ExportarMenuItem
        '
        Me.ExportarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarHTMLMenuItem})
        Me.ExportarMenuItem.Name = "ExportarMenuItem"
        resources.ApplyResources(Me.ExportarMenuItem, "ExportarMenuItem")
        '
        'ExportarHTMLMenuItem
        '
        Me.ExportarHTMLMenuItem.Name = "ExportarHTMLMenuItem"
        resources.ApplyResources(Me.ExportarHTMLMenuItem, "ExportarHTMLMenuItem")
        '
        'ImportarMenuItem
        '
        Me.ImportarMenuItem.Name = "ImportarMenuItem"
        resources.ApplyResources(Me.ImportarMenuItem, "ImportarMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'PropiedadesMenuItem
        '
        Me.PropiedadesMenuItem.Image = My.Resources.Resources.PropertiesHS
        Me.PropiedadesMenuItem.Name = "PropiedadesMenuItem"
        resources.ApplyResources(Me.PropiedadesMenuItem, "PropiedadesMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ImpresoraMenuItem
        '
        Me.ImpresoraMenuItem.Image = My.Resources.Resources.Impresora_16
        Me.ImpresoraMenuItem.Name = "ImpresoraMenuItem"
        resources.ApplyResources(Me.ImpresoraMenuItem, "ImpresoraMenuItem")
        '
        'ConfigurarPaginaMenuItem
        '
        Me.ConfigurarPaginaMenuItem.Image = My.Resources.Resources.PrintSetupHS
        Me.ConfigurarPaginaMenuItem.Name = "ConfigurarPaginaMenuItem"
        resources.ApplyResources(Me.ConfigurarPaginaMenuItem, "ConfigurarPaginaMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Resources.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        resources.ApplyResources(Me.ImprimirMenuItem, "ImprimirMenuItem")
        '
        'VistaPreviaMenuItem
        '
        Me.VistaPreviaMenuItem.Image = My.Resources.Resources.PrintPreviewHS
        Me.VistaPreviaMenuItem.Name = "VistaPreviaMenuItem"
        resources.ApplyResources(Me.VistaPreviaMenuItem, "VistaPreviaMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Resources.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        resources.ApplyResources(Me.CerrarMenuItem, "CerrarMenuItem")
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeshacerMenuItem, Me.RehacerMenuItem, Me.ToolStripSeparator12, Me.CortarMenuItem, Me.CopiarMenuItem, Me.PegarMenuItem, Me.EliminarMenuItem, Me.ToolStripSeparator8, Me.CopiarTabMenuItem, Me.ToolStripSeparator10, Me.SeleccionarTodoToolStripMenuItem, Me.ToolStripSeparator9, Me.BuscarMenuItem, Me.ReemplazarMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        resources.ApplyResources(Me.EditarToolStripMenuItem, "EditarToolStripMenuItem")
        '
        'DeshacerMenuItem
        '
        Me.DeshacerMenuItem.Image = My.Resources.Resources.Edit_UndoHS
        Me.DeshacerMenuItem.Name = "DeshacerMenuItem"
        resources.ApplyResources(Me.DeshacerMenuItem, "DeshacerMenuItem")
        '
        'RehacerMenuItem
        '
        Me.RehacerMenuItem.Image = My.Resources.Resources.Edit_RedoHS
        Me.RehacerMenuItem.Name = "RehacerMenuItem"
        resources.ApplyResources(Me.RehacerMenuItem, "RehacerMenuItem")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'CortarMenuItem
        '
        Me.CortarMenuItem.Image = My.Resources.Resources.CutHS
        Me.CortarMenuItem.Name = "CortarMenuItem"
        resources.ApplyResources(Me.CortarMenuItem, "CortarMenuItem")
        '
        'CopiarMenuItem
        '
        Me.CopiarMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopiarMenuItem.Name = "CopiarMenuItem"
        resources.ApplyResources(Me.CopiarMenuItem, "CopiarMenuItem")
        '
        'PegarMenuItem
        '
        Me.PegarMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PegarMenuItem.Name = "PegarMenuItem"
        resources.ApplyResources(Me.PegarMenuItem, "PegarMenuItem")
        '
        'EliminarMenuItem
        '
        Me.EliminarMenuItem.Image = My.Resources.Resources.DeleteHS
        Me.EliminarMenuItem.Name = "EliminarMenuItem"
        resources.ApplyResources(Me.EliminarMenuItem, "EliminarMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'CopiarTabMenuItem
        '
        Me.CopiarTabMenuItem.Name = "CopiarTabMenuItem"
        resources.ApplyResources(Me.CopiarTabMenuItem, "CopiarTabMenuItem")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'SeleccionarTodoToolStripMenuItem
        '
        Me.SeleccionarTodoToolStripMenuItem.Name = "SeleccionarTodoToolStripMenuItem"
        resources.ApplyResources(Me.SeleccionarTodoToolStripMenuItem, "SeleccionarTodoToolStripMenuItem")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'BuscarMenuItem
        '
        Me.BuscarMenuItem.Image = My.Resources.Resources.FindHS
        Me.BuscarMenuItem.Name = "BuscarMenuItem"
        resources.ApplyResources(Me.BuscarMenuItem, "BuscarMenuItem")
        '
        'ReemplazarMenuItem
        '
        Me.ReemplazarMenuItem.Name = "ReemplazarMenuItem"
        resources.ApplyResources(Me.ReemplazarMenuItem, "ReemplazarMenuItem")
        '
        'InsertarMenuItem
        '
        Me.InsertarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertarSaltoPaginaMenuItem, Me.InsertarImagenMenuItem})
        Me.InsertarMenuItem.Name = "InsertarMenuItem"
        resources.ApplyResources(Me.InsertarMenuItem, "InsertarMenuItem")
        '
        'InsertarSaltoPaginaMenuItem
        '
        Me.InsertarSaltoPaginaMenuItem.Name = "InsertarSaltoPaginaMenuItem"
        resources.ApplyResources(Me.InsertarSaltoPaginaMenuItem, "InsertarSaltoPaginaMenuItem")
        '
        'InsertarImagenMenuItem
        '
        Me.InsertarImagenMenuItem.Name = "InsertarImagenMenuItem"
        resources.ApplyResources(Me.InsertarImagenMenuItem, "InsertarImagenMenuItem")
        '
        'HerramientasToolStripMenuItem
        '
        Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UnirLineasMenuItem})
        Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
        resources.ApplyResources(Me.HerramientasToolStripMenuItem, "HerramientasToolStripMenuItem")
        '
        'UnirLineasMenuItem
        '
        Me.UnirLineasMenuItem.Name = "UnirLineasMenuItem"
        resources.ApplyResources(Me.UnirLineasMenuItem, "UnirLineasMenuItem")
        '
        'VerToolStripMenuItem
        '
        Me.VerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomToolStripMenuItem, Me.VerSaltosDePaginaMenuItem})
        Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
        resources.ApplyResources(Me.VerToolStripMenuItem, "VerToolStripMenuItem")
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Zoom050MenuItem, Me.Zoom075MenuItem, Me.Zoom085MenuItem, Me.Zoom1MenuItem, Me.Zoom2MenuItem, Me.Zoom3MenuItem, Me.Zoom5MenuItem, Me.Zoom10MenuItem})
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        resources.ApplyResources(Me.ZoomToolStripMenuItem, "ZoomToolStripMenuItem")
        '
        'Zoom050MenuItem
        '
        Me.Zoom050MenuItem.Name = "Zoom050MenuItem"
        resources.ApplyResources(Me.Zoom050MenuItem, "Zoom050MenuItem")
        Me.Zoom050MenuItem.Tag = ""
        '
        'Zoom075MenuItem
        '
        Me.Zoom075MenuItem.Name = "Zoom075MenuItem"
        resources.ApplyResources(Me.Zoom075MenuItem, "Zoom075MenuItem")
        '
        'Zoom085MenuItem
        '
        Me.Zoom085MenuItem.Name = "Zoom085MenuItem"
        resources.ApplyResources(Me.Zoom085MenuItem, "Zoom085MenuItem")
        '
        'Zoom1MenuItem
        '
        Me.Zoom1MenuItem.Checked = True
        Me.Zoom1MenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Zoom1MenuItem.Name = "Zoom1MenuItem"
        resources.ApplyResources(Me.Zoom1MenuItem, "Zoom1MenuItem")
        '
        'Zoom2MenuItem
        '
        Me.Zoom2MenuItem.Name = "Zoom2MenuItem"
        resources.ApplyResources(Me.Zoom2MenuItem, "Zoom2MenuItem")
        '
        'Zoom3MenuItem
        '
        Me.Zoom3MenuItem.Name = "Zoom3MenuItem"
        resources.ApplyResources(Me.Zoom3MenuItem, "Zoom3MenuItem")
        '
        'Zoom5MenuItem
        '
        Me.Zoom5MenuItem.Name = "Zoom5MenuItem"
        resources.ApplyResources(Me.Zoom5MenuItem, "Zoom5MenuItem")
        '
        'Zoom10MenuItem
        '
        Me.Zoom10MenuItem.Name = "Zoom10MenuItem"
        resources.ApplyResources(Me.Zoom10MenuItem, "Zoom10MenuItem")
        '
        'VerSaltosDePaginaMenuItem
        '
        Me.VerSaltosDePaginaMenuItem.Checked = True
        Me.VerSaltosDePaginaMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerSaltosDePaginaMenuItem.Name = "VerSaltosDePaginaMenuItem"
        resources.ApplyResources(Me.VerSaltosDePaginaMenuItem, "VerSaltosDePaginaMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaMenuItem, Me.AcercaDeMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'AyudaMenuItem
        '
        Me.AyudaMenuItem.Image = My.Resources.Resources.Help
        Me.AyudaMenuItem.Name = "AyudaMenuItem"
        resources.ApplyResources(Me.AyudaMenuItem, "AyudaMenuItem")
        '
        'AcercaDeMenuItem
        '
        Me.AcercaDeMenuItem.Name = "AcercaDeMenuItem"
        resources.ApplyResources(Me.AcercaDeMenuItem, "AcercaDeMenuItem")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Nuevo, Me.TSB_Abrir, Me.TSB_Grabar, Me.ToolStripSeparator7, Me.TSB_Propiedades, Me.ToolStripSeparator6, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.ToolStripSeparator15, Me.TSB_Cortar, Me.TSB_Copiar, Me.TSB_Pegar, Me.ToolStripSeparator14, Me.TSB_Deshacer, Me.TSB_Rehacer, Me.ToolStripSeparator13, Me.CoFuente, Me.CoTamaFuente, Me.TSB_Negrita, Me.TSB_Cursiva, Me.TSB_Subrayada, Me.ToolStripSeparator11, Me.TSB_FontColor, Me.ToolStripSeparator17, Me.TSB_AlinIzquierda, Me.TSB_AlinCentro, Me.TSB_AlinDerecha, Me.ToolStripSeparator18, Me.TSB_Lista})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Nuevo.Image = My.Resources.Resources.NewDocumentHS
        resources.ApplyResources(Me.TSB_Nuevo, "TSB_Nuevo")
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        '
        'TSB_Abrir
        '
        Me.TSB_Abrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Abrir.Image = My.Resources.Resources.openHS
        resources.ApplyResources(Me.TSB_Abrir, "TSB_Abrir")
        Me.TSB_Abrir.Name = "TSB_Abrir"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Grabar.Image = My.Resources.Resources.saveHS
        resources.ApplyResources(Me.TSB_Grabar, "TSB_Grabar")
        Me.TSB_Grabar.Name = "TSB_Grabar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'TSB_Propiedades
        '
        Me.TSB_Propiedades.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Propiedades.Image = My.Resources.Resources.PropertiesHS
        resources.ApplyResources(Me.TSB_Propiedades, "TSB_Propiedades")
        Me.TSB_Propiedades.Name = "TSB_Propiedades"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        resources.ApplyResources(Me.TSB_Imprimir, "TSB_Imprimir")
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        '
        'TSB_VistaPrevia
        '
        Me.TSB_VistaPrevia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaPrevia.Image = My.Resources.Resources.PrintPreviewHS
        resources.ApplyResources(Me.TSB_VistaPrevia, "TSB_VistaPrevia")
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'TSB_Cortar
        '
        Me.TSB_Cortar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Cortar.Image = My.Resources.Resources.CutHS
        resources.ApplyResources(Me.TSB_Cortar, "TSB_Cortar")
        Me.TSB_Cortar.Name = "TSB_Cortar"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        resources.ApplyResources(Me.TSB_Copiar, "TSB_Copiar")
        Me.TSB_Copiar.Name = "TSB_Copiar"
        '
        'TSB_Pegar
        '
        Me.TSB_Pegar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Pegar.Image = My.Resources.Resources.PasteHS
        resources.ApplyResources(Me.TSB_Pegar, "TSB_Pegar")
        Me.TSB_Pegar.Name = "TSB_Pegar"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'TSB_Deshacer
        '
        Me.TSB_Deshacer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Deshacer.Image = My.Resources.Resources.Edit_UndoHS
        resources.ApplyResources(Me.TSB_Deshacer, "TSB_Deshacer")
        Me.TSB_Deshacer.Name = "TSB_Deshacer"
        '
        'TSB_Rehacer
        '
        Me.TSB_Rehacer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rehacer.Image = My.Resources.Resources.Edit_RedoHS
        resources.ApplyResources(Me.TSB_Rehacer, "TSB_Rehacer")
        Me.TSB_Rehacer.Name = "TSB_Rehacer"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'CoFuente
        '
        Me.CoFuente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFuente.Name = "CoFuente"
        resources.ApplyResources(Me.CoFuente, "CoFuente")
        '
        'CoTamaFuente
        '
        Me.CoTamaFuente.Name = "CoTamaFuente"
        resources.ApplyResources(Me.CoTamaFuente, "CoTamaFuente")
        '
        'TSB_Negrita
        '
        Me.TSB_Negrita.CheckOnClick = True
        Me.TSB_Negrita.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_Negrita, "TSB_Negrita")
        Me.TSB_Negrita.Image = My.Resources.Resources.boldhs
        Me.TSB_Negrita.Name = "TSB_Negrita"
        '
        'TSB_Cursiva
        '
        Me.TSB_Cursiva.CheckOnClick = True
        Me.TSB_Cursiva.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_Cursiva, "TSB_Cursiva")
        Me.TSB_Cursiva.Image = My.Resources.Resources.ItalicHS
        Me.TSB_Cursiva.Name = "TSB_Cursiva"
        '
        'TSB_Subrayada
        '
        Me.TSB_Subrayada.CheckOnClick = True
        Me.TSB_Subrayada.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.TSB_Subrayada, "TSB_Subrayada")
        Me.TSB_Subrayada.Name = "TSB_Subrayada"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'TSB_FontColor
        '
        Me.TSB_FontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_FontColor.Image = My.Resources.Resources.Color_fontHS
        resources.ApplyResources(Me.TSB_FontColor, "TSB_FontColor")
        Me.TSB_FontColor.Name = "TSB_FontColor"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'TSB_AlinIzquierda
        '
        Me.TSB_AlinIzquierda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_AlinIzquierda.Image = My.Resources.Resources.AlignTableCellMiddleLeftJustHS
        resources.ApplyResources(Me.TSB_AlinIzquierda, "TSB_AlinIzquierda")
        Me.TSB_AlinIzquierda.Name = "TSB_AlinIzquierda"
        '
        'TSB_AlinCentro
        '
        Me.TSB_AlinCentro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_AlinCentro.Image = My.Resources.Resources.AlignTableCellMiddleCenterHS
        resources.ApplyResources(Me.TSB_AlinCentro, "TSB_AlinCentro")
        Me.TSB_AlinCentro.Name = "TSB_AlinCentro"
        '
        'TSB_AlinDerecha
        '
        Me.TSB_AlinDerecha.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_AlinDerecha.Image = My.Resources.Resources.AlignTableCellMiddleRightHS
        resources.ApplyResources(Me.TSB_AlinDerecha, "TSB_AlinDerecha")
        Me.TSB_AlinDerecha.Name = "TSB_AlinDerecha"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'TSB_Lista
        '
        Me.TSB_Lista.CheckOnClick = True
        Me.TSB_Lista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Lista.Image = My.Resources.Resources.List_BulletsHS
        resources.ApplyResources(Me.TSB_Lista, "TSB_Lista")
        Me.TSB_Lista.Name = "TSB_Lista"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_TipoArchivo})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'TSB_TipoArchivo
        '
        Me.TSB_TipoArchivo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_TipoArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TXTMenuItem, Me.RTFMenuItem})
        resources.ApplyResources(Me.TSB_TipoArchivo, "TSB_TipoArchivo")
        Me.TSB_TipoArchivo.Name = "TSB_TipoArchivo"
        '
        'TXTMenuItem
        '
        Me.TXTMenuItem.Name = "TXTMenuItem"
        resources.ApplyResources(Me.TXTMenuItem, "TXTMenuItem")
        '
        'RTFMenuItem
        '
        Me.RTFMenuItem.Name = "RTFMenuItem"
        resources.ApplyResources(Me.RTFMenuItem, "RTFMenuItem")
        '
        'PrintDocument1
        '
        '
        'RTB
        '
        Me.RTB.AcceptsTab = True
        Me.RTB.CabeceraPagina = Nothing
        Me.RTB.CabeceraTexto1 = Nothing
        Me.RTB.CabeceraTexto2 = Nothing
        Me.RTB.CabeceraTexto3 = Nothing
        Me.RTB.CabeceraTexto4 = Nothing
        Me.RTB.ColocarLogo = False
        Me.RTB.ColocarMarco = False
        resources.ApplyResources(Me.RTB, "RTB")
        Me.RTB.HideSelection = False
        Me.RTB.IncrementoMargen_mm = CType(-5.08!, Single)
        Me.RTB.Name = "RTB"
        Me.RTB.PiePaginaCentro = Nothing
        Me.RTB.PiePaginaDerecha = "Página #NP#"
        Me.RTB.PiePaginaIzquierda = Nothing
        Me.RTB.RutaLogo = Nothing
        Me.RTB.TituloDescripcion = Nothing
        Me.RTB.TituloFecha = Nothing
        Me.RTB.TituloNombre = Nothing
        '
        'FSelraTra
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RTB)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FSelraTra"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertarSaltoPaginaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertarImagenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GuardarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarComoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurarPaginaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaPreviaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropiedadesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Abrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Propiedades As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RTB As SelraTra.ClRtb
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSB_TipoArchivo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TXTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTFMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CortarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PegarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarTodoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiarTabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReemplazarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoFuente As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CoTamaFuente As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_Negrita As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeshacerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cortar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Pegar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Deshacer As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Rehacer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnirLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom050MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom075MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom1MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom085MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom5MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zoom10MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerSaltosDePaginaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TSB_Cursiva As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_FontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarHTMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AlinIzquierda As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AlinCentro As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AlinDerecha As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Subrayada As System.Windows.Forms.ToolStripButton

End Class
