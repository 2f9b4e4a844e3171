<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLinksGrupos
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Subir = New System.Windows.Forms.ToolStripButton
        Me.TSB_Bajar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.LV = New System.Windows.Forms.ListView
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Copiar, Me.ToolStripSeparator2, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator1, Me.TSB_Subir, Me.TSB_Bajar, Me.ToolStripSeparator12, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(492, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Lista
        '
        Me.TSB_Lista.Image = Global.MITEVEX.My.Resources.Resources.RehacerLista_16
        Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_Lista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = Global.MITEVEX.My.Resources.Resources.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = Global.MITEVEX.My.Resources.Resources.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = Global.MITEVEX.My.Resources.Resources.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = Global.MITEVEX.My.Resources.Resources.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Subir
        '
        Me.TSB_Subir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Subir.Image = Global.MITEVEX.My.Resources.Resources.GoUp_16
        Me.TSB_Subir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Subir.Name = "TSB_Subir"
        Me.TSB_Subir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Subir.Text = "Subir"
        '
        'TSB_Bajar
        '
        Me.TSB_Bajar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Bajar.Image = Global.MITEVEX.My.Resources.Resources.GoDown_16
        Me.TSB_Bajar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Bajar.Name = "TSB_Bajar"
        Me.TSB_Bajar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Bajar.Text = "Bajar"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = Global.MITEVEX.My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PanelTop
        '
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 25)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(492, 13)
        Me.PanelTop.TabIndex = 3
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 38)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(492, 306)
        Me.LV.TabIndex = 4
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'FLinksGrupos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 344)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FLinksGrupos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grupos de links"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Subir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Bajar As System.Windows.Forms.ToolStripButton
End Class
