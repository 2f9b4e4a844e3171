<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FExportarResultados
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
        Me.components = New System.ComponentModel.Container()
        Me.FrArchivo = New System.Windows.Forms.GroupBox()
        Me.BArchivo = New System.Windows.Forms.Button()
        Me.TArchivo = New System.Windows.Forms.TextBox()
        Me.FrRes = New System.Windows.Forms.GroupBox()
        Me.ChReacciones = New System.Windows.Forms.CheckBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrHipo = New System.Windows.Forms.GroupBox()
        Me._ChTodos_3 = New System.Windows.Forms.CheckBox()
        Me._TNumeroHipo_3 = New System.Windows.Forms.TextBox()
        Me._ChTodos_2 = New System.Windows.Forms.CheckBox()
        Me._TNumeroHipo_2 = New System.Windows.Forms.TextBox()
        Me._ChTodos_1 = New System.Windows.Forms.CheckBox()
        Me._TNumeroHipo_1 = New System.Windows.Forms.TextBox()
        Me._ChTodos_0 = New System.Windows.Forms.CheckBox()
        Me._TNumeroHipo_0 = New System.Windows.Forms.TextBox()
        Me._ChHipo_3 = New System.Windows.Forms.CheckBox()
        Me._ChHipo_2 = New System.Windows.Forms.CheckBox()
        Me._ChHipo_1 = New System.Windows.Forms.CheckBox()
        Me._ChHipo_0 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrArchivo.SuspendLayout()
        Me.FrRes.SuspendLayout()
        Me.FrHipo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrArchivo
        '
        Me.FrArchivo.BackColor = System.Drawing.SystemColors.Control
        Me.FrArchivo.Controls.Add(Me.BArchivo)
        Me.FrArchivo.Controls.Add(Me.TArchivo)
        Me.FrArchivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrArchivo.Location = New System.Drawing.Point(12, 181)
        Me.FrArchivo.Name = "FrArchivo"
        Me.FrArchivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrArchivo.Size = New System.Drawing.Size(297, 49)
        Me.FrArchivo.TabIndex = 22
        Me.FrArchivo.TabStop = False
        Me.FrArchivo.Text = "Archivo destino"
        '
        'BArchivo
        '
        Me.BArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BArchivo.BackColor = System.Drawing.SystemColors.Control
        Me.BArchivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArchivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArchivo.Location = New System.Drawing.Point(258, 20)
        Me.BArchivo.Name = "BArchivo"
        Me.BArchivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArchivo.Size = New System.Drawing.Size(33, 21)
        Me.BArchivo.TabIndex = 19
        Me.BArchivo.Text = "..."
        Me.BArchivo.UseVisualStyleBackColor = False
        '
        'TArchivo
        '
        Me.TArchivo.AcceptsReturn = True
        Me.TArchivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArchivo.BackColor = System.Drawing.SystemColors.Window
        Me.TArchivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArchivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArchivo.Location = New System.Drawing.Point(8, 20)
        Me.TArchivo.MaxLength = 0
        Me.TArchivo.Name = "TArchivo"
        Me.TArchivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArchivo.Size = New System.Drawing.Size(249, 20)
        Me.TArchivo.TabIndex = 18
        '
        'FrRes
        '
        Me.FrRes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrRes.BackColor = System.Drawing.SystemColors.Control
        Me.FrRes.Controls.Add(Me.ChReacciones)
        Me.FrRes.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrRes.Location = New System.Drawing.Point(12, 126)
        Me.FrRes.Name = "FrRes"
        Me.FrRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrRes.Size = New System.Drawing.Size(297, 49)
        Me.FrRes.TabIndex = 21
        Me.FrRes.TabStop = False
        Me.FrRes.Text = "Resultados a exportar"
        '
        'ChReacciones
        '
        Me.ChReacciones.AutoSize = True
        Me.ChReacciones.BackColor = System.Drawing.SystemColors.Control
        Me.ChReacciones.Checked = True
        Me.ChReacciones.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChReacciones.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChReacciones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChReacciones.Location = New System.Drawing.Point(30, 22)
        Me.ChReacciones.Name = "ChReacciones"
        Me.ChReacciones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChReacciones.Size = New System.Drawing.Size(249, 17)
        Me.ChReacciones.TabIndex = 16
        Me.ChReacciones.Text = "Reacciones bajo barras marcadas como pilares"
        Me.ChReacciones.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(178, 238)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 20
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(75, 238)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 33)
        Me.BAceptar.TabIndex = 19
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrHipo
        '
        Me.FrHipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrHipo.BackColor = System.Drawing.SystemColors.Control
        Me.FrHipo.Controls.Add(Me._ChTodos_3)
        Me.FrHipo.Controls.Add(Me._TNumeroHipo_3)
        Me.FrHipo.Controls.Add(Me._ChTodos_2)
        Me.FrHipo.Controls.Add(Me._TNumeroHipo_2)
        Me.FrHipo.Controls.Add(Me._ChTodos_1)
        Me.FrHipo.Controls.Add(Me._TNumeroHipo_1)
        Me.FrHipo.Controls.Add(Me._ChTodos_0)
        Me.FrHipo.Controls.Add(Me._TNumeroHipo_0)
        Me.FrHipo.Controls.Add(Me._ChHipo_3)
        Me.FrHipo.Controls.Add(Me._ChHipo_2)
        Me.FrHipo.Controls.Add(Me._ChHipo_1)
        Me.FrHipo.Controls.Add(Me._ChHipo_0)
        Me.FrHipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrHipo.Location = New System.Drawing.Point(12, 12)
        Me.FrHipo.Name = "FrHipo"
        Me.FrHipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrHipo.Size = New System.Drawing.Size(297, 108)
        Me.FrHipo.TabIndex = 18
        Me.FrHipo.TabStop = False
        Me.FrHipo.Text = "Hipótesis a exportar"
        '
        '_ChTodos_3
        '
        Me._ChTodos_3.AutoSize = True
        Me._ChTodos_3.BackColor = System.Drawing.SystemColors.Control
        Me._ChTodos_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChTodos_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChTodos_3.Location = New System.Drawing.Point(234, 83)
        Me._ChTodos_3.Name = "_ChTodos_3"
        Me._ChTodos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChTodos_3.Size = New System.Drawing.Size(56, 17)
        Me._ChTodos_3.TabIndex = 12
        Me._ChTodos_3.Text = "Todos"
        Me._ChTodos_3.UseVisualStyleBackColor = False
        Me._ChTodos_3.Visible = False
        '
        '_TNumeroHipo_3
        '
        Me._TNumeroHipo_3.AcceptsReturn = True
        Me._TNumeroHipo_3.BackColor = System.Drawing.SystemColors.Window
        Me._TNumeroHipo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TNumeroHipo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TNumeroHipo_3.Location = New System.Drawing.Point(142, 81)
        Me._TNumeroHipo_3.MaxLength = 0
        Me._TNumeroHipo_3.Name = "_TNumeroHipo_3"
        Me._TNumeroHipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TNumeroHipo_3.Size = New System.Drawing.Size(89, 20)
        Me._TNumeroHipo_3.TabIndex = 11
        Me._TNumeroHipo_3.Visible = False
        '
        '_ChTodos_2
        '
        Me._ChTodos_2.AutoSize = True
        Me._ChTodos_2.BackColor = System.Drawing.SystemColors.Control
        Me._ChTodos_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChTodos_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChTodos_2.Location = New System.Drawing.Point(234, 62)
        Me._ChTodos_2.Name = "_ChTodos_2"
        Me._ChTodos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChTodos_2.Size = New System.Drawing.Size(56, 17)
        Me._ChTodos_2.TabIndex = 10
        Me._ChTodos_2.Text = "Todos"
        Me._ChTodos_2.UseVisualStyleBackColor = False
        Me._ChTodos_2.Visible = False
        '
        '_TNumeroHipo_2
        '
        Me._TNumeroHipo_2.AcceptsReturn = True
        Me._TNumeroHipo_2.BackColor = System.Drawing.SystemColors.Window
        Me._TNumeroHipo_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TNumeroHipo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TNumeroHipo_2.Location = New System.Drawing.Point(142, 60)
        Me._TNumeroHipo_2.MaxLength = 0
        Me._TNumeroHipo_2.Name = "_TNumeroHipo_2"
        Me._TNumeroHipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TNumeroHipo_2.Size = New System.Drawing.Size(89, 20)
        Me._TNumeroHipo_2.TabIndex = 9
        Me._TNumeroHipo_2.Visible = False
        '
        '_ChTodos_1
        '
        Me._ChTodos_1.AutoSize = True
        Me._ChTodos_1.BackColor = System.Drawing.SystemColors.Control
        Me._ChTodos_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChTodos_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChTodos_1.Location = New System.Drawing.Point(234, 41)
        Me._ChTodos_1.Name = "_ChTodos_1"
        Me._ChTodos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChTodos_1.Size = New System.Drawing.Size(56, 17)
        Me._ChTodos_1.TabIndex = 8
        Me._ChTodos_1.Text = "Todos"
        Me._ChTodos_1.UseVisualStyleBackColor = False
        Me._ChTodos_1.Visible = False
        '
        '_TNumeroHipo_1
        '
        Me._TNumeroHipo_1.AcceptsReturn = True
        Me._TNumeroHipo_1.BackColor = System.Drawing.SystemColors.Window
        Me._TNumeroHipo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TNumeroHipo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TNumeroHipo_1.Location = New System.Drawing.Point(142, 39)
        Me._TNumeroHipo_1.MaxLength = 0
        Me._TNumeroHipo_1.Name = "_TNumeroHipo_1"
        Me._TNumeroHipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TNumeroHipo_1.Size = New System.Drawing.Size(89, 20)
        Me._TNumeroHipo_1.TabIndex = 7
        Me._TNumeroHipo_1.Visible = False
        '
        '_ChTodos_0
        '
        Me._ChTodos_0.AutoSize = True
        Me._ChTodos_0.BackColor = System.Drawing.SystemColors.Control
        Me._ChTodos_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChTodos_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChTodos_0.Location = New System.Drawing.Point(234, 20)
        Me._ChTodos_0.Name = "_ChTodos_0"
        Me._ChTodos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChTodos_0.Size = New System.Drawing.Size(56, 17)
        Me._ChTodos_0.TabIndex = 6
        Me._ChTodos_0.Text = "Todos"
        Me._ChTodos_0.UseVisualStyleBackColor = False
        Me._ChTodos_0.Visible = False
        '
        '_TNumeroHipo_0
        '
        Me._TNumeroHipo_0.AcceptsReturn = True
        Me._TNumeroHipo_0.BackColor = System.Drawing.SystemColors.Window
        Me._TNumeroHipo_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TNumeroHipo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TNumeroHipo_0.Location = New System.Drawing.Point(142, 18)
        Me._TNumeroHipo_0.MaxLength = 0
        Me._TNumeroHipo_0.Name = "_TNumeroHipo_0"
        Me._TNumeroHipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TNumeroHipo_0.Size = New System.Drawing.Size(89, 20)
        Me._TNumeroHipo_0.TabIndex = 5
        Me._TNumeroHipo_0.Visible = False
        '
        '_ChHipo_3
        '
        Me._ChHipo_3.AutoSize = True
        Me._ChHipo_3.BackColor = System.Drawing.SystemColors.Control
        Me._ChHipo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChHipo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChHipo_3.Location = New System.Drawing.Point(10, 83)
        Me._ChHipo_3.Name = "_ChHipo_3"
        Me._ChHipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChHipo_3.Size = New System.Drawing.Size(136, 17)
        Me._ChHipo_3.TabIndex = 4
        Me._ChHipo_3.Tag = "Comb. envelops"
        Me._ChHipo_3.Text = "Envolv. combinaciones"
        Me._ChHipo_3.UseVisualStyleBackColor = False
        '
        '_ChHipo_2
        '
        Me._ChHipo_2.AutoSize = True
        Me._ChHipo_2.BackColor = System.Drawing.SystemColors.Control
        Me._ChHipo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChHipo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChHipo_2.Location = New System.Drawing.Point(10, 62)
        Me._ChHipo_2.Name = "_ChHipo_2"
        Me._ChHipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChHipo_2.Size = New System.Drawing.Size(98, 17)
        Me._ChHipo_2.TabIndex = 3
        Me._ChHipo_2.Tag = "Combinations"
        Me._ChHipo_2.Text = "Combinaciones"
        Me._ChHipo_2.UseVisualStyleBackColor = False
        '
        '_ChHipo_1
        '
        Me._ChHipo_1.AutoSize = True
        Me._ChHipo_1.BackColor = System.Drawing.SystemColors.Control
        Me._ChHipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChHipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChHipo_1.Location = New System.Drawing.Point(10, 41)
        Me._ChHipo_1.Name = "_ChHipo_1"
        Me._ChHipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChHipo_1.Size = New System.Drawing.Size(102, 17)
        Me._ChHipo_1.TabIndex = 2
        Me._ChHipo_1.Tag = "Cases env."
        Me._ChHipo_1.Text = "Envolv. estados"
        Me._ChHipo_1.UseVisualStyleBackColor = False
        '
        '_ChHipo_0
        '
        Me._ChHipo_0.AutoSize = True
        Me._ChHipo_0.BackColor = System.Drawing.SystemColors.Control
        Me._ChHipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChHipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChHipo_0.Location = New System.Drawing.Point(10, 20)
        Me._ChHipo_0.Name = "_ChHipo_0"
        Me._ChHipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChHipo_0.Size = New System.Drawing.Size(64, 17)
        Me._ChHipo_0.TabIndex = 1
        Me._ChHipo_0.Tag = "Cases"
        Me._ChHipo_0.Text = "Estados"
        Me._ChHipo_0.UseVisualStyleBackColor = False
        '
        'FExportarResultados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 281)
        Me.Controls.Add(Me.FrArchivo)
        Me.Controls.Add(Me.FrRes)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrHipo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FExportarResultados"
        Me.Text = "Exportar resultados a archivo de texto"
        Me.FrArchivo.ResumeLayout(False)
        Me.FrArchivo.PerformLayout()
        Me.FrRes.ResumeLayout(False)
        Me.FrRes.PerformLayout()
        Me.FrHipo.ResumeLayout(False)
        Me.FrHipo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrArchivo As System.Windows.Forms.GroupBox
    Public WithEvents BArchivo As System.Windows.Forms.Button
    Public WithEvents TArchivo As System.Windows.Forms.TextBox
    Public WithEvents FrRes As System.Windows.Forms.GroupBox
    Public WithEvents ChReacciones As System.Windows.Forms.CheckBox
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents FrHipo As System.Windows.Forms.GroupBox
    Public WithEvents _ChTodos_3 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_3 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_2 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_2 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_1 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_1 As System.Windows.Forms.TextBox
    Public WithEvents _ChTodos_0 As System.Windows.Forms.CheckBox
    Public WithEvents _TNumeroHipo_0 As System.Windows.Forms.TextBox
    Public WithEvents _ChHipo_3 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_2 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_1 As System.Windows.Forms.CheckBox
    Public WithEvents _ChHipo_0 As System.Windows.Forms.CheckBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
