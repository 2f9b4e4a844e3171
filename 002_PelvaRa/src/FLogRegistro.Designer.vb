<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLogRegistro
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.LElemento = New System.Windows.Forms.Label()
        Me.TElemento = New System.Windows.Forms.TextBox()
        Me.LId = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LAccion = New System.Windows.Forms.Label()
        Me.TAccion = New System.Windows.Forms.TextBox()
        Me.LUsuario = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.LMaquina = New System.Windows.Forms.Label()
        Me.TMaquina = New System.Windows.Forms.TextBox()
        Me.LObservacion = New System.Windows.Forms.Label()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(484, 25)
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'LFecha
        '
        Me.LFecha.AutoSize = True
        Me.LFecha.Location = New System.Drawing.Point(12, 39)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(60, 13)
        Me.LFecha.TabIndex = 0
        Me.LFecha.Text = "Fecha"
        '
        'TFecha
        '
        Me.TFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFecha.Location = New System.Drawing.Point(90, 36)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.ReadOnly = True
        Me.TFecha.Size = New System.Drawing.Size(380, 20)
        Me.TFecha.TabIndex = 1
        '
        'LElemento
        '
        Me.LElemento.AutoSize = True
        Me.LElemento.Location = New System.Drawing.Point(12, 65)
        Me.LElemento.Name = "LElemento"
        Me.LElemento.Size = New System.Drawing.Size(60, 13)
        Me.LElemento.TabIndex = 2
        Me.LElemento.Text = "Elemento"
        '
        'TElemento
        '
        Me.TElemento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TElemento.Location = New System.Drawing.Point(90, 62)
        Me.TElemento.Name = "TElemento"
        Me.TElemento.ReadOnly = True
        Me.TElemento.Size = New System.Drawing.Size(380, 20)
        Me.TElemento.TabIndex = 3
        '
        'LId
        '
        Me.LId.AutoSize = True
        Me.LId.Location = New System.Drawing.Point(12, 91)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(60, 13)
        Me.LId.TabIndex = 4
        Me.LId.Text = "Id"
        '
        'TId
        '
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.Location = New System.Drawing.Point(90, 88)
        Me.TId.Name = "TId"
        Me.TId.ReadOnly = True
        Me.TId.Size = New System.Drawing.Size(380, 20)
        Me.TId.TabIndex = 5
        '
        'LAccion
        '
        Me.LAccion.AutoSize = True
        Me.LAccion.Location = New System.Drawing.Point(12, 117)
        Me.LAccion.Name = "LAccion"
        Me.LAccion.Size = New System.Drawing.Size(60, 13)
        Me.LAccion.TabIndex = 6
        Me.LAccion.Text = "Acción"
        '
        'TAccion
        '
        Me.TAccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAccion.Location = New System.Drawing.Point(90, 114)
        Me.TAccion.Name = "TAccion"
        Me.TAccion.ReadOnly = True
        Me.TAccion.Size = New System.Drawing.Size(380, 20)
        Me.TAccion.TabIndex = 7
        '
        'LUsuario
        '
        Me.LUsuario.AutoSize = True
        Me.LUsuario.Location = New System.Drawing.Point(12, 143)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(60, 13)
        Me.LUsuario.TabIndex = 8
        Me.LUsuario.Text = "Usuario"
        '
        'TUsuario
        '
        Me.TUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUsuario.Location = New System.Drawing.Point(90, 140)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.ReadOnly = True
        Me.TUsuario.Size = New System.Drawing.Size(380, 20)
        Me.TUsuario.TabIndex = 9
        '
        'LMaquina
        '
        Me.LMaquina.AutoSize = True
        Me.LMaquina.Location = New System.Drawing.Point(12, 169)
        Me.LMaquina.Name = "LMaquina"
        Me.LMaquina.Size = New System.Drawing.Size(60, 13)
        Me.LMaquina.TabIndex = 10
        Me.LMaquina.Text = "Máquina"
        '
        'TMaquina
        '
        Me.TMaquina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMaquina.Location = New System.Drawing.Point(90, 166)
        Me.TMaquina.Name = "TMaquina"
        Me.TMaquina.ReadOnly = True
        Me.TMaquina.Size = New System.Drawing.Size(380, 20)
        Me.TMaquina.TabIndex = 11
        '
        'LObservacion
        '
        Me.LObservacion.AutoSize = True
        Me.LObservacion.Location = New System.Drawing.Point(12, 195)
        Me.LObservacion.Name = "LObservacion"
        Me.LObservacion.Size = New System.Drawing.Size(67, 13)
        Me.LObservacion.TabIndex = 12
        Me.LObservacion.Text = "Observación"
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(90, 192)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.ReadOnly = True
        Me.TObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TObservacion.Size = New System.Drawing.Size(380, 120)
        Me.TObservacion.TabIndex = 13
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(12, 318)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(458, 18)
        Me.LInfo.TabIndex = 14
        '
        'FLogRegistro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 342)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.TObservacion)
        Me.Controls.Add(Me.LObservacion)
        Me.Controls.Add(Me.LFecha)
        Me.Controls.Add(Me.TFecha)
        Me.Controls.Add(Me.LElemento)
        Me.Controls.Add(Me.TElemento)
        Me.Controls.Add(Me.LId)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.LAccion)
        Me.Controls.Add(Me.TAccion)
        Me.Controls.Add(Me.LUsuario)
        Me.Controls.Add(Me.TUsuario)
        Me.Controls.Add(Me.LMaquina)
        Me.Controls.Add(Me.TMaquina)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FLogRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LFecha As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents LElemento As System.Windows.Forms.Label
    Friend WithEvents TElemento As System.Windows.Forms.TextBox
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents LAccion As System.Windows.Forms.Label
    Friend WithEvents TAccion As System.Windows.Forms.TextBox
    Friend WithEvents LUsuario As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents LMaquina As System.Windows.Forms.Label
    Friend WithEvents TMaquina As System.Windows.Forms.TextBox
    Friend WithEvents LObservacion As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
