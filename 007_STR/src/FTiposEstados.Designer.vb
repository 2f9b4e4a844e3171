<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTiposEstados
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTiposEstados))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeArchivoLeer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeArchivoGrabar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdicion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdicionCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTipo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTipoNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTipoEditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAbrir = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me._LV_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me._LV_ColumnHeader_6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeArchivo, Me.MeEdicion, Me.MeTipo})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(575, 24)
        Me.MainMenu1.TabIndex = 6
        '
        'MeArchivo
        '
        Me.MeArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeArchivoLeer, Me.MeArchivoGrabar})
        Me.MeArchivo.Name = "MeArchivo"
        Me.MeArchivo.Size = New System.Drawing.Size(55, 20)
        Me.MeArchivo.Text = "&Archivo"
        '
        'MeArchivoLeer
        '
        Me.MeArchivoLeer.Name = "MeArchivoLeer"
        Me.MeArchivoLeer.Size = New System.Drawing.Size(253, 22)
        Me.MeArchivoLeer.Text = "Leer archivo con tipos de estados"
        '
        'MeArchivoGrabar
        '
        Me.MeArchivoGrabar.Name = "MeArchivoGrabar"
        Me.MeArchivoGrabar.Size = New System.Drawing.Size(253, 22)
        Me.MeArchivoGrabar.Text = "Grabar tipos de estados en archivo"
        '
        'MeEdicion
        '
        Me.MeEdicion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEdicionCopiar})
        Me.MeEdicion.Name = "MeEdicion"
        Me.MeEdicion.Size = New System.Drawing.Size(52, 20)
        Me.MeEdicion.Text = "&Edición"
        '
        'MeEdicionCopiar
        '
        Me.MeEdicionCopiar.Name = "MeEdicionCopiar"
        Me.MeEdicionCopiar.Size = New System.Drawing.Size(152, 22)
        Me.MeEdicionCopiar.Text = "Copiar lista"
        '
        'MeTipo
        '
        Me.MeTipo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeTipoNuevo, Me.MeTipoEditar})
        Me.MeTipo.Name = "MeTipo"
        Me.MeTipo.Size = New System.Drawing.Size(90, 20)
        Me.MeTipo.Text = "&Tipo de estado"
        '
        'MeTipoNuevo
        '
        Me.MeTipoNuevo.Name = "MeTipoNuevo"
        Me.MeTipoNuevo.Size = New System.Drawing.Size(152, 22)
        Me.MeTipoNuevo.Text = "Nuevo tipo"
        '
        'MeTipoEditar
        '
        Me.MeTipoEditar.Name = "MeTipoEditar"
        Me.MeTipoEditar.Size = New System.Drawing.Size(152, 22)
        Me.MeTipoEditar.Text = "Editar tipo"
        '
        'BAbrir
        '
        Me.BAbrir.BackColor = System.Drawing.SystemColors.Control
        Me.BAbrir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAbrir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAbrir.Image = CType(resources.GetObject("BAbrir.Image"), System.Drawing.Image)
        Me.BAbrir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAbrir.Location = New System.Drawing.Point(99, 27)
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAbrir.Size = New System.Drawing.Size(81, 37)
        Me.BAbrir.TabIndex = 8
        Me.BAbrir.Text = "&Editar tipo"
        Me.BAbrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAbrir.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(12, 27)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(81, 37)
        Me.BNuevo.TabIndex = 7
        Me.BNuevo.Text = "&Nuevo tipo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(482, 27)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(81, 37)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LV_ColumnHeader_1, Me._LV_ColumnHeader_2, Me._LV_ColumnHeader_3, Me._LV_ColumnHeader_4, Me._LV_ColumnHeader_5, Me._LV_ColumnHeader_6})
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 70)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(551, 270)
        Me.LV.TabIndex = 10
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        '_LV_ColumnHeader_1
        '
        Me._LV_ColumnHeader_1.Text = "Código"
        Me._LV_ColumnHeader_1.Width = 94
        '
        '_LV_ColumnHeader_2
        '
        Me._LV_ColumnHeader_2.Text = "Nombre"
        Me._LV_ColumnHeader_2.Width = 176
        '
        '_LV_ColumnHeader_3
        '
        Me._LV_ColumnHeader_3.Text = "Tipo"
        Me._LV_ColumnHeader_3.Width = 55
        '
        '_LV_ColumnHeader_4
        '
        Me._LV_ColumnHeader_4.Text = "Chi 0"
        Me._LV_ColumnHeader_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LV_ColumnHeader_4.Width = 65
        '
        '_LV_ColumnHeader_5
        '
        Me._LV_ColumnHeader_5.Text = "Chi 1"
        Me._LV_ColumnHeader_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LV_ColumnHeader_5.Width = 61
        '
        '_LV_ColumnHeader_6
        '
        Me._LV_ColumnHeader_6.Text = "Chi 2"
        Me._LV_ColumnHeader_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._LV_ColumnHeader_6.Width = 61
        '
        'FTiposEstados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 353)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BAbrir)
        Me.Controls.Add(Me.BNuevo)
        Me.Controls.Add(Me.MainMenu1)
        Me.Name = "FTiposEstados"
        Me.Text = "Definición de tipos de estados de carga"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeArchivo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeArchivoLeer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeArchivoGrabar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeEdicion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeEdicionCopiar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeTipo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeTipoNuevo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeTipoEditar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents BAbrir As System.Windows.Forms.Button
    Public WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents _LV_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LV_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LV_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LV_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LV_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LV_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
End Class
