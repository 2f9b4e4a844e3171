<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCargaMovil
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
        Me.TEjesSep = New System.Windows.Forms.TextBox()
        Me.TNCargas = New System.Windows.Forms.TextBox()
        Me.t_env = New System.Windows.Forms.TextBox()
        Me.t_est_ini = New System.Windows.Forms.TextBox()
        Me.f_ff = New System.Windows.Forms.GroupBox()
        Me.t_y = New System.Windows.Forms.TextBox()
        Me.LUdL = New System.Windows.Forms.Label()
        Me._l_l_6 = New System.Windows.Forms.Label()
        Me.t_nom_envol = New System.Windows.Forms.TextBox()
        Me.t_nom_est = New System.Windows.Forms.TextBox()
        Me.t_peso = New System.Windows.Forms.TextBox()
        Me.B_Cancelar = New System.Windows.Forms.Button()
        Me.B_Ok = New System.Windows.Forms.Button()
        Me._l_l_10 = New System.Windows.Forms.Label()
        Me._l_l_9 = New System.Windows.Forms.Label()
        Me.LEjesSep = New System.Windows.Forms.Label()
        Me._l_l_5 = New System.Windows.Forms.Label()
        Me._l_l_8 = New System.Windows.Forms.Label()
        Me._l_l_7 = New System.Windows.Forms.Label()
        Me._l_l_4 = New System.Windows.Forms.Label()
        Me._l_l_3 = New System.Windows.Forms.Label()
        Me._l_l_2 = New System.Windows.Forms.Label()
        Me._l_l_1 = New System.Windows.Forms.Label()
        Me._l_l_0 = New System.Windows.Forms.Label()
        Me.p_ud = New System.Windows.Forms.Label()
        Me.f_ff.SuspendLayout()
        Me.SuspendLayout()
        '
        'TEjesSep
        '
        Me.TEjesSep.AcceptsReturn = True
        Me.TEjesSep.BackColor = System.Drawing.Color.White
        Me.TEjesSep.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjesSep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjesSep.Location = New System.Drawing.Point(212, 255)
        Me.TEjesSep.MaxLength = 0
        Me.TEjesSep.Name = "TEjesSep"
        Me.TEjesSep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjesSep.Size = New System.Drawing.Size(49, 20)
        Me.TEjesSep.TabIndex = 33
        Me.TEjesSep.Visible = False
        '
        'TNCargas
        '
        Me.TNCargas.AcceptsReturn = True
        Me.TNCargas.BackColor = System.Drawing.Color.White
        Me.TNCargas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNCargas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNCargas.Location = New System.Drawing.Point(212, 231)
        Me.TNCargas.MaxLength = 0
        Me.TNCargas.Name = "TNCargas"
        Me.TNCargas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNCargas.Size = New System.Drawing.Size(49, 20)
        Me.TNCargas.TabIndex = 31
        Me.TNCargas.Text = "1"
        '
        't_env
        '
        Me.t_env.AcceptsReturn = True
        Me.t_env.BackColor = System.Drawing.Color.White
        Me.t_env.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_env.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_env.Location = New System.Drawing.Point(212, 327)
        Me.t_env.MaxLength = 0
        Me.t_env.Name = "t_env"
        Me.t_env.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_env.Size = New System.Drawing.Size(117, 20)
        Me.t_env.TabIndex = 37
        '
        't_est_ini
        '
        Me.t_est_ini.AcceptsReturn = True
        Me.t_est_ini.BackColor = System.Drawing.Color.White
        Me.t_est_ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_est_ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_est_ini.Location = New System.Drawing.Point(212, 303)
        Me.t_est_ini.MaxLength = 0
        Me.t_est_ini.Name = "t_est_ini"
        Me.t_est_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_est_ini.Size = New System.Drawing.Size(117, 20)
        Me.t_est_ini.TabIndex = 35
        '
        'f_ff
        '
        Me.f_ff.BackColor = System.Drawing.SystemColors.Control
        Me.f_ff.Controls.Add(Me.t_y)
        Me.f_ff.Controls.Add(Me.LUdL)
        Me.f_ff.Controls.Add(Me._l_l_6)
        Me.f_ff.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_ff.Location = New System.Drawing.Point(12, 67)
        Me.f_ff.Name = "f_ff"
        Me.f_ff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_ff.Size = New System.Drawing.Size(297, 45)
        Me.f_ff.TabIndex = 25
        Me.f_ff.TabStop = False
        Me.f_ff.Text = "Definición del número de posiciones de la carga"
        '
        't_y
        '
        Me.t_y.AcceptsReturn = True
        Me.t_y.BackColor = System.Drawing.Color.White
        Me.t_y.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_y.Location = New System.Drawing.Point(136, 20)
        Me.t_y.MaxLength = 0
        Me.t_y.Name = "t_y"
        Me.t_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_y.Size = New System.Drawing.Size(61, 20)
        Me.t_y.TabIndex = 2
        Me.t_y.Text = "1"
        '
        'LUdL
        '
        Me.LUdL.AutoSize = True
        Me.LUdL.BackColor = System.Drawing.SystemColors.Control
        Me.LUdL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUdL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUdL.Location = New System.Drawing.Point(203, 23)
        Me.LUdL.Name = "LUdL"
        Me.LUdL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUdL.Size = New System.Drawing.Size(42, 13)
        Me.LUdL.TabIndex = 3
        Me.LUdL.Text = "ud long"
        '
        '_l_l_6
        '
        Me._l_l_6.AutoSize = True
        Me._l_l_6.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_6.Location = New System.Drawing.Point(6, 23)
        Me._l_l_6.Name = "_l_l_6"
        Me._l_l_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_6.Size = New System.Drawing.Size(114, 13)
        Me._l_l_6.TabIndex = 1
        Me._l_l_6.Text = "Salto de la carga móvil"
        '
        't_nom_envol
        '
        Me.t_nom_envol.AcceptsReturn = True
        Me.t_nom_envol.BackColor = System.Drawing.Color.White
        Me.t_nom_envol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nom_envol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nom_envol.Location = New System.Drawing.Point(212, 375)
        Me.t_nom_envol.MaxLength = 0
        Me.t_nom_envol.Name = "t_nom_envol"
        Me.t_nom_envol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nom_envol.Size = New System.Drawing.Size(117, 20)
        Me.t_nom_envol.TabIndex = 41
        Me.t_nom_envol.Text = "CargaMóvil"
        '
        't_nom_est
        '
        Me.t_nom_est.AcceptsReturn = True
        Me.t_nom_est.BackColor = System.Drawing.Color.White
        Me.t_nom_est.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_nom_est.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_nom_est.Location = New System.Drawing.Point(212, 351)
        Me.t_nom_est.MaxLength = 0
        Me.t_nom_est.Name = "t_nom_est"
        Me.t_nom_est.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_nom_est.Size = New System.Drawing.Size(117, 20)
        Me.t_nom_est.TabIndex = 39
        Me.t_nom_est.Text = "PosicionCargaMóvil"
        '
        't_peso
        '
        Me.t_peso.AcceptsReturn = True
        Me.t_peso.BackColor = System.Drawing.Color.White
        Me.t_peso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_peso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_peso.Location = New System.Drawing.Point(212, 207)
        Me.t_peso.MaxLength = 0
        Me.t_peso.Name = "t_peso"
        Me.t_peso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_peso.Size = New System.Drawing.Size(49, 20)
        Me.t_peso.TabIndex = 29
        '
        'B_Cancelar
        '
        Me.B_Cancelar.BackColor = System.Drawing.SystemColors.Control
        Me.B_Cancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_Cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_Cancelar.Location = New System.Drawing.Point(316, 59)
        Me.B_Cancelar.Name = "B_Cancelar"
        Me.B_Cancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_Cancelar.Size = New System.Drawing.Size(65, 29)
        Me.B_Cancelar.TabIndex = 43
        Me.B_Cancelar.Tag = "&Cancel"
        Me.B_Cancelar.Text = "&Cancelar"
        Me.B_Cancelar.UseVisualStyleBackColor = False
        '
        'B_Ok
        '
        Me.B_Ok.BackColor = System.Drawing.SystemColors.Control
        Me.B_Ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_Ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_Ok.Location = New System.Drawing.Point(316, 19)
        Me.B_Ok.Name = "B_Ok"
        Me.B_Ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_Ok.Size = New System.Drawing.Size(65, 33)
        Me.B_Ok.TabIndex = 42
        Me.B_Ok.Tag = "&Ok"
        Me.B_Ok.Text = "&Aceptar"
        Me.B_Ok.UseVisualStyleBackColor = False
        '
        '_l_l_10
        '
        Me._l_l_10.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._l_l_10.Location = New System.Drawing.Point(12, 39)
        Me._l_l_10.Name = "_l_l_10"
        Me._l_l_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_10.Size = New System.Drawing.Size(293, 17)
        Me._l_l_10.TabIndex = 46
        Me._l_l_10.Tag = "Start in case number"
        Me._l_l_10.Text = "Se generará una ENVOLVENTE de los estados generados"
        '
        '_l_l_9
        '
        Me._l_l_9.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._l_l_9.Location = New System.Drawing.Point(12, 19)
        Me._l_l_9.Name = "_l_l_9"
        Me._l_l_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_9.Size = New System.Drawing.Size(293, 17)
        Me._l_l_9.TabIndex = 45
        Me._l_l_9.Tag = "Start in case number"
        Me._l_l_9.Text = "Se generará un ESTADO de carga por cada POSICION "
        '
        'LEjesSep
        '
        Me.LEjesSep.BackColor = System.Drawing.SystemColors.Control
        Me.LEjesSep.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEjesSep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEjesSep.Location = New System.Drawing.Point(12, 255)
        Me.LEjesSep.Name = "LEjesSep"
        Me.LEjesSep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEjesSep.Size = New System.Drawing.Size(197, 21)
        Me.LEjesSep.TabIndex = 32
        Me.LEjesSep.Tag = "Mobile load value"
        Me.LEjesSep.Text = "Separación entre ejes "
        Me.LEjesSep.Visible = False
        '
        '_l_l_5
        '
        Me._l_l_5.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_5.Location = New System.Drawing.Point(12, 231)
        Me._l_l_5.Name = "_l_l_5"
        Me._l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_5.Size = New System.Drawing.Size(197, 21)
        Me._l_l_5.TabIndex = 30
        Me._l_l_5.Tag = "Mobile load value"
        Me._l_l_5.Text = "Número de ejes de la carga móvil"
        '
        '_l_l_8
        '
        Me._l_l_8.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._l_l_8.Location = New System.Drawing.Point(12, 159)
        Me._l_l_8.Name = "_l_l_8"
        Me._l_l_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_8.Size = New System.Drawing.Size(293, 33)
        Me._l_l_8.TabIndex = 27
        Me._l_l_8.Tag = "Start in case number"
        Me._l_l_8.Text = "Las barras se recorrerán por orden numérico, por lo que es importante RENUMERAR b" &
    "arras antes de generar las cargas."
        '
        '_l_l_7
        '
        Me._l_l_7.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._l_l_7.Location = New System.Drawing.Point(12, 135)
        Me._l_l_7.Name = "_l_l_7"
        Me._l_l_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_7.Size = New System.Drawing.Size(293, 17)
        Me._l_l_7.TabIndex = 26
        Me._l_l_7.Tag = "Start in case number"
        Me._l_l_7.Text = "La carga móvil recorrerá las barras SELECCIONADAS."
        '
        '_l_l_4
        '
        Me._l_l_4.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_4.Location = New System.Drawing.Point(12, 327)
        Me._l_l_4.Name = "_l_l_4"
        Me._l_l_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_4.Size = New System.Drawing.Size(197, 21)
        Me._l_l_4.TabIndex = 36
        Me._l_l_4.Tag = "Include in envelope number"
        Me._l_l_4.Text = "Incluir en envolvente número:"
        '
        '_l_l_3
        '
        Me._l_l_3.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_3.Location = New System.Drawing.Point(12, 303)
        Me._l_l_3.Name = "_l_l_3"
        Me._l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_3.Size = New System.Drawing.Size(197, 21)
        Me._l_l_3.TabIndex = 34
        Me._l_l_3.Tag = "Start in case number"
        Me._l_l_3.Text = "Comenzar en estado número:"
        '
        '_l_l_2
        '
        Me._l_l_2.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_2.Location = New System.Drawing.Point(12, 375)
        Me._l_l_2.Name = "_l_l_2"
        Me._l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_2.Size = New System.Drawing.Size(197, 21)
        Me._l_l_2.TabIndex = 40
        Me._l_l_2.Tag = "New envelope name"
        Me._l_l_2.Text = "Nombre de la envolvente de los estados"
        '
        '_l_l_1
        '
        Me._l_l_1.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_1.Location = New System.Drawing.Point(12, 351)
        Me._l_l_1.Name = "_l_l_1"
        Me._l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_1.Size = New System.Drawing.Size(197, 21)
        Me._l_l_1.TabIndex = 38
        Me._l_l_1.Tag = "New cases name"
        Me._l_l_1.Text = "Nombre de los estados generados"
        '
        '_l_l_0
        '
        Me._l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me._l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_l_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_l_0.Location = New System.Drawing.Point(12, 207)
        Me._l_l_0.Name = "_l_l_0"
        Me._l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_l_0.Size = New System.Drawing.Size(197, 21)
        Me._l_l_0.TabIndex = 28
        Me._l_l_0.Tag = "Mobile load value"
        Me._l_l_0.Text = "Valor de la carga móvil"
        '
        'p_ud
        '
        Me.p_ud.BackColor = System.Drawing.SystemColors.Control
        Me.p_ud.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_ud.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_ud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_ud.Location = New System.Drawing.Point(264, 207)
        Me.p_ud.Name = "p_ud"
        Me.p_ud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_ud.Size = New System.Drawing.Size(45, 21)
        Me.p_ud.TabIndex = 44
        '
        'FCargaMovil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 408)
        Me.Controls.Add(Me.TEjesSep)
        Me.Controls.Add(Me.TNCargas)
        Me.Controls.Add(Me.t_env)
        Me.Controls.Add(Me.t_est_ini)
        Me.Controls.Add(Me.f_ff)
        Me.Controls.Add(Me.t_nom_envol)
        Me.Controls.Add(Me.t_nom_est)
        Me.Controls.Add(Me.t_peso)
        Me.Controls.Add(Me.B_Cancelar)
        Me.Controls.Add(Me.B_Ok)
        Me.Controls.Add(Me._l_l_10)
        Me.Controls.Add(Me._l_l_9)
        Me.Controls.Add(Me.LEjesSep)
        Me.Controls.Add(Me._l_l_5)
        Me.Controls.Add(Me._l_l_8)
        Me.Controls.Add(Me._l_l_7)
        Me.Controls.Add(Me._l_l_4)
        Me.Controls.Add(Me._l_l_3)
        Me.Controls.Add(Me._l_l_2)
        Me.Controls.Add(Me._l_l_1)
        Me.Controls.Add(Me._l_l_0)
        Me.Controls.Add(Me.p_ud)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCargaMovil"
        Me.Text = "Generador de cargas móviles"
        Me.f_ff.ResumeLayout(False)
        Me.f_ff.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TEjesSep As System.Windows.Forms.TextBox
    Public WithEvents TNCargas As System.Windows.Forms.TextBox
    Public WithEvents t_env As System.Windows.Forms.TextBox
    Public WithEvents t_est_ini As System.Windows.Forms.TextBox
    Public WithEvents f_ff As System.Windows.Forms.GroupBox
    Public WithEvents t_y As System.Windows.Forms.TextBox
    Public WithEvents LUdL As System.Windows.Forms.Label
    Public WithEvents _l_l_6 As System.Windows.Forms.Label
    Public WithEvents t_nom_envol As System.Windows.Forms.TextBox
    Public WithEvents t_nom_est As System.Windows.Forms.TextBox
    Public WithEvents t_peso As System.Windows.Forms.TextBox
    Public WithEvents B_Cancelar As System.Windows.Forms.Button
    Public WithEvents B_Ok As System.Windows.Forms.Button
    Public WithEvents _l_l_10 As System.Windows.Forms.Label
    Public WithEvents _l_l_9 As System.Windows.Forms.Label
    Public WithEvents LEjesSep As System.Windows.Forms.Label
    Public WithEvents _l_l_5 As System.Windows.Forms.Label
    Public WithEvents _l_l_8 As System.Windows.Forms.Label
    Public WithEvents _l_l_7 As System.Windows.Forms.Label
    Public WithEvents _l_l_4 As System.Windows.Forms.Label
    Public WithEvents _l_l_3 As System.Windows.Forms.Label
    Public WithEvents _l_l_2 As System.Windows.Forms.Label
    Public WithEvents _l_l_1 As System.Windows.Forms.Label
    Public WithEvents _l_l_0 As System.Windows.Forms.Label
    Public WithEvents p_ud As System.Windows.Forms.Label
End Class
