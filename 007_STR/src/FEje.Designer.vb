<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEje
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEje))
        Me.FrCoord = New System.Windows.Forms.GroupBox()
        Me.TW2 = New System.Windows.Forms.TextBox()
        Me.TV2 = New System.Windows.Forms.TextBox()
        Me.TW1 = New System.Windows.Forms.TextBox()
        Me.TV1 = New System.Windows.Forms.TextBox()
        Me.LW2 = New System.Windows.Forms.Label()
        Me.LV2 = New System.Windows.Forms.Label()
        Me.LW1 = New System.Windows.Forms.Label()
        Me.LV1 = New System.Windows.Forms.Label()
        Me.FrEspacio = New System.Windows.Forms.GroupBox()
        Me.THmax = New System.Windows.Forms.TextBox()
        Me.THmin = New System.Windows.Forms.TextBox()
        Me.LH2 = New System.Windows.Forms.Label()
        Me.LH1 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ChTodo = New System.Windows.Forms.CheckBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.FrPlano = New System.Windows.Forms.GroupBox()
        Me._OPlano_2 = New System.Windows.Forms.RadioButton()
        Me._OPlano_1 = New System.Windows.Forms.RadioButton()
        Me._OPlano_0 = New System.Windows.Forms.RadioButton()
        Me.L_L = New System.Windows.Forms.Label()
        Me.FrCoord.SuspendLayout()
        Me.FrEspacio.SuspendLayout()
        Me.FrPlano.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrCoord
        '
        Me.FrCoord.BackColor = System.Drawing.SystemColors.Control
        Me.FrCoord.Controls.Add(Me.TW2)
        Me.FrCoord.Controls.Add(Me.TV2)
        Me.FrCoord.Controls.Add(Me.TW1)
        Me.FrCoord.Controls.Add(Me.TV1)
        Me.FrCoord.Controls.Add(Me.LW2)
        Me.FrCoord.Controls.Add(Me.LV2)
        Me.FrCoord.Controls.Add(Me.LW1)
        Me.FrCoord.Controls.Add(Me.LV1)
        Me.FrCoord.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCoord.Location = New System.Drawing.Point(49, 204)
        Me.FrCoord.Name = "FrCoord"
        Me.FrCoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCoord.Size = New System.Drawing.Size(229, 77)
        Me.FrCoord.TabIndex = 5
        Me.FrCoord.TabStop = False
        Me.FrCoord.Text = "Coordenadas de los extremos del eje:"
        '
        'TW2
        '
        Me.TW2.AcceptsReturn = True
        Me.TW2.BackColor = System.Drawing.SystemColors.Window
        Me.TW2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TW2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TW2.Location = New System.Drawing.Point(148, 49)
        Me.TW2.MaxLength = 0
        Me.TW2.Name = "TW2"
        Me.TW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TW2.Size = New System.Drawing.Size(61, 20)
        Me.TW2.TabIndex = 7
        '
        'TV2
        '
        Me.TV2.AcceptsReturn = True
        Me.TV2.BackColor = System.Drawing.SystemColors.Window
        Me.TV2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TV2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TV2.Location = New System.Drawing.Point(148, 28)
        Me.TV2.MaxLength = 0
        Me.TV2.Name = "TV2"
        Me.TV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TV2.Size = New System.Drawing.Size(61, 20)
        Me.TV2.TabIndex = 5
        '
        'TW1
        '
        Me.TW1.AcceptsReturn = True
        Me.TW1.BackColor = System.Drawing.SystemColors.Window
        Me.TW1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TW1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TW1.Location = New System.Drawing.Point(40, 49)
        Me.TW1.MaxLength = 0
        Me.TW1.Name = "TW1"
        Me.TW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TW1.Size = New System.Drawing.Size(61, 20)
        Me.TW1.TabIndex = 3
        '
        'TV1
        '
        Me.TV1.AcceptsReturn = True
        Me.TV1.BackColor = System.Drawing.SystemColors.Window
        Me.TV1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TV1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TV1.Location = New System.Drawing.Point(40, 28)
        Me.TV1.MaxLength = 0
        Me.TV1.Name = "TV1"
        Me.TV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TV1.Size = New System.Drawing.Size(61, 20)
        Me.TV1.TabIndex = 1
        '
        'LW2
        '
        Me.LW2.AutoSize = True
        Me.LW2.BackColor = System.Drawing.SystemColors.Control
        Me.LW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LW2.Location = New System.Drawing.Point(122, 53)
        Me.LW2.Name = "LW2"
        Me.LW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LW2.Size = New System.Drawing.Size(24, 13)
        Me.LW2.TabIndex = 6
        Me.LW2.Text = "W2"
        '
        'LV2
        '
        Me.LV2.AutoSize = True
        Me.LV2.BackColor = System.Drawing.SystemColors.Control
        Me.LV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LV2.Location = New System.Drawing.Point(122, 32)
        Me.LV2.Name = "LV2"
        Me.LV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LV2.Size = New System.Drawing.Size(20, 13)
        Me.LV2.TabIndex = 4
        Me.LV2.Text = "V2"
        '
        'LW1
        '
        Me.LW1.AutoSize = True
        Me.LW1.BackColor = System.Drawing.SystemColors.Control
        Me.LW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LW1.Location = New System.Drawing.Point(15, 53)
        Me.LW1.Name = "LW1"
        Me.LW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LW1.Size = New System.Drawing.Size(24, 13)
        Me.LW1.TabIndex = 2
        Me.LW1.Text = "W1"
        '
        'LV1
        '
        Me.LV1.AutoSize = True
        Me.LV1.BackColor = System.Drawing.SystemColors.Control
        Me.LV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LV1.Location = New System.Drawing.Point(15, 32)
        Me.LV1.Name = "LV1"
        Me.LV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LV1.Size = New System.Drawing.Size(20, 13)
        Me.LV1.TabIndex = 0
        Me.LV1.Text = "V1"
        '
        'FrEspacio
        '
        Me.FrEspacio.BackColor = System.Drawing.SystemColors.Control
        Me.FrEspacio.Controls.Add(Me.THmax)
        Me.FrEspacio.Controls.Add(Me.THmin)
        Me.FrEspacio.Controls.Add(Me.LH2)
        Me.FrEspacio.Controls.Add(Me.LH1)
        Me.FrEspacio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrEspacio.Location = New System.Drawing.Point(49, 124)
        Me.FrEspacio.Name = "FrEspacio"
        Me.FrEspacio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrEspacio.Size = New System.Drawing.Size(229, 73)
        Me.FrEspacio.TabIndex = 4
        Me.FrEspacio.TabStop = False
        Me.FrEspacio.Text = "Posicionar eje en cualquier plano entre:"
        Me.FrEspacio.Visible = False
        '
        'THmax
        '
        Me.THmax.AcceptsReturn = True
        Me.THmax.BackColor = System.Drawing.SystemColors.Window
        Me.THmax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.THmax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.THmax.Location = New System.Drawing.Point(96, 45)
        Me.THmax.MaxLength = 0
        Me.THmax.Name = "THmax"
        Me.THmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.THmax.Size = New System.Drawing.Size(81, 20)
        Me.THmax.TabIndex = 3
        '
        'THmin
        '
        Me.THmin.AcceptsReturn = True
        Me.THmin.BackColor = System.Drawing.SystemColors.Window
        Me.THmin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.THmin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.THmin.Location = New System.Drawing.Point(96, 24)
        Me.THmin.MaxLength = 0
        Me.THmin.Name = "THmin"
        Me.THmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.THmin.Size = New System.Drawing.Size(81, 20)
        Me.THmin.TabIndex = 1
        '
        'LH2
        '
        Me.LH2.AutoSize = True
        Me.LH2.BackColor = System.Drawing.SystemColors.Control
        Me.LH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LH2.Location = New System.Drawing.Point(28, 48)
        Me.LH2.Name = "LH2"
        Me.LH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LH2.Size = New System.Drawing.Size(53, 13)
        Me.LH2.TabIndex = 2
        Me.LH2.Text = "H máxima"
        '
        'LH1
        '
        Me.LH1.AutoSize = True
        Me.LH1.BackColor = System.Drawing.SystemColors.Control
        Me.LH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LH1.Location = New System.Drawing.Point(28, 28)
        Me.LH1.Name = "LH1"
        Me.LH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LH1.Size = New System.Drawing.Size(52, 13)
        Me.LH1.TabIndex = 0
        Me.LH1.Text = "H mínima"
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(193, 296)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 7
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(67, 296)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(98, 33)
        Me.BAceptar.TabIndex = 6
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ChTodo
        '
        Me.ChTodo.AutoSize = True
        Me.ChTodo.BackColor = System.Drawing.SystemColors.Control
        Me.ChTodo.Checked = True
        Me.ChTodo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChTodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTodo.Location = New System.Drawing.Point(12, 101)
        Me.ChTodo.Name = "ChTodo"
        Me.ChTodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTodo.Size = New System.Drawing.Size(308, 17)
        Me.ChTodo.TabIndex = 3
        Me.ChTodo.Text = "Posicionar eje en cualquier plano paralelo al plano escogido"
        Me.ChTodo.UseVisualStyleBackColor = False
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(101, 14)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(173, 20)
        Me.TNombre.TabIndex = 1
        '
        'FrPlano
        '
        Me.FrPlano.BackColor = System.Drawing.SystemColors.Control
        Me.FrPlano.Controls.Add(Me._OPlano_2)
        Me.FrPlano.Controls.Add(Me._OPlano_1)
        Me.FrPlano.Controls.Add(Me._OPlano_0)
        Me.FrPlano.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrPlano.Location = New System.Drawing.Point(49, 48)
        Me.FrPlano.Name = "FrPlano"
        Me.FrPlano.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPlano.Size = New System.Drawing.Size(229, 45)
        Me.FrPlano.TabIndex = 2
        Me.FrPlano.TabStop = False
        Me.FrPlano.Text = "Plano"
        '
        '_OPlano_2
        '
        Me._OPlano_2.AutoSize = True
        Me._OPlano_2.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_2.Location = New System.Drawing.Point(174, 20)
        Me._OPlano_2.Name = "_OPlano_2"
        Me._OPlano_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_2.Size = New System.Drawing.Size(39, 17)
        Me._OPlano_2.TabIndex = 2
        Me._OPlano_2.TabStop = True
        Me._OPlano_2.Text = "YZ"
        Me._OPlano_2.UseVisualStyleBackColor = False
        '
        '_OPlano_1
        '
        Me._OPlano_1.AutoSize = True
        Me._OPlano_1.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_1.Location = New System.Drawing.Point(100, 20)
        Me._OPlano_1.Name = "_OPlano_1"
        Me._OPlano_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_1.Size = New System.Drawing.Size(39, 17)
        Me._OPlano_1.TabIndex = 1
        Me._OPlano_1.TabStop = True
        Me._OPlano_1.Text = "XZ"
        Me._OPlano_1.UseVisualStyleBackColor = False
        '
        '_OPlano_0
        '
        Me._OPlano_0.AutoSize = True
        Me._OPlano_0.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_0.Location = New System.Drawing.Point(20, 20)
        Me._OPlano_0.Name = "_OPlano_0"
        Me._OPlano_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_0.Size = New System.Drawing.Size(39, 17)
        Me._OPlano_0.TabIndex = 0
        Me._OPlano_0.TabStop = True
        Me._OPlano_0.Text = "XY"
        Me._OPlano_0.UseVisualStyleBackColor = False
        '
        'L_L
        '
        Me.L_L.BackColor = System.Drawing.SystemColors.Control
        Me.L_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L.Location = New System.Drawing.Point(45, 16)
        Me.L_L.Name = "L_L"
        Me.L_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L.Size = New System.Drawing.Size(57, 17)
        Me.L_L.TabIndex = 0
        Me.L_L.Text = "Nombre"
        '
        'FEje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(337, 345)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrCoord)
        Me.Controls.Add(Me.FrEspacio)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.ChTodo)
        Me.Controls.Add(Me.TNombre)
        Me.Controls.Add(Me.FrPlano)
        Me.Controls.Add(Me.L_L)
        Me.KeyPreview = True
        Me.Name = "FEje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definición de EJE"
        Me.FrCoord.ResumeLayout(False)
        Me.FrCoord.PerformLayout()
        Me.FrEspacio.ResumeLayout(False)
        Me.FrEspacio.PerformLayout()
        Me.FrPlano.ResumeLayout(False)
        Me.FrPlano.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrCoord As GroupBox
    Public WithEvents TW2 As TextBox
    Public WithEvents TV2 As TextBox
    Public WithEvents TW1 As TextBox
    Public WithEvents TV1 As TextBox
    Public WithEvents LW2 As Label
    Public WithEvents LV2 As Label
    Public WithEvents LW1 As Label
    Public WithEvents LV1 As Label
    Public WithEvents FrEspacio As GroupBox
    Public WithEvents THmax As TextBox
    Public WithEvents THmin As TextBox
    Public WithEvents LH2 As Label
    Public WithEvents LH1 As Label
    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Public WithEvents ChTodo As CheckBox
    Public WithEvents TNombre As TextBox
    Public WithEvents FrPlano As GroupBox
    Public WithEvents _OPlano_2 As RadioButton
    Public WithEvents _OPlano_1 As RadioButton
    Public WithEvents _OPlano_0 As RadioButton
    Public WithEvents L_L As Label
End Class
