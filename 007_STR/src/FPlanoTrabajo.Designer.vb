<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPlanoTrabajo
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
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrDib = New System.Windows.Forms.GroupBox()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me._ChPlano_2 = New System.Windows.Forms.CheckBox()
        Me._FrPlano_2 = New System.Windows.Forms.Panel()
        Me._TMaxima_2 = New System.Windows.Forms.TextBox()
        Me._TMinima_2 = New System.Windows.Forms.TextBox()
        Me._LMaxima_2 = New System.Windows.Forms.Label()
        Me._LMinima_2 = New System.Windows.Forms.Label()
        Me._ChPlano_1 = New System.Windows.Forms.CheckBox()
        Me._FrPlano_1 = New System.Windows.Forms.Panel()
        Me._TMinima_1 = New System.Windows.Forms.TextBox()
        Me._TMaxima_1 = New System.Windows.Forms.TextBox()
        Me._LMinima_1 = New System.Windows.Forms.Label()
        Me._LMaxima_1 = New System.Windows.Forms.Label()
        Me._FrPlano_0 = New System.Windows.Forms.Panel()
        Me._TMaxima_0 = New System.Windows.Forms.TextBox()
        Me._TMinima_0 = New System.Windows.Forms.TextBox()
        Me._LMaxima_0 = New System.Windows.Forms.Label()
        Me._LMinima_0 = New System.Windows.Forms.Label()
        Me._ChPlano_0 = New System.Windows.Forms.CheckBox()
        Me.CoPlanos = New System.Windows.Forms.ComboBox()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChW = New System.Windows.Forms.CheckBox()
        Me.FPlano = New System.Windows.Forms.GroupBox()
        Me._OPlano_0 = New System.Windows.Forms.RadioButton()
        Me._OPlano_1 = New System.Windows.Forms.RadioButton()
        Me._OPlano_2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FrDib.SuspendLayout()
        Me._FrPlano_2.SuspendLayout()
        Me._FrPlano_1.SuspendLayout()
        Me._FrPlano_0.SuspendLayout()
        Me.FPlano.SuspendLayout()
        Me.SuspendLayout()
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(132, 330)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 29)
        Me.BAceptar.TabIndex = 36
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrDib
        '
        Me.FrDib.BackColor = System.Drawing.SystemColors.Control
        Me.FrDib.Controls.Add(Me.BBorrar)
        Me.FrDib.Controls.Add(Me._ChPlano_2)
        Me.FrDib.Controls.Add(Me._FrPlano_2)
        Me.FrDib.Controls.Add(Me._ChPlano_1)
        Me.FrDib.Controls.Add(Me._FrPlano_1)
        Me.FrDib.Controls.Add(Me._FrPlano_0)
        Me.FrDib.Controls.Add(Me._ChPlano_0)
        Me.FrDib.Controls.Add(Me.CoPlanos)
        Me.FrDib.Controls.Add(Me.BGrabar)
        Me.FrDib.Controls.Add(Me.Label1)
        Me.FrDib.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrDib.Location = New System.Drawing.Point(12, 148)
        Me.FrDib.Name = "FrDib"
        Me.FrDib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDib.Size = New System.Drawing.Size(305, 169)
        Me.FrDib.TabIndex = 35
        Me.FrDib.TabStop = False
        Me.FrDib.Text = "Visualizar sólo nudos y barras entre los planos:"
        Me.FrDib.Visible = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Location = New System.Drawing.Point(236, 120)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(65, 21)
        Me.BBorrar.TabIndex = 35
        Me.BBorrar.TabStop = False
        Me.BBorrar.Text = "Borrar"
        Me.BBorrar.UseVisualStyleBackColor = False
        Me.BBorrar.Visible = False
        '
        '_ChPlano_2
        '
        Me._ChPlano_2.AutoSize = True
        Me._ChPlano_2.BackColor = System.Drawing.SystemColors.Control
        Me._ChPlano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChPlano_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChPlano_2.Location = New System.Drawing.Point(4, 92)
        Me._ChPlano_2.Name = "_ChPlano_2"
        Me._ChPlano_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChPlano_2.Size = New System.Drawing.Size(40, 17)
        Me._ChPlano_2.TabIndex = 21
        Me._ChPlano_2.Text = "XY"
        Me._ChPlano_2.UseVisualStyleBackColor = False
        '
        '_FrPlano_2
        '
        Me._FrPlano_2.BackColor = System.Drawing.SystemColors.Control
        Me._FrPlano_2.Controls.Add(Me._TMaxima_2)
        Me._FrPlano_2.Controls.Add(Me._TMinima_2)
        Me._FrPlano_2.Controls.Add(Me._LMaxima_2)
        Me._FrPlano_2.Controls.Add(Me._LMinima_2)
        Me._FrPlano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._FrPlano_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrPlano_2.Location = New System.Drawing.Point(44, 80)
        Me._FrPlano_2.Name = "_FrPlano_2"
        Me._FrPlano_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrPlano_2.Size = New System.Drawing.Size(245, 33)
        Me._FrPlano_2.TabIndex = 34
        Me._FrPlano_2.Visible = False
        '
        '_TMaxima_2
        '
        Me._TMaxima_2.AcceptsReturn = True
        Me._TMaxima_2.BackColor = System.Drawing.SystemColors.Window
        Me._TMaxima_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMaxima_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMaxima_2.Location = New System.Drawing.Point(184, 8)
        Me._TMaxima_2.MaxLength = 0
        Me._TMaxima_2.Name = "_TMaxima_2"
        Me._TMaxima_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMaxima_2.Size = New System.Drawing.Size(40, 20)
        Me._TMaxima_2.TabIndex = 26
        Me._TMaxima_2.Text = "0"
        '
        '_TMinima_2
        '
        Me._TMinima_2.AcceptsReturn = True
        Me._TMinima_2.BackColor = System.Drawing.SystemColors.Window
        Me._TMinima_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMinima_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMinima_2.Location = New System.Drawing.Point(68, 8)
        Me._TMinima_2.MaxLength = 0
        Me._TMinima_2.Name = "_TMinima_2"
        Me._TMinima_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMinima_2.Size = New System.Drawing.Size(40, 20)
        Me._TMinima_2.TabIndex = 23
        Me._TMinima_2.Text = "0"
        '
        '_LMaxima_2
        '
        Me._LMaxima_2.AutoSize = True
        Me._LMaxima_2.BackColor = System.Drawing.SystemColors.Control
        Me._LMaxima_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMaxima_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMaxima_2.Location = New System.Drawing.Point(132, 12)
        Me._LMaxima_2.Name = "_LMaxima_2"
        Me._LMaxima_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMaxima_2.Size = New System.Drawing.Size(52, 13)
        Me._LMaxima_2.TabIndex = 25
        Me._LMaxima_2.Tag = "Y min"
        Me._LMaxima_2.Text = "Z máxima"
        '
        '_LMinima_2
        '
        Me._LMinima_2.AutoSize = True
        Me._LMinima_2.BackColor = System.Drawing.SystemColors.Control
        Me._LMinima_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMinima_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMinima_2.Location = New System.Drawing.Point(16, 12)
        Me._LMinima_2.Name = "_LMinima_2"
        Me._LMinima_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMinima_2.Size = New System.Drawing.Size(51, 13)
        Me._LMinima_2.TabIndex = 22
        Me._LMinima_2.Tag = "X min"
        Me._LMinima_2.Text = "Z mínima"
        '
        '_ChPlano_1
        '
        Me._ChPlano_1.AutoSize = True
        Me._ChPlano_1.BackColor = System.Drawing.SystemColors.Control
        Me._ChPlano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChPlano_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChPlano_1.Location = New System.Drawing.Point(4, 60)
        Me._ChPlano_1.Name = "_ChPlano_1"
        Me._ChPlano_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChPlano_1.Size = New System.Drawing.Size(40, 17)
        Me._ChPlano_1.TabIndex = 14
        Me._ChPlano_1.Text = "YZ"
        Me._ChPlano_1.UseVisualStyleBackColor = False
        '
        '_FrPlano_1
        '
        Me._FrPlano_1.BackColor = System.Drawing.SystemColors.Control
        Me._FrPlano_1.Controls.Add(Me._TMinima_1)
        Me._FrPlano_1.Controls.Add(Me._TMaxima_1)
        Me._FrPlano_1.Controls.Add(Me._LMinima_1)
        Me._FrPlano_1.Controls.Add(Me._LMaxima_1)
        Me._FrPlano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._FrPlano_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrPlano_1.Location = New System.Drawing.Point(44, 48)
        Me._FrPlano_1.Name = "_FrPlano_1"
        Me._FrPlano_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrPlano_1.Size = New System.Drawing.Size(245, 33)
        Me._FrPlano_1.TabIndex = 33
        Me._FrPlano_1.Visible = False
        '
        '_TMinima_1
        '
        Me._TMinima_1.AcceptsReturn = True
        Me._TMinima_1.BackColor = System.Drawing.SystemColors.Window
        Me._TMinima_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMinima_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMinima_1.Location = New System.Drawing.Point(68, 8)
        Me._TMinima_1.MaxLength = 0
        Me._TMinima_1.Name = "_TMinima_1"
        Me._TMinima_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMinima_1.Size = New System.Drawing.Size(40, 20)
        Me._TMinima_1.TabIndex = 16
        Me._TMinima_1.Text = "0"
        '
        '_TMaxima_1
        '
        Me._TMaxima_1.AcceptsReturn = True
        Me._TMaxima_1.BackColor = System.Drawing.SystemColors.Window
        Me._TMaxima_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMaxima_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMaxima_1.Location = New System.Drawing.Point(184, 8)
        Me._TMaxima_1.MaxLength = 0
        Me._TMaxima_1.Name = "_TMaxima_1"
        Me._TMaxima_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMaxima_1.Size = New System.Drawing.Size(40, 20)
        Me._TMaxima_1.TabIndex = 19
        Me._TMaxima_1.Text = "0"
        '
        '_LMinima_1
        '
        Me._LMinima_1.AutoSize = True
        Me._LMinima_1.BackColor = System.Drawing.SystemColors.Control
        Me._LMinima_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMinima_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMinima_1.Location = New System.Drawing.Point(16, 12)
        Me._LMinima_1.Name = "_LMinima_1"
        Me._LMinima_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMinima_1.Size = New System.Drawing.Size(51, 13)
        Me._LMinima_1.TabIndex = 15
        Me._LMinima_1.Tag = "X min"
        Me._LMinima_1.Text = "X mínima"
        '
        '_LMaxima_1
        '
        Me._LMaxima_1.AutoSize = True
        Me._LMaxima_1.BackColor = System.Drawing.SystemColors.Control
        Me._LMaxima_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMaxima_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMaxima_1.Location = New System.Drawing.Point(132, 12)
        Me._LMaxima_1.Name = "_LMaxima_1"
        Me._LMaxima_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMaxima_1.Size = New System.Drawing.Size(52, 13)
        Me._LMaxima_1.TabIndex = 18
        Me._LMaxima_1.Tag = "Y min"
        Me._LMaxima_1.Text = "X máxima"
        '
        '_FrPlano_0
        '
        Me._FrPlano_0.BackColor = System.Drawing.SystemColors.Control
        Me._FrPlano_0.Controls.Add(Me._TMaxima_0)
        Me._FrPlano_0.Controls.Add(Me._TMinima_0)
        Me._FrPlano_0.Controls.Add(Me._LMaxima_0)
        Me._FrPlano_0.Controls.Add(Me._LMinima_0)
        Me._FrPlano_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._FrPlano_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrPlano_0.Location = New System.Drawing.Point(44, 16)
        Me._FrPlano_0.Name = "_FrPlano_0"
        Me._FrPlano_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrPlano_0.Size = New System.Drawing.Size(245, 33)
        Me._FrPlano_0.TabIndex = 32
        Me._FrPlano_0.Visible = False
        '
        '_TMaxima_0
        '
        Me._TMaxima_0.AcceptsReturn = True
        Me._TMaxima_0.BackColor = System.Drawing.SystemColors.Window
        Me._TMaxima_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMaxima_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMaxima_0.Location = New System.Drawing.Point(184, 8)
        Me._TMaxima_0.MaxLength = 0
        Me._TMaxima_0.Name = "_TMaxima_0"
        Me._TMaxima_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMaxima_0.Size = New System.Drawing.Size(40, 20)
        Me._TMaxima_0.TabIndex = 12
        Me._TMaxima_0.Text = "0"
        '
        '_TMinima_0
        '
        Me._TMinima_0.AcceptsReturn = True
        Me._TMinima_0.BackColor = System.Drawing.SystemColors.Window
        Me._TMinima_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TMinima_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TMinima_0.Location = New System.Drawing.Point(68, 8)
        Me._TMinima_0.MaxLength = 0
        Me._TMinima_0.Name = "_TMinima_0"
        Me._TMinima_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TMinima_0.Size = New System.Drawing.Size(40, 20)
        Me._TMinima_0.TabIndex = 9
        Me._TMinima_0.Text = "0"
        '
        '_LMaxima_0
        '
        Me._LMaxima_0.AutoSize = True
        Me._LMaxima_0.BackColor = System.Drawing.SystemColors.Control
        Me._LMaxima_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMaxima_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMaxima_0.Location = New System.Drawing.Point(132, 12)
        Me._LMaxima_0.Name = "_LMaxima_0"
        Me._LMaxima_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMaxima_0.Size = New System.Drawing.Size(52, 13)
        Me._LMaxima_0.TabIndex = 11
        Me._LMaxima_0.Tag = "Y min"
        Me._LMaxima_0.Text = "Y máxima"
        '
        '_LMinima_0
        '
        Me._LMinima_0.AutoSize = True
        Me._LMinima_0.BackColor = System.Drawing.SystemColors.Control
        Me._LMinima_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LMinima_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LMinima_0.Location = New System.Drawing.Point(16, 12)
        Me._LMinima_0.Name = "_LMinima_0"
        Me._LMinima_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LMinima_0.Size = New System.Drawing.Size(51, 13)
        Me._LMinima_0.TabIndex = 8
        Me._LMinima_0.Tag = "X min"
        Me._LMinima_0.Text = "Y mínima"
        '
        '_ChPlano_0
        '
        Me._ChPlano_0.AutoSize = True
        Me._ChPlano_0.BackColor = System.Drawing.SystemColors.Control
        Me._ChPlano_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChPlano_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChPlano_0.Location = New System.Drawing.Point(4, 28)
        Me._ChPlano_0.Name = "_ChPlano_0"
        Me._ChPlano_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChPlano_0.Size = New System.Drawing.Size(40, 17)
        Me._ChPlano_0.TabIndex = 7
        Me._ChPlano_0.Text = "XZ"
        Me._ChPlano_0.UseVisualStyleBackColor = False
        '
        'CoPlanos
        '
        Me.CoPlanos.BackColor = System.Drawing.SystemColors.Window
        Me.CoPlanos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPlanos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPlanos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPlanos.Location = New System.Drawing.Point(184, 144)
        Me.CoPlanos.Name = "CoPlanos"
        Me.CoPlanos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPlanos.Size = New System.Drawing.Size(117, 21)
        Me.CoPlanos.TabIndex = 30
        Me.CoPlanos.TabStop = False
        '
        'BGrabar
        '
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrabar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrabar.Location = New System.Drawing.Point(4, 120)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrabar.Size = New System.Drawing.Size(225, 21)
        Me.BGrabar.TabIndex = 28
        Me.BGrabar.TabStop = False
        Me.BGrabar.Text = "Guardar espacio de visualización actual"
        Me.BGrabar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(173, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Recuperar espacio de visualización"
        '
        'ChW
        '
        Me.ChW.BackColor = System.Drawing.SystemColors.Control
        Me.ChW.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChW.Location = New System.Drawing.Point(12, 128)
        Me.ChW.Name = "ChW"
        Me.ChW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChW.Size = New System.Drawing.Size(293, 17)
        Me.ChW.TabIndex = 34
        Me.ChW.Text = "Ver sólo parte de la estructura "
        Me.ChW.UseVisualStyleBackColor = False
        '
        'FPlano
        '
        Me.FPlano.BackColor = System.Drawing.SystemColors.Control
        Me.FPlano.Controls.Add(Me._OPlano_0)
        Me.FPlano.Controls.Add(Me._OPlano_1)
        Me.FPlano.Controls.Add(Me._OPlano_2)
        Me.FPlano.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FPlano.Location = New System.Drawing.Point(12, 12)
        Me.FPlano.Name = "FPlano"
        Me.FPlano.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FPlano.Size = New System.Drawing.Size(301, 49)
        Me.FPlano.TabIndex = 32
        Me.FPlano.TabStop = False
        Me.FPlano.Tag = "Plane"
        Me.FPlano.Text = "Plano de trabajo paralelo a:"
        '
        '_OPlano_0
        '
        Me._OPlano_0.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_0.Location = New System.Drawing.Point(40, 20)
        Me._OPlano_0.Name = "_OPlano_0"
        Me._OPlano_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_0.Size = New System.Drawing.Size(53, 17)
        Me._OPlano_0.TabIndex = 1
        Me._OPlano_0.TabStop = True
        Me._OPlano_0.Text = "XZ"
        Me._OPlano_0.UseVisualStyleBackColor = False
        '
        '_OPlano_1
        '
        Me._OPlano_1.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_1.Location = New System.Drawing.Point(120, 20)
        Me._OPlano_1.Name = "_OPlano_1"
        Me._OPlano_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_1.Size = New System.Drawing.Size(45, 17)
        Me._OPlano_1.TabIndex = 2
        Me._OPlano_1.TabStop = True
        Me._OPlano_1.Text = "YZ"
        Me._OPlano_1.UseVisualStyleBackColor = False
        '
        '_OPlano_2
        '
        Me._OPlano_2.BackColor = System.Drawing.SystemColors.Control
        Me._OPlano_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OPlano_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OPlano_2.Location = New System.Drawing.Point(204, 20)
        Me._OPlano_2.Name = "_OPlano_2"
        Me._OPlano_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OPlano_2.Size = New System.Drawing.Size(45, 17)
        Me._OPlano_2.TabIndex = 3
        Me._OPlano_2.TabStop = True
        Me._OPlano_2.Text = "XY"
        Me._OPlano_2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(293, 53)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "El plano de trabajo representa el plano en el que se dibuja la malla y se mueve e" &
    "l puntero del ratón. Cuando se generen nudos con el ratón se generan en dicho pl" &
    "ano."
        '
        'FPlanoTrabajo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrDib)
        Me.Controls.Add(Me.ChW)
        Me.Controls.Add(Me.FPlano)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FPlanoTrabajo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selección de plano de trabajo y espacio de visualización"
        Me.FrDib.ResumeLayout(False)
        Me.FrDib.PerformLayout()
        Me._FrPlano_2.ResumeLayout(False)
        Me._FrPlano_2.PerformLayout()
        Me._FrPlano_1.ResumeLayout(False)
        Me._FrPlano_1.PerformLayout()
        Me._FrPlano_0.ResumeLayout(False)
        Me._FrPlano_0.PerformLayout()
        Me.FPlano.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents FrDib As System.Windows.Forms.GroupBox
    Public WithEvents BBorrar As System.Windows.Forms.Button
    Public WithEvents _ChPlano_2 As System.Windows.Forms.CheckBox
    Public WithEvents _FrPlano_2 As System.Windows.Forms.Panel
    Public WithEvents _TMaxima_2 As System.Windows.Forms.TextBox
    Public WithEvents _TMinima_2 As System.Windows.Forms.TextBox
    Public WithEvents _LMaxima_2 As System.Windows.Forms.Label
    Public WithEvents _LMinima_2 As System.Windows.Forms.Label
    Public WithEvents _ChPlano_1 As System.Windows.Forms.CheckBox
    Public WithEvents _FrPlano_1 As System.Windows.Forms.Panel
    Public WithEvents _TMinima_1 As System.Windows.Forms.TextBox
    Public WithEvents _TMaxima_1 As System.Windows.Forms.TextBox
    Public WithEvents _LMinima_1 As System.Windows.Forms.Label
    Public WithEvents _LMaxima_1 As System.Windows.Forms.Label
    Public WithEvents _FrPlano_0 As System.Windows.Forms.Panel
    Public WithEvents _TMaxima_0 As System.Windows.Forms.TextBox
    Public WithEvents _TMinima_0 As System.Windows.Forms.TextBox
    Public WithEvents _LMaxima_0 As System.Windows.Forms.Label
    Public WithEvents _LMinima_0 As System.Windows.Forms.Label
    Public WithEvents _ChPlano_0 As System.Windows.Forms.CheckBox
    Public WithEvents CoPlanos As System.Windows.Forms.ComboBox
    Public WithEvents BGrabar As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ChW As System.Windows.Forms.CheckBox
    Public WithEvents FPlano As System.Windows.Forms.GroupBox
    Public WithEvents _OPlano_0 As System.Windows.Forms.RadioButton
    Public WithEvents _OPlano_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OPlano_2 As System.Windows.Forms.RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
