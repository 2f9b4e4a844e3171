<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FKa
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

    Public WithEvents FDatos As GroupBox
    Public WithEvents t_fi As System.Windows.Forms.TextBox
    Public WithEvents t_beta As System.Windows.Forms.TextBox
    Public WithEvents p_info As System.Windows.Forms.Label
    Public WithEvents ll_0 As System.Windows.Forms.Label
    Public WithEvents ll_1 As System.Windows.Forms.Label
    Public WithEvents ll_2 As System.Windows.Forms.Label
    Public WithEvents ll_3 As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents p_ka As System.Windows.Forms.Label
    Public WithEvents ll_4 As System.Windows.Forms.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FKa))
        Me.FDatos = New System.Windows.Forms.GroupBox()
        Me.t_fi = New System.Windows.Forms.TextBox()
        Me.t_beta = New System.Windows.Forms.TextBox()
        Me.p_info = New System.Windows.Forms.Label()
        Me.ll_0 = New System.Windows.Forms.Label()
        Me.ll_1 = New System.Windows.Forms.Label()
        Me.ll_2 = New System.Windows.Forms.Label()
        Me.ll_3 = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.p_ka = New System.Windows.Forms.Label()
        Me.ll_4 = New System.Windows.Forms.Label()
        Me.FDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'FDatos
        '
        Me.FDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FDatos.Controls.Add(Me.t_fi)
        Me.FDatos.Controls.Add(Me.t_beta)
        Me.FDatos.Controls.Add(Me.p_info)
        Me.FDatos.Controls.Add(Me.ll_0)
        Me.FDatos.Controls.Add(Me.ll_1)
        Me.FDatos.Controls.Add(Me.ll_2)
        Me.FDatos.Controls.Add(Me.ll_3)
        Me.FDatos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FDatos.Location = New System.Drawing.Point(8, 8)
        Me.FDatos.Name = "FDatos"
        Me.FDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FDatos.Size = New System.Drawing.Size(145, 105)
        Me.FDatos.TabIndex = 11
        Me.FDatos.TabStop = False
        Me.FDatos.Text = "Datos"
        '
        't_fi
        '
        Me.t_fi.AcceptsReturn = True
        Me.t_fi.BackColor = System.Drawing.SystemColors.Window
        Me.t_fi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_fi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_fi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_fi.Location = New System.Drawing.Point(44, 20)
        Me.t_fi.MaxLength = 0
        Me.t_fi.Name = "t_fi"
        Me.t_fi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_fi.Size = New System.Drawing.Size(69, 20)
        Me.t_fi.TabIndex = 2
        Me.t_fi.Text = "30"
        '
        't_beta
        '
        Me.t_beta.AcceptsReturn = True
        Me.t_beta.BackColor = System.Drawing.SystemColors.Window
        Me.t_beta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_beta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_beta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_beta.Location = New System.Drawing.Point(44, 44)
        Me.t_beta.MaxLength = 0
        Me.t_beta.Name = "t_beta"
        Me.t_beta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_beta.Size = New System.Drawing.Size(69, 20)
        Me.t_beta.TabIndex = 5
        Me.t_beta.Text = "0"
        '
        'p_info
        '
        Me.p_info.BackColor = System.Drawing.SystemColors.Control
        Me.p_info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_info.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_info.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_info.Location = New System.Drawing.Point(8, 68)
        Me.p_info.Name = "p_info"
        Me.p_info.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_info.Size = New System.Drawing.Size(129, 29)
        Me.p_info.TabIndex = 7
        Me.p_info.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'll_0
        '
        Me.ll_0.BackColor = System.Drawing.SystemColors.Control
        Me.ll_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_0.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.ll_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ll_0.Location = New System.Drawing.Point(12, 16)
        Me.ll_0.Name = "ll_0"
        Me.ll_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_0.Size = New System.Drawing.Size(29, 25)
        Me.ll_0.TabIndex = 1
        Me.ll_0.Text = "f ="
        '
        'll_1
        '
        Me.ll_1.BackColor = System.Drawing.SystemColors.Control
        Me.ll_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_1.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.ll_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ll_1.Location = New System.Drawing.Point(12, 44)
        Me.ll_1.Name = "ll_1"
        Me.ll_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_1.Size = New System.Drawing.Size(29, 25)
        Me.ll_1.TabIndex = 4
        Me.ll_1.Text = "b ="
        '
        'll_2
        '
        Me.ll_2.BackColor = System.Drawing.SystemColors.Control
        Me.ll_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_2.Font = New System.Drawing.Font("Times New Roman", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ll_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ll_2.Location = New System.Drawing.Point(116, 16)
        Me.ll_2.Name = "ll_2"
        Me.ll_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_2.Size = New System.Drawing.Size(17, 25)
        Me.ll_2.TabIndex = 3
        Me.ll_2.Text = "º"
        '
        'll_3
        '
        Me.ll_3.BackColor = System.Drawing.SystemColors.Control
        Me.ll_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_3.Font = New System.Drawing.Font("Times New Roman", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ll_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ll_3.Location = New System.Drawing.Point(116, 40)
        Me.ll_3.Name = "ll_3"
        Me.ll_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_3.Size = New System.Drawing.Size(17, 25)
        Me.ll_3.TabIndex = 6
        Me.ll_3.Text = "º"
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(40, 160)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(96, 40)
        Me.BCerrar.TabIndex = 13
        Me.BCerrar.Text = "&Aceptar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'p_ka
        '
        Me.p_ka.BackColor = System.Drawing.SystemColors.Control
        Me.p_ka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_ka.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_ka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_ka.Location = New System.Drawing.Point(40, 120)
        Me.p_ka.Name = "p_ka"
        Me.p_ka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_ka.Size = New System.Drawing.Size(96, 25)
        Me.p_ka.TabIndex = 12
        Me.p_ka.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'll_4
        '
        Me.ll_4.BackColor = System.Drawing.SystemColors.Control
        Me.ll_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ll_4.Font = New System.Drawing.Font("Times New Roman", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ll_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ll_4.Location = New System.Drawing.Point(8, 124)
        Me.ll_4.Name = "ll_4"
        Me.ll_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ll_4.Size = New System.Drawing.Size(41, 17)
        Me.ll_4.TabIndex = 14
        Me.ll_4.Text = "Ka ="
        '
        'FKa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(165, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.FDatos)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.p_ka)
        Me.Controls.Add(Me.ll_4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FKa"
        Me.Text = "Coef. empuje activo"
        Me.FDatos.ResumeLayout(False)
        Me.FDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
