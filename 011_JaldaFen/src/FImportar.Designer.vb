<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FImportar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LVSecc As System.Windows.Forms.ListView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_ImportarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ImportarSeleccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpcionesMenuItem As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarMaterialesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FImportar))
        Me.LVSecc = New System.Windows.Forms.ListView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.P1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.OpcionesMenuItem = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImportarMaterialesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ImportarTodas = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImportarSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LVSecc
        '
        Me.LVSecc.Dock = System.Windows.Forms.DockStyle.Left
        Me.LVSecc.FullRowSelect = True
        Me.LVSecc.GridLines = True
        Me.LVSecc.HideSelection = False
        Me.LVSecc.Location = New System.Drawing.Point(0, 25)
        Me.LVSecc.Name = "LVSecc"
        Me.LVSecc.Size = New System.Drawing.Size(404, 293)
        Me.LVSecc.TabIndex = 25
        Me.LVSecc.UseCompatibleStateImageBehavior = False
        Me.LVSecc.View = System.Windows.Forms.View.Details
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(404, 25)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 293)
        Me.Splitter1.TabIndex = 27
        Me.Splitter1.TabStop = False
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P1.Location = New System.Drawing.Point(407, 25)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(177, 293)
        Me.P1.TabIndex = 28
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpcionesMenuItem, Me.ToolStripSeparator2, Me.TSB_ImportarTodas, Me.TSB_ImportarSeleccion, Me.ToolStripSeparator1, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(584, 25)
        Me.ToolStrip1.TabIndex = 30
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'OpcionesMenuItem
        '
        Me.OpcionesMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpcionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarMaterialesMenuItem})
        Me.OpcionesMenuItem.Image = CType(resources.GetObject("OpcionesMenuItem.Image"), System.Drawing.Image)
        Me.OpcionesMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpcionesMenuItem.Name = "OpcionesMenuItem"
        Me.OpcionesMenuItem.Size = New System.Drawing.Size(67, 22)
        Me.OpcionesMenuItem.Text = "Opciones"
        '
        'ImportarMaterialesMenuItem
        '
        Me.ImportarMaterialesMenuItem.Checked = True
        Me.ImportarMaterialesMenuItem.CheckOnClick = True
        Me.ImportarMaterialesMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ImportarMaterialesMenuItem.Name = "ImportarMaterialesMenuItem"
        Me.ImportarMaterialesMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ImportarMaterialesMenuItem.Text = "Importar también los materiales"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ImportarTodas
        '
        Me.TSB_ImportarTodas.Image = CType(My.Resources.Entrar_16, System.Drawing.Image)
        Me.TSB_ImportarTodas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImportarTodas.Name = "TSB_ImportarTodas"
        Me.TSB_ImportarTodas.Size = New System.Drawing.Size(99, 22)
        Me.TSB_ImportarTodas.Text = "&Importar todas"
        '
        'TSB_ImportarSeleccion
        '
        Me.TSB_ImportarSeleccion.Image = CType(My.Resources.Entrar_16, System.Drawing.Image)
        Me.TSB_ImportarSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImportarSeleccion.Name = "TSB_ImportarSeleccion"
        Me.TSB_ImportarSeleccion.Size = New System.Drawing.Size(115, 22)
        Me.TSB_ImportarSeleccion.Text = "Importar &selección"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = CType(My.Resources.Cancelar, System.Drawing.Image)
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'FImportar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(584, 318)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.LVSecc)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FImportar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importar secciones"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
