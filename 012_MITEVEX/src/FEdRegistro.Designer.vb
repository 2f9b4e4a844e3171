<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEdRegistro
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEdRegistro))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BRelaciones = New System.Windows.Forms.Button()
        Me.BGrabarCerrar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LAyuda = New System.Windows.Forms.Label()
        Me.BValor = New System.Windows.Forms.Button()
        Me.LClave = New System.Windows.Forms.Label()
        Me.TValor = New System.Windows.Forms.TextBox()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColCampo = New System.Windows.Forms.ColumnHeader()
        Me.ColValor = New System.Windows.Forms.ColumnHeader()
        Me.ColDescripcion = New System.Windows.Forms.ColumnHeader()
        Me.BSql = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BSqlActualizacion = New System.Windows.Forms.Button()
        Me.LCampo = New System.Windows.Forms.Label()
        Me.LL = New System.Windows.Forms.Label()
        Me.ChConfirmar = New System.Windows.Forms.CheckBox()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
        Me.LDescripcion = New System.Windows.Forms.Label()
        Me.PanelTop.SuspendLayout()
        Me.SuspendLayout()
        Me.PanelTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelTop.Controls.Add(Me.BRelaciones)
        Me.PanelTop.Controls.Add(Me.BGrabarCerrar)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.LAyuda)
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(540, 28)
        Me.PanelTop.TabIndex = 0
        Me.BRelaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRelaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BRelaciones.Image = CType(resources.GetObject("BRelaciones.Image"), System.Drawing.Image)
        Me.BRelaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRelaciones.Location = New System.Drawing.Point(274, 5)
        Me.BRelaciones.Name = "BRelaciones"
        Me.BRelaciones.Size = New System.Drawing.Size(28, 23)
        Me.BRelaciones.TabIndex = 6
        Me.BRelaciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BRelaciones, "Definición de relaciones")
        Me.BRelaciones.Visible = False
        Me.BGrabarCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabarCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrabarCerrar.Image = CType(resources.GetObject("BGrabarCerrar.Image"), System.Drawing.Image)
        Me.BGrabarCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGrabarCerrar.Location = New System.Drawing.Point(322, 4)
        Me.BGrabarCerrar.Name = "BGrabarCerrar"
        Me.BGrabarCerrar.Size = New System.Drawing.Size(130, 23)
        Me.BGrabarCerrar.TabIndex = 3
        Me.BGrabarCerrar.Text = "(F3) &Grabar y cerrar"
        Me.BGrabarCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BGrabarCerrar.Visible = False
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(460, 4)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 23)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LAyuda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAyuda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAyuda.Location = New System.Drawing.Point(8, 4)
        Me.LAyuda.Name = "LAyuda"
        Me.LAyuda.Size = New System.Drawing.Size(260, 23)
        Me.LAyuda.TabIndex = 5
        Me.BValor.BackColor = System.Drawing.SystemColors.Control
        Me.BValor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BValor.Location = New System.Drawing.Point(374, 112)
        Me.BValor.Name = "BValor"
        Me.BValor.Size = New System.Drawing.Size(33, 21)
        Me.BValor.TabIndex = 1
        Me.BValor.Text = "..."
        Me.BValor.UseVisualStyleBackColor = False
        Me.BValor.Visible = False
        Me.LClave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LClave.Image = CType(resources.GetObject("LClave.Image"), System.Drawing.Image)
        Me.LClave.Location = New System.Drawing.Point(140, 112)
        Me.LClave.Name = "LClave"
        Me.LClave.Size = New System.Drawing.Size(20, 24)
        Me.LClave.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.LClave, "Nombre de campo")
        Me.LClave.Visible = False
        Me.TValor.AcceptsReturn = True
        Me.TValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TValor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TValor.ForeColor = System.Drawing.Color.DarkBlue
        Me.TValor.HideSelection = False
        Me.TValor.Location = New System.Drawing.Point(160, 112)
        Me.TValor.Name = "TValor"
        Me.TValor.Size = New System.Drawing.Size(212, 21)
        Me.TValor.TabIndex = 0
        Me.TValor.Visible = False
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.AutoArrange = False
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCampo, Me.ColValor, Me.ColDescripcion})
        Me.LV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(8, 36)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(524, 340)
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        Me.ColCampo.Text = "Campo"
        Me.ColCampo.Width = 151
        Me.ColValor.Text = "Valor"
        Me.ColValor.Width = 150
        Me.ColDescripcion.Text = "Descripción"
        Me.ColDescripcion.Width = 200
        Me.BSql.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BSql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSql.Location = New System.Drawing.Point(8, 380)
        Me.BSql.Name = "BSql"
        Me.BSql.Size = New System.Drawing.Size(40, 23)
        Me.BSql.TabIndex = 9
        Me.BSql.TabStop = False
        Me.BSql.Text = "SQL"
        Me.ToolTip1.SetToolTip(Me.BSql, "SQL del registro visualizado")
        Me.BSql.Visible = False
        Me.BSqlActualizacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BSqlActualizacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSqlActualizacion.Location = New System.Drawing.Point(52, 380)
        Me.BSqlActualizacion.Name = "BSqlActualizacion"
        Me.BSqlActualizacion.Size = New System.Drawing.Size(108, 23)
        Me.BSqlActualizacion.TabIndex = 10
        Me.BSqlActualizacion.TabStop = False
        Me.BSqlActualizacion.Text = "SQL actualización"
        Me.ToolTip1.SetToolTip(Me.BSqlActualizacion, "SQL que generará los cambios")
        Me.BSqlActualizacion.Visible = False
        Me.LCampo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LCampo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCampo.Location = New System.Drawing.Point(164, 380)
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(166, 23)
        Me.LCampo.TabIndex = 3
        Me.LL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LL.Location = New System.Drawing.Point(8, 384)
        Me.LL.Name = "LL"
        Me.LL.Size = New System.Drawing.Size(144, 16)
        Me.LL.TabIndex = 11
        Me.ChConfirmar.BackColor = System.Drawing.SystemColors.Window
        Me.ChConfirmar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChConfirmar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChConfirmar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChConfirmar.Location = New System.Drawing.Point(164, 144)
        Me.ChConfirmar.Name = "ChConfirmar"
        Me.ChConfirmar.Size = New System.Drawing.Size(68, 18)
        Me.ChConfirmar.TabIndex = 12
        Me.ChConfirmar.Text = "No"
        Me.ChConfirmar.UseVisualStyleBackColor = False
        Me.ChConfirmar.Visible = False
        Me.VS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VS1.Location = New System.Drawing.Point(513, 36)
        Me.VS1.Maximum = 35
        Me.VS1.Name = "VS1"
        Me.VS1.Size = New System.Drawing.Size(18, 336)
        Me.VS1.TabIndex = 13
        Me.LDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDescripcion.Location = New System.Drawing.Point(336, 380)
        Me.LDescripcion.Name = "LDescripcion"
        Me.LDescripcion.Size = New System.Drawing.Size(195, 23)
        Me.LDescripcion.TabIndex = 14
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BCerrar
        Me.ClientSize = New System.Drawing.Size(540, 406)
        Me.Controls.Add(Me.LDescripcion)
        Me.Controls.Add(Me.BValor)
        Me.Controls.Add(Me.VS1)
        Me.Controls.Add(Me.ChConfirmar)
        Me.Controls.Add(Me.BSqlActualizacion)
        Me.Controls.Add(Me.LClave)
        Me.Controls.Add(Me.LCampo)
        Me.Controls.Add(Me.BSql)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TValor)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LL)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FEdRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelTop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColCampo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColValor As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDescripcion As System.Windows.Forms.ColumnHeader
    Friend WithEvents BSql As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TValor As System.Windows.Forms.TextBox
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents BValor As System.Windows.Forms.Button
    Friend WithEvents LCampo As System.Windows.Forms.Label
    Friend WithEvents LClave As System.Windows.Forms.Label
    Friend WithEvents LAyuda As System.Windows.Forms.Label
    Friend WithEvents BGrabarCerrar As System.Windows.Forms.Button
    Friend WithEvents BSqlActualizacion As System.Windows.Forms.Button
    Friend WithEvents BRelaciones As System.Windows.Forms.Button
    Friend WithEvents LL As System.Windows.Forms.Label
    Friend WithEvents ChConfirmar As System.Windows.Forms.CheckBox
    Friend WithEvents LDescripcion As System.Windows.Forms.Label
    Friend WithEvents VS1 As System.Windows.Forms.VScrollBar
End Class
