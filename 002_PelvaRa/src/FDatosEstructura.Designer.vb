<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDatosEstructura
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
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabTablas = New System.Windows.Forms.TabPage()
        Me.DataGrTablas = New System.Windows.Forms.DataGridView()
        Me.TS_Tablas = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerListaTablas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Campos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_GrabarTablas = New System.Windows.Forms.ToolStripButton()
        Me.TabVistas = New System.Windows.Forms.TabPage()
        Me.DataGrVistas = New System.Windows.Forms.DataGridView()
        Me.TS_Vistas = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerListaVistas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_SQL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_GrabarVistas = New System.Windows.Forms.ToolStripButton()
        Me.TabCampos = New System.Windows.Forms.TabPage()
        Me.DataGrCampos = New System.Windows.Forms.DataGridView()
        Me.TS_Campos = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerListaCampos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CoTablas = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_GrabarCampos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_ImportarExportar = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImportarArchivoXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarDatosActualesAArchivoXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarDatosEstructuraMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargarEstructuraDeLaBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ComprobarEstructura = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSPB = New System.Windows.Forms.ToolStripProgressBar()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabC.SuspendLayout()
        Me.TabTablas.SuspendLayout()
        CType(Me.DataGrTablas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS_Tablas.SuspendLayout()
        Me.TabVistas.SuspendLayout()
        CType(Me.DataGrVistas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS_Vistas.SuspendLayout()
        Me.TabCampos.SuspendLayout()
        CType(Me.DataGrCampos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS_Campos.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabTablas)
        Me.TabC.Controls.Add(Me.TabVistas)
        Me.TabC.Controls.Add(Me.TabCampos)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(0, 25)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(792, 510)
        Me.TabC.TabIndex = 0
        '
        'TabTablas
        '
        Me.TabTablas.Controls.Add(Me.DataGrTablas)
        Me.TabTablas.Controls.Add(Me.TS_Tablas)
        Me.TabTablas.Location = New System.Drawing.Point(4, 22)
        Me.TabTablas.Name = "TabTablas"
        Me.TabTablas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTablas.Size = New System.Drawing.Size(784, 484)
        Me.TabTablas.TabIndex = 0
        Me.TabTablas.Text = "Tablas"
        Me.TabTablas.UseVisualStyleBackColor = True
        '
        'DataGrTablas
        '
        Me.DataGrTablas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrTablas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrTablas.Location = New System.Drawing.Point(3, 28)
        Me.DataGrTablas.Name = "DataGrTablas"
        Me.DataGrTablas.Size = New System.Drawing.Size(778, 453)
        Me.DataGrTablas.TabIndex = 2
        '
        'TS_Tablas
        '
        Me.TS_Tablas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerListaTablas, Me.ToolStripSeparator4, Me.TSB_Campos, Me.ToolStripSeparator8, Me.TSB_GrabarTablas})
        Me.TS_Tablas.Location = New System.Drawing.Point(3, 3)
        Me.TS_Tablas.Name = "TS_Tablas"
        Me.TS_Tablas.Size = New System.Drawing.Size(778, 25)
        Me.TS_Tablas.TabIndex = 3
        Me.TS_Tablas.Text = "ToolStrip2"
        '
        'TSB_RehacerListaTablas
        '
        Me.TSB_RehacerListaTablas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerListaTablas.Name = "TSB_RehacerListaTablas"
        Me.TSB_RehacerListaTablas.Size = New System.Drawing.Size(100, 22)
        Me.TSB_RehacerListaTablas.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Campos
        '
        Me.TSB_Campos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Campos.Name = "TSB_Campos"
        Me.TSB_Campos.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Campos.Text = "Campos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_GrabarTablas
        '
        Me.TSB_GrabarTablas.Enabled = False
        Me.TSB_GrabarTablas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GrabarTablas.Name = "TSB_GrabarTablas"
        Me.TSB_GrabarTablas.Size = New System.Drawing.Size(46, 22)
        Me.TSB_GrabarTablas.Text = "Grabar"
        '
        'TabVistas
        '
        Me.TabVistas.Controls.Add(Me.DataGrVistas)
        Me.TabVistas.Controls.Add(Me.TS_Vistas)
        Me.TabVistas.Location = New System.Drawing.Point(4, 22)
        Me.TabVistas.Name = "TabVistas"
        Me.TabVistas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVistas.Size = New System.Drawing.Size(784, 484)
        Me.TabVistas.TabIndex = 1
        Me.TabVistas.Text = "Vistas"
        Me.TabVistas.UseVisualStyleBackColor = True
        '
        'DataGrVistas
        '
        Me.DataGrVistas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrVistas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrVistas.Location = New System.Drawing.Point(3, 28)
        Me.DataGrVistas.Name = "DataGrVistas"
        Me.DataGrVistas.Size = New System.Drawing.Size(778, 453)
        Me.DataGrVistas.TabIndex = 4
        '
        'TS_Vistas
        '
        Me.TS_Vistas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerListaVistas, Me.ToolStripSeparator9, Me.TSB_SQL, Me.ToolStripSeparator5, Me.TSB_GrabarVistas})
        Me.TS_Vistas.Location = New System.Drawing.Point(3, 3)
        Me.TS_Vistas.Name = "TS_Vistas"
        Me.TS_Vistas.Size = New System.Drawing.Size(778, 25)
        Me.TS_Vistas.TabIndex = 5
        Me.TS_Vistas.Text = "ToolStrip3"
        '
        'TSB_RehacerListaVistas
        '
        Me.TSB_RehacerListaVistas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerListaVistas.Name = "TSB_RehacerListaVistas"
        Me.TSB_RehacerListaVistas.Size = New System.Drawing.Size(100, 22)
        Me.TSB_RehacerListaVistas.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_SQL
        '
        Me.TSB_SQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SQL.Name = "TSB_SQL"
        Me.TSB_SQL.Size = New System.Drawing.Size(94, 22)
        Me.TSB_SQL.Text = "Instrucción SQL"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_GrabarVistas
        '
        Me.TSB_GrabarVistas.Enabled = False
        Me.TSB_GrabarVistas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GrabarVistas.Name = "TSB_GrabarVistas"
        Me.TSB_GrabarVistas.Size = New System.Drawing.Size(46, 22)
        Me.TSB_GrabarVistas.Text = "Grabar"
        '
        'TabCampos
        '
        Me.TabCampos.Controls.Add(Me.DataGrCampos)
        Me.TabCampos.Controls.Add(Me.TS_Campos)
        Me.TabCampos.Location = New System.Drawing.Point(4, 22)
        Me.TabCampos.Name = "TabCampos"
        Me.TabCampos.Size = New System.Drawing.Size(784, 484)
        Me.TabCampos.TabIndex = 2
        Me.TabCampos.Text = "Campos"
        Me.TabCampos.UseVisualStyleBackColor = True
        '
        'DataGrCampos
        '
        Me.DataGrCampos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrCampos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrCampos.Location = New System.Drawing.Point(0, 25)
        Me.DataGrCampos.Name = "DataGrCampos"
        Me.DataGrCampos.Size = New System.Drawing.Size(784, 459)
        Me.DataGrCampos.TabIndex = 6
        '
        'TS_Campos
        '
        Me.TS_Campos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerListaCampos, Me.ToolStripSeparator7, Me.ToolStripLabel1, Me.CoTablas, Me.ToolStripSeparator6, Me.TSB_GrabarCampos})
        Me.TS_Campos.Location = New System.Drawing.Point(0, 0)
        Me.TS_Campos.Name = "TS_Campos"
        Me.TS_Campos.Size = New System.Drawing.Size(784, 25)
        Me.TS_Campos.TabIndex = 5
        Me.TS_Campos.Text = "ToolStrip2"
        '
        'TSB_RehacerListaCampos
        '
        Me.TSB_RehacerListaCampos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerListaCampos.Name = "TSB_RehacerListaCampos"
        Me.TSB_RehacerListaCampos.Size = New System.Drawing.Size(100, 22)
        Me.TSB_RehacerListaCampos.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel1.Text = "Tabla"
        '
        'CoTablas
        '
        Me.CoTablas.Name = "CoTablas"
        Me.CoTablas.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_GrabarCampos
        '
        Me.TSB_GrabarCampos.Enabled = False
        Me.TSB_GrabarCampos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GrabarCampos.Name = "TSB_GrabarCampos"
        Me.TSB_GrabarCampos.Size = New System.Drawing.Size(46, 22)
        Me.TSB_GrabarCampos.Text = "Grabar"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_ImportarExportar, Me.ToolStripSeparator3, Me.TSB_ComprobarEstructura})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(792, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_ImportarExportar
        '
        Me.TSB_ImportarExportar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarArchivoXMLToolStripMenuItem, Me.ToolStripSeparator1, Me.ExportarDatosActualesAArchivoXMLToolStripMenuItem, Me.ToolStripSeparator2, Me.BorrarDatosEstructuraMenu, Me.CargarEstructuraDeLaBaseDeDatosToolStripMenuItem})
        Me.TSB_ImportarExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImportarExportar.Name = "TSB_ImportarExportar"
        Me.TSB_ImportarExportar.Size = New System.Drawing.Size(117, 22)
        Me.TSB_ImportarExportar.Text = "Importar/Exportar"
        '
        'ImportarArchivoXMLToolStripMenuItem
        '
        Me.ImportarArchivoXMLToolStripMenuItem.Name = "ImportarArchivoXMLToolStripMenuItem"
        Me.ImportarArchivoXMLToolStripMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.ImportarArchivoXMLToolStripMenuItem.Text = "Importar diccionario de archivo XML"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(397, 6)
        '
        'ExportarDatosActualesAArchivoXMLToolStripMenuItem
        '
        Me.ExportarDatosActualesAArchivoXMLToolStripMenuItem.Name = "ExportarDatosActualesAArchivoXMLToolStripMenuItem"
        Me.ExportarDatosActualesAArchivoXMLToolStripMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.ExportarDatosActualesAArchivoXMLToolStripMenuItem.Text = "Exportar diccionario a archivo XML"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(397, 6)
        '
        'BorrarDatosEstructuraMenu
        '
        Me.BorrarDatosEstructuraMenu.Name = "BorrarDatosEstructuraMenu"
        Me.BorrarDatosEstructuraMenu.Size = New System.Drawing.Size(400, 22)
        Me.BorrarDatosEstructuraMenu.Text = "Borrar datos de diccionario"
        '
        'CargarEstructuraDeLaBaseDeDatosToolStripMenuItem
        '
        Me.CargarEstructuraDeLaBaseDeDatosToolStripMenuItem.Name = "CargarEstructuraDeLaBaseDeDatosToolStripMenuItem"
        Me.CargarEstructuraDeLaBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(400, 22)
        Me.CargarEstructuraDeLaBaseDeDatosToolStripMenuItem.Text = "Cargar diccionario con la estructura actual de la base de datos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ComprobarEstructura
        '
        Me.TSB_ComprobarEstructura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ComprobarEstructura.Name = "TSB_ComprobarEstructura"
        Me.TSB_ComprobarEstructura.Size = New System.Drawing.Size(260, 22)
        Me.TSB_ComprobarEstructura.Text = "Comprobar estructura actual con el diccionario"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSPB, Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 535)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSPB
        '
        Me.TSPB.Name = "TSPB"
        Me.TSPB.Size = New System.Drawing.Size(100, 16)
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 17)
        Me.LInfo.Text = ".."
        '
        'FDatosEstructura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 557)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FDatosEstructura"
        Me.Text = "Diccionario con la estructura prevista de la base de datos"
        Me.TabC.ResumeLayout(False)
        Me.TabTablas.ResumeLayout(False)
        Me.TabTablas.PerformLayout()
        CType(Me.DataGrTablas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS_Tablas.ResumeLayout(False)
        Me.TS_Tablas.PerformLayout()
        Me.TabVistas.ResumeLayout(False)
        Me.TabVistas.PerformLayout()
        CType(Me.DataGrVistas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS_Vistas.ResumeLayout(False)
        Me.TS_Vistas.PerformLayout()
        Me.TabCampos.ResumeLayout(False)
        Me.TabCampos.PerformLayout()
        CType(Me.DataGrCampos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS_Campos.ResumeLayout(False)
        Me.TS_Campos.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabTablas As System.Windows.Forms.TabPage
    Friend WithEvents TabVistas As System.Windows.Forms.TabPage
    Friend WithEvents TabCampos As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_ImportarExportar As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImportarArchivoXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarDatosActualesAArchivoXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargarEstructuraDeLaBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ComprobarEstructura As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Tablas As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerListaTablas As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGrTablas As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_GrabarTablas As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents DataGrVistas As System.Windows.Forms.DataGridView
    Friend WithEvents TS_Vistas As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerListaVistas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_GrabarVistas As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGrCampos As System.Windows.Forms.DataGridView
    Friend WithEvents TS_Campos As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerListaCampos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_GrabarCampos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoTablas As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BorrarDatosEstructuraMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Campos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_SQL As System.Windows.Forms.ToolStripButton
End Class
