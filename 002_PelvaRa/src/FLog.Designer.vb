<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLog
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
        Me.GrFiltros = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CoAccion = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TId = New System.Windows.Forms.TextBox
        Me.CoElemento = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TMaquina = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TUsuario = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GrFecha = New System.Windows.Forms.GroupBox
        Me.BFechaHasta = New System.Windows.Forms.Button
        Me.TFechaHasta = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BFechaDesde = New System.Windows.Forms.Button
        Me.TFechaDesde = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Configuracion = New System.Windows.Forms.ToolStripButton
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton
        Me.StrGr = New TelreVia.StrGrid
        Me.GrFiltros.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFecha.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrFiltros
        '
        Me.GrFiltros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrFiltros.Controls.Add(Me.GroupBox2)
        Me.GrFiltros.Controls.Add(Me.GroupBox1)
        Me.GrFiltros.Controls.Add(Me.GrFecha)
        Me.GrFiltros.Location = New System.Drawing.Point(7, 28)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(664, 114)
        Me.GrFiltros.TabIndex = 0
        Me.GrFiltros.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CoAccion)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TId)
        Me.GroupBox2.Controls.Add(Me.CoElemento)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(370, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(235, 98)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Elemento"
        '
        'CoAccion
        '
        Me.CoAccion.FormattingEnabled = True
        Me.CoAccion.Location = New System.Drawing.Point(63, 71)
        Me.CoAccion.Name = "CoAccion"
        Me.CoAccion.Size = New System.Drawing.Size(164, 21)
        Me.CoAccion.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Acción"
        '
        'TId
        '
        Me.TId.Location = New System.Drawing.Point(63, 47)
        Me.TId.Name = "TId"
        Me.TId.Size = New System.Drawing.Size(164, 20)
        Me.TId.TabIndex = 5
        '
        'CoElemento
        '
        Me.CoElemento.FormattingEnabled = True
        Me.CoElemento.Location = New System.Drawing.Point(63, 22)
        Me.CoElemento.Name = "CoElemento"
        Me.CoElemento.Size = New System.Drawing.Size(164, 21)
        Me.CoElemento.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Id"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Elemento"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TMaquina)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TUsuario)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(188, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 98)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Usuario"
        '
        'TMaquina
        '
        Me.TMaquina.Location = New System.Drawing.Point(55, 47)
        Me.TMaquina.Name = "TMaquina"
        Me.TMaquina.Size = New System.Drawing.Size(115, 20)
        Me.TMaquina.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Máquina"
        '
        'TUsuario
        '
        Me.TUsuario.Location = New System.Drawing.Point(55, 23)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(115, 20)
        Me.TUsuario.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Usuario"
        '
        'GrFecha
        '
        Me.GrFecha.Controls.Add(Me.BFechaHasta)
        Me.GrFecha.Controls.Add(Me.TFechaHasta)
        Me.GrFecha.Controls.Add(Me.Label2)
        Me.GrFecha.Controls.Add(Me.BFechaDesde)
        Me.GrFecha.Controls.Add(Me.TFechaDesde)
        Me.GrFecha.Controls.Add(Me.Label1)
        Me.GrFecha.Location = New System.Drawing.Point(6, 10)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(176, 98)
        Me.GrFecha.TabIndex = 0
        Me.GrFecha.TabStop = False
        Me.GrFecha.Text = "Fecha"
        '
        'BFechaHasta
        '
        Me.BFechaHasta.Location = New System.Drawing.Point(136, 47)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.Size = New System.Drawing.Size(33, 20)
        Me.BFechaHasta.TabIndex = 5
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = True
        '
        'TFechaHasta
        '
        Me.TFechaHasta.Location = New System.Drawing.Point(50, 47)
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.Size = New System.Drawing.Size(85, 20)
        Me.TFechaHasta.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Hasta"
        '
        'BFechaDesde
        '
        Me.BFechaDesde.Location = New System.Drawing.Point(136, 23)
        Me.BFechaDesde.Name = "BFechaDesde"
        Me.BFechaDesde.Size = New System.Drawing.Size(33, 20)
        Me.BFechaDesde.TabIndex = 2
        Me.BFechaDesde.Text = "..."
        Me.BFechaDesde.UseVisualStyleBackColor = True
        '
        'TFechaDesde
        '
        Me.TFechaDesde.Location = New System.Drawing.Point(50, 23)
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.Size = New System.Drawing.Size(85, 20)
        Me.TFechaDesde.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Desde"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator1, Me.TSB_Editar, Me.ToolStripSeparator2, Me.TSB_Configuracion, Me.TSB_Borrar, Me.ToolStripSeparator12, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(679, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Lista
        '
        Me.TSB_Lista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_Lista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(86, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Resources.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Resources.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Configuracion
        '
        Me.TSB_Configuracion.Image = My.Resources.Resources.Reparar_16
        Me.TSB_Configuracion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Configuracion.Name = "TSB_Configuracion"
        Me.TSB_Configuracion.Size = New System.Drawing.Size(103, 22)
        Me.TSB_Configuracion.Text = "Configuración"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(123, 22)
        Me.TSB_Borrar.Text = "Borrar log antiguo"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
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
        Me.StrGr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGr.Location = New System.Drawing.Point(7, 148)
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(664, 284)
        Me.StrGr.TabIndex = 2
        '
        'FLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 444)
        Me.Controls.Add(Me.StrGr)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrFiltros)
        Me.KeyPreview = True
        Me.Name = "FLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log"
        Me.GrFiltros.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFecha.ResumeLayout(False)
        Me.GrFecha.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Configuracion As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StrGr As TelreVia.StrGrid
    Friend WithEvents GrFecha As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaHasta As System.Windows.Forms.Button
    Friend WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BFechaDesde As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TMaquina As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoAccion As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents CoElemento As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
End Class
