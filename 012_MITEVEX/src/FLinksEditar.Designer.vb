<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLinksEditar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabC = New System.Windows.Forms.TabControl
        Me.TabLink = New System.Windows.Forms.TabPage
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.TLink = New System.Windows.Forms.TextBox
        Me.TOrden = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CoGrupo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TNombre = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabObservacion = New System.Windows.Forms.TabPage
        Me.TObservacion = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.LId = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton
        Me.TabC.SuspendLayout()
        Me.TabLink.SuspendLayout()
        Me.TabObservacion.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabLink)
        Me.TabC.Controls.Add(Me.TabObservacion)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(0, 25)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(508, 171)
        Me.TabC.TabIndex = 1
        '
        'TabLink
        '
        Me.TabLink.Controls.Add(Me.LinkLabel1)
        Me.TabLink.Controls.Add(Me.TLink)
        Me.TabLink.Controls.Add(Me.TOrden)
        Me.TabLink.Controls.Add(Me.Label3)
        Me.TabLink.Controls.Add(Me.CoGrupo)
        Me.TabLink.Controls.Add(Me.Label2)
        Me.TabLink.Controls.Add(Me.TNombre)
        Me.TabLink.Controls.Add(Me.Label1)
        Me.TabLink.Location = New System.Drawing.Point(4, 22)
        Me.TabLink.Name = "TabLink"
        Me.TabLink.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLink.Size = New System.Drawing.Size(500, 145)
        Me.TabLink.TabIndex = 0
        Me.TabLink.Text = "Link"
        Me.TabLink.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 79)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(27, 13)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "&Link"
        '
        'TLink
        '
        Me.TLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLink.Location = New System.Drawing.Point(88, 76)
        Me.TLink.Name = "TLink"
        Me.TLink.Size = New System.Drawing.Size(404, 20)
        Me.TLink.TabIndex = 7
        '
        'TOrden
        '
        Me.TOrden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOrden.Location = New System.Drawing.Point(438, 49)
        Me.TOrden.Name = "TOrden"
        Me.TOrden.Size = New System.Drawing.Size(54, 20)
        Me.TOrden.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(396, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "&Orden"
        '
        'CoGrupo
        '
        Me.CoGrupo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoGrupo.FormattingEnabled = True
        Me.CoGrupo.Location = New System.Drawing.Point(88, 49)
        Me.CoGrupo.Name = "CoGrupo"
        Me.CoGrupo.Size = New System.Drawing.Size(288, 21)
        Me.CoGrupo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Grupo"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(88, 23)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(404, 20)
        Me.TNombre.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Nombre"
        '
        'TabObservacion
        '
        Me.TabObservacion.Controls.Add(Me.TObservacion)
        Me.TabObservacion.Location = New System.Drawing.Point(4, 22)
        Me.TabObservacion.Name = "TabObservacion"
        Me.TabObservacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabObservacion.Size = New System.Drawing.Size(500, 145)
        Me.TabObservacion.TabIndex = 1
        Me.TabObservacion.Text = "Observaciones"
        Me.TabObservacion.UseVisualStyleBackColor = True
        '
        'TObservacion
        '
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.Location = New System.Drawing.Point(3, 3)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(494, 139)
        Me.TObservacion.TabIndex = 10
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LId, Me.ToolStripSeparator1, Me.TSB_Grabar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(508, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'LId
        '
        Me.LId.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(15, 22)
        Me.LId.Text = ".."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Grabar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'FLinksEditar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 196)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FLinksEditar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definición de Link"
        Me.TabC.ResumeLayout(False)
        Me.TabLink.ResumeLayout(False)
        Me.TabLink.PerformLayout()
        Me.TabObservacion.ResumeLayout(False)
        Me.TabObservacion.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabLink As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TLink As System.Windows.Forms.TextBox
    Friend WithEvents TOrden As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CoGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabObservacion As System.Windows.Forms.TabPage
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents LId As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
End Class
