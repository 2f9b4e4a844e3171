<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCalculoElastico
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCalculoElastico))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Calcular = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Esfuerzos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Ver = New System.Windows.Forms.ToolStripSplitButton()
        Me.VerNombreCargaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerNombreContornoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerProfundidadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Log = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StrGr = New TelreVia.StrGrid()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.LvCargas = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CoUnidadesTension = New System.Windows.Forms.ComboBox()
        Me.LTensiones = New System.Windows.Forms.Label()
        Me.ChCalculoConFisuracion = New System.Windows.Forms.CheckBox()
        Me.ChTFinal = New System.Windows.Forms.CheckBox()
        Me.ChTInicial = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LvSecuencias = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.Pict1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Redibujar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CopiarDibujo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Desplazar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ZoomMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CoTiempo = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_VerSeccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscalaGeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.EscalaDeArmaduraActivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TST_EscalaArmActiva = New System.Windows.Forms.ToolStripTextBox()
        Me.EscalaDeArmaduraPasivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ColoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorMaterialMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDefinidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorProgresivoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_EscalaTensionesMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EscalaTensionesMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.LIncremento = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_IncrementoMas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_IncrementoMenos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Calcular, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator1, Me.TSB_Esfuerzos, Me.ToolStripSeparator2, Me.TSB_Ver, Me.ToolStripSeparator3, Me.TSB_Log, Me.ToolStripSeparator8, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Calcular
        '
        Me.TSB_Calcular.Image = My.Resources.Resources.services
        Me.TSB_Calcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Calcular.Name = "TSB_Calcular"
        Me.TSB_Calcular.Size = New System.Drawing.Size(93, 22)
        Me.TSB_Calcular.Text = "(F5) Cálcular"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Esfuerzos
        '
        Me.TSB_Esfuerzos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Esfuerzos.Image = CType(resources.GetObject("TSB_Esfuerzos.Image"), System.Drawing.Image)
        Me.TSB_Esfuerzos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Esfuerzos.Name = "TSB_Esfuerzos"
        Me.TSB_Esfuerzos.Size = New System.Drawing.Size(98, 22)
        Me.TSB_Esfuerzos.Text = "Definir esfuerzos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Ver
        '
        Me.TSB_Ver.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Ver.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerNombreCargaMenuItem, Me.VerNombreContornoMenuItem, Me.VerProfundidadMenuItem})
        Me.TSB_Ver.Image = CType(resources.GetObject("TSB_Ver.Image"), System.Drawing.Image)
        Me.TSB_Ver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Ver.Name = "TSB_Ver"
        Me.TSB_Ver.Size = New System.Drawing.Size(40, 22)
        Me.TSB_Ver.Text = "Ver"
        '
        'VerNombreCargaMenuItem
        '
        Me.VerNombreCargaMenuItem.Checked = True
        Me.VerNombreCargaMenuItem.CheckOnClick = True
        Me.VerNombreCargaMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerNombreCargaMenuItem.Name = "VerNombreCargaMenuItem"
        Me.VerNombreCargaMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.VerNombreCargaMenuItem.Text = "Nombre de carga"
        '
        'VerNombreContornoMenuItem
        '
        Me.VerNombreContornoMenuItem.Checked = True
        Me.VerNombreContornoMenuItem.CheckOnClick = True
        Me.VerNombreContornoMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerNombreContornoMenuItem.Name = "VerNombreContornoMenuItem"
        Me.VerNombreContornoMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.VerNombreContornoMenuItem.Text = "Nombre de contorno"
        '
        'VerProfundidadMenuItem
        '
        Me.VerProfundidadMenuItem.Checked = True
        Me.VerProfundidadMenuItem.CheckOnClick = True
        Me.VerProfundidadMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerProfundidadMenuItem.Name = "VerProfundidadMenuItem"
        Me.VerProfundidadMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.VerProfundidadMenuItem.Text = "Profundidad de la fibra V"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Log
        '
        Me.TSB_Log.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Log.Image = CType(resources.GetObject("TSB_Log.Image"), System.Drawing.Image)
        Me.TSB_Log.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Log.Name = "TSB_Log"
        Me.TSB_Log.Size = New System.Drawing.Size(31, 22)
        Me.TSB_Log.Text = "Log"
        Me.TSB_Log.ToolTipText = "Log de cálculo de la fila actual"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGr.Location = New System.Drawing.Point(0, 0)
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(534, 292)
        Me.StrGr.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.StrGr)
        Me.SplitContainer1.Size = New System.Drawing.Size(792, 292)
        Me.SplitContainer1.SplitterDistance = 254
        Me.SplitContainer1.TabIndex = 2
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.LvCargas)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.LvSecuencias)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer2.Size = New System.Drawing.Size(254, 292)
        Me.SplitContainer2.SplitterDistance = 176
        Me.SplitContainer2.TabIndex = 5
        '
        'LvCargas
        '
        Me.LvCargas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvCargas.FullRowSelect = True
        Me.LvCargas.GridLines = True
        Me.LvCargas.HideSelection = False
        Me.LvCargas.Location = New System.Drawing.Point(0, 76)
        Me.LvCargas.Name = "LvCargas"
        Me.LvCargas.Size = New System.Drawing.Size(254, 100)
        Me.LvCargas.TabIndex = 4
        Me.LvCargas.UseCompatibleStateImageBehavior = False
        Me.LvCargas.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(254, 76)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CoUnidadesTension)
        Me.GroupBox1.Controls.Add(Me.LTensiones)
        Me.GroupBox1.Controls.Add(Me.ChCalculoConFisuracion)
        Me.GroupBox1.Controls.Add(Me.ChTFinal)
        Me.GroupBox1.Controls.Add(Me.ChTInicial)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 57)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'CoUnidadesTension
        '
        Me.CoUnidadesTension.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUnidadesTension.FormattingEnabled = True
        Me.CoUnidadesTension.Location = New System.Drawing.Point(170, 30)
        Me.CoUnidadesTension.Name = "CoUnidadesTension"
        Me.CoUnidadesTension.Size = New System.Drawing.Size(68, 21)
        Me.CoUnidadesTension.TabIndex = 7
        '
        'LTensiones
        '
        Me.LTensiones.AutoSize = True
        Me.LTensiones.Location = New System.Drawing.Point(114, 33)
        Me.LTensiones.Name = "LTensiones"
        Me.LTensiones.Size = New System.Drawing.Size(56, 13)
        Me.LTensiones.TabIndex = 6
        Me.LTensiones.Text = "Tensiones"
        '
        'ChCalculoConFisuracion
        '
        Me.ChCalculoConFisuracion.AutoSize = True
        Me.ChCalculoConFisuracion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChCalculoConFisuracion.Location = New System.Drawing.Point(6, 9)
        Me.ChCalculoConFisuracion.Name = "ChCalculoConFisuracion"
        Me.ChCalculoConFisuracion.Size = New System.Drawing.Size(151, 17)
        Me.ChCalculoConFisuracion.TabIndex = 6
        Me.ChCalculoConFisuracion.Text = "Cálculo con fisuración"
        Me.ChCalculoConFisuracion.UseVisualStyleBackColor = True
        '
        'ChTFinal
        '
        Me.ChTFinal.AutoSize = True
        Me.ChTFinal.Checked = True
        Me.ChTFinal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChTFinal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChTFinal.Location = New System.Drawing.Point(62, 32)
        Me.ChTFinal.Name = "ChTFinal"
        Me.ChTFinal.Size = New System.Drawing.Size(44, 17)
        Me.ChTFinal.TabIndex = 1
        Me.ChTFinal.Text = "T∞"
        Me.ChTFinal.UseVisualStyleBackColor = True
        '
        'ChTInicial
        '
        Me.ChTInicial.AutoSize = True
        Me.ChTInicial.Checked = True
        Me.ChTInicial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChTInicial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChTInicial.Location = New System.Drawing.Point(6, 32)
        Me.ChTInicial.Name = "ChTInicial"
        Me.ChTInicial.Size = New System.Drawing.Size(40, 17)
        Me.ChTInicial.TabIndex = 0
        Me.ChTInicial.Text = "To"
        Me.ChTInicial.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Lista de cargas:"
        '
        'LvSecuencias
        '
        Me.LvSecuencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvSecuencias.FullRowSelect = True
        Me.LvSecuencias.GridLines = True
        Me.LvSecuencias.HideSelection = False
        Me.LvSecuencias.Location = New System.Drawing.Point(0, 20)
        Me.LvSecuencias.Name = "LvSecuencias"
        Me.LvSecuencias.Size = New System.Drawing.Size(254, 92)
        Me.LvSecuencias.TabIndex = 5
        Me.LvSecuencias.UseCompatibleStateImageBehavior = False
        Me.LvSecuencias.View = System.Windows.Forms.View.Details
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(254, 20)
        Me.Panel2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Secuencias de cargas:"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 25)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.Pict1)
        Me.SplitC.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitC.Size = New System.Drawing.Size(792, 448)
        Me.SplitC.SplitterDistance = 292
        Me.SplitC.TabIndex = 3
        '
        'Pict1
        '
        Me.Pict1.BackColor = System.Drawing.Color.White
        Me.Pict1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pict1.Location = New System.Drawing.Point(0, 25)
        Me.Pict1.Name = "Pict1"
        Me.Pict1.Size = New System.Drawing.Size(792, 127)
        Me.Pict1.TabIndex = 0
        Me.Pict1.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Redibujar, Me.TSB_CopiarDibujo, Me.ToolStripSeparator4, Me.TSB_Desplazar, Me.TSB_ZoomTodo, Me.TSB_ZoomMas, Me.TSB_ZoomMenos, Me.ToolStripSeparator6, Me.CoTiempo, Me.TSB_VerSeccion, Me.ToolStripSplitButton1, Me.TSB_EscalaTensionesMas, Me.TSB_EscalaTensionesMenos, Me.ToolStripSeparator5, Me.ToolStripLabel1, Me.LIncremento, Me.TSB_IncrementoMas, Me.TSB_IncrementoMenos, Me.ToolStripSeparator7})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_Redibujar
        '
        Me.TSB_Redibujar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Redibujar.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_Redibujar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Redibujar.Name = "TSB_Redibujar"
        Me.TSB_Redibujar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Redibujar.Text = "Redibujar"
        '
        'TSB_CopiarDibujo
        '
        Me.TSB_CopiarDibujo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CopiarDibujo.Image = My.Resources.Resources.CopyHS
        Me.TSB_CopiarDibujo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CopiarDibujo.Name = "TSB_CopiarDibujo"
        Me.TSB_CopiarDibujo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CopiarDibujo.Text = "Copiar dibujo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Desplazar
        '
        Me.TSB_Desplazar.CheckOnClick = True
        Me.TSB_Desplazar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Desplazar.Image = My.Resources.Resources.Desplazar
        Me.TSB_Desplazar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Desplazar.Name = "TSB_Desplazar"
        Me.TSB_Desplazar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Desplazar.Text = "Desplazar"
        Me.TSB_Desplazar.Visible = False
        '
        'TSB_ZoomTodo
        '
        Me.TSB_ZoomTodo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomTodo.Image = My.Resources.Resources.ZoomTodo
        Me.TSB_ZoomTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomTodo.Name = "TSB_ZoomTodo"
        Me.TSB_ZoomTodo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomTodo.Text = "Centrar"
        '
        'TSB_ZoomMas
        '
        Me.TSB_ZoomMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMas.Image = My.Resources.Resources.ZoomMas
        Me.TSB_ZoomMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMas.Name = "TSB_ZoomMas"
        Me.TSB_ZoomMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMas.Text = "Acercar"
        '
        'TSB_ZoomMenos
        '
        Me.TSB_ZoomMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ZoomMenos.Image = My.Resources.Resources.ZoomMenos
        Me.TSB_ZoomMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ZoomMenos.Name = "TSB_ZoomMenos"
        Me.TSB_ZoomMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ZoomMenos.Text = "Alejar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'CoTiempo
        '
        Me.CoTiempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTiempo.Name = "CoTiempo"
        Me.CoTiempo.Size = New System.Drawing.Size(80, 25)
        '
        'TSB_VerSeccion
        '
        Me.TSB_VerSeccion.Checked = True
        Me.TSB_VerSeccion.CheckOnClick = True
        Me.TSB_VerSeccion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_VerSeccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VerSeccion.Image = My.Resources.Resources.Seccion_16
        Me.TSB_VerSeccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerSeccion.Name = "TSB_VerSeccion"
        Me.TSB_VerSeccion.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VerSeccion.Text = "Ver sección"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ColoresToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripSplitButton1.Text = "Representación de tensiones"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EscalaGeneralToolStripMenuItem, Me.EscalaDeArmaduraActivaToolStripMenuItem, Me.EscalaDeArmaduraPasivaToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem1.Text = "Escala de dibujo"
        '
        'EscalaGeneralToolStripMenuItem
        '
        Me.EscalaGeneralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.EscalaGeneralToolStripMenuItem.Name = "EscalaGeneralToolStripMenuItem"
        Me.EscalaGeneralToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EscalaGeneralToolStripMenuItem.Text = "Escala general"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        '
        'EscalaDeArmaduraActivaToolStripMenuItem
        '
        Me.EscalaDeArmaduraActivaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TST_EscalaArmActiva})
        Me.EscalaDeArmaduraActivaToolStripMenuItem.Name = "EscalaDeArmaduraActivaToolStripMenuItem"
        Me.EscalaDeArmaduraActivaToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EscalaDeArmaduraActivaToolStripMenuItem.Text = "Escala adicional de armadura activa"
        '
        'TST_EscalaArmActiva
        '
        Me.TST_EscalaArmActiva.Name = "TST_EscalaArmActiva"
        Me.TST_EscalaArmActiva.Size = New System.Drawing.Size(100, 23)
        Me.TST_EscalaArmActiva.Text = "1000"
        '
        'EscalaDeArmaduraPasivaToolStripMenuItem
        '
        Me.EscalaDeArmaduraPasivaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox3})
        Me.EscalaDeArmaduraPasivaToolStripMenuItem.Name = "EscalaDeArmaduraPasivaToolStripMenuItem"
        Me.EscalaDeArmaduraPasivaToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.EscalaDeArmaduraPasivaToolStripMenuItem.Text = "Escala adicional de armadura pasiva"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(100, 23)
        '
        'ColoresToolStripMenuItem
        '
        Me.ColoresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorMaterialMenuItem, Me.ColorDefinidoMenuItem, Me.ColorProgresivoMenuItem})
        Me.ColoresToolStripMenuItem.Name = "ColoresToolStripMenuItem"
        Me.ColoresToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ColoresToolStripMenuItem.Text = "Colores"
        '
        'ColorMaterialMenuItem
        '
        Me.ColorMaterialMenuItem.Checked = True
        Me.ColorMaterialMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ColorMaterialMenuItem.Name = "ColorMaterialMenuItem"
        Me.ColorMaterialMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ColorMaterialMenuItem.Text = "Según color del material"
        '
        'ColorDefinidoMenuItem
        '
        Me.ColorDefinidoMenuItem.Name = "ColorDefinidoMenuItem"
        Me.ColorDefinidoMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ColorDefinidoMenuItem.Text = "Color definido"
        '
        'ColorProgresivoMenuItem
        '
        Me.ColorProgresivoMenuItem.Name = "ColorProgresivoMenuItem"
        Me.ColorProgresivoMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ColorProgresivoMenuItem.Text = "Color progresivo"
        '
        'TSB_EscalaTensionesMas
        '
        Me.TSB_EscalaTensionesMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaTensionesMas.Image = My.Resources.Resources.FormaEngordar
        Me.TSB_EscalaTensionesMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EscalaTensionesMas.Name = "TSB_EscalaTensionesMas"
        Me.TSB_EscalaTensionesMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EscalaTensionesMas.Text = "Aumentar factor"
        '
        'TSB_EscalaTensionesMenos
        '
        Me.TSB_EscalaTensionesMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EscalaTensionesMenos.Image = My.Resources.Resources.FormaAdelgazar
        Me.TSB_EscalaTensionesMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EscalaTensionesMenos.Name = "TSB_EscalaTensionesMenos"
        Me.TSB_EscalaTensionesMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EscalaTensionesMenos.Text = "Disminuir factor"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(143, 22)
        Me.ToolStripLabel1.Text = "Dibujar hasta incremento:"
        '
        'LIncremento
        '
        Me.LIncremento.Name = "LIncremento"
        Me.LIncremento.Size = New System.Drawing.Size(19, 22)
        Me.LIncremento.Text = "10"
        '
        'TSB_IncrementoMas
        '
        Me.TSB_IncrementoMas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_IncrementoMas.Image = CType(resources.GetObject("TSB_IncrementoMas.Image"), System.Drawing.Image)
        Me.TSB_IncrementoMas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncrementoMas.Name = "TSB_IncrementoMas"
        Me.TSB_IncrementoMas.Size = New System.Drawing.Size(23, 22)
        Me.TSB_IncrementoMas.Text = "+"
        '
        'TSB_IncrementoMenos
        '
        Me.TSB_IncrementoMenos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_IncrementoMenos.Image = CType(resources.GetObject("TSB_IncrementoMenos.Image"), System.Drawing.Image)
        Me.TSB_IncrementoMenos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_IncrementoMenos.Name = "TSB_IncrementoMenos"
        Me.TSB_IncrementoMenos.Size = New System.Drawing.Size(23, 22)
        Me.TSB_IncrementoMenos.Text = "-"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'FCalculoElastico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 473)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FCalculoElastico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo elástico"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Esfuerzos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StrGr As TelreVia.StrGrid
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents Pict1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Redibujar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CopiarDibujo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Desplazar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ZoomMas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ZoomMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ZoomTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_VerSeccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EscalaTensionesMas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EscalaTensionesMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LvCargas As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LvSecuencias As System.Windows.Forms.ListView
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EscalaGeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents EscalaDeArmaduraActivaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TST_EscalaArmActiva As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents EscalaDeArmaduraPasivaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ColoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorMaterialMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDefinidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorProgresivoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LIncremento As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_IncrementoMas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_IncrementoMenos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChTFinal As System.Windows.Forms.CheckBox
    Friend WithEvents ChTInicial As System.Windows.Forms.CheckBox
    Friend WithEvents CoTiempo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_Ver As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents VerNombreCargaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerNombreContornoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerProfundidadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChCalculoConFisuracion As System.Windows.Forms.CheckBox
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents CoUnidadesTension As System.Windows.Forms.ComboBox
    Friend WithEvents LTensiones As System.Windows.Forms.Label
    Friend WithEvents TSB_Log As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
End Class
