<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FTipoEstado
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrDatos = New System.Windows.Forms.GroupBox()
        Me.FrChi = New System.Windows.Forms.GroupBox()
        Me.TChi2 = New System.Windows.Forms.TextBox()
        Me.TChi1 = New System.Windows.Forms.TextBox()
        Me.TChi0 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LLChi2 = New System.Windows.Forms.Label()
        Me.LChi2 = New System.Windows.Forms.Label()
        Me.LLChi1 = New System.Windows.Forms.Label()
        Me.LChi1 = New System.Windows.Forms.Label()
        Me.LLChi0 = New System.Windows.Forms.Label()
        Me.LChi0 = New System.Windows.Forms.Label()
        Me._OTipo_0 = New System.Windows.Forms.RadioButton()
        Me._OTipo_4 = New System.Windows.Forms.RadioButton()
        Me._OTipo_3 = New System.Windows.Forms.RadioButton()
        Me._OTipo_2 = New System.Windows.Forms.RadioButton()
        Me._OTipo_1 = New System.Windows.Forms.RadioButton()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.LNombre = New System.Windows.Forms.Label()
        Me.LCodigo = New System.Windows.Forms.Label()
        Me.FrDatos.SuspendLayout()
        Me.FrChi.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(216, 402)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 2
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
        Me.BAceptar.Location = New System.Drawing.Point(100, 402)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(91, 33)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrDatos
        '
        Me.FrDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FrDatos.Controls.Add(Me.FrChi)
        Me.FrDatos.Controls.Add(Me._OTipo_0)
        Me.FrDatos.Controls.Add(Me._OTipo_4)
        Me.FrDatos.Controls.Add(Me._OTipo_3)
        Me.FrDatos.Controls.Add(Me._OTipo_2)
        Me.FrDatos.Controls.Add(Me._OTipo_1)
        Me.FrDatos.Controls.Add(Me.TNombre)
        Me.FrDatos.Controls.Add(Me.TCodigo)
        Me.FrDatos.Controls.Add(Me.LNombre)
        Me.FrDatos.Controls.Add(Me.LCodigo)
        Me.FrDatos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDatos.Location = New System.Drawing.Point(12, 12)
        Me.FrDatos.Name = "FrDatos"
        Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDatos.Size = New System.Drawing.Size(373, 375)
        Me.FrDatos.TabIndex = 0
        Me.FrDatos.TabStop = False
        '
        'FrChi
        '
        Me.FrChi.BackColor = System.Drawing.SystemColors.Control
        Me.FrChi.Controls.Add(Me.TChi2)
        Me.FrChi.Controls.Add(Me.TChi1)
        Me.FrChi.Controls.Add(Me.TChi0)
        Me.FrChi.Controls.Add(Me.Label3)
        Me.FrChi.Controls.Add(Me.Label2)
        Me.FrChi.Controls.Add(Me.Label1)
        Me.FrChi.Controls.Add(Me.LLChi2)
        Me.FrChi.Controls.Add(Me.LChi2)
        Me.FrChi.Controls.Add(Me.LLChi1)
        Me.FrChi.Controls.Add(Me.LChi1)
        Me.FrChi.Controls.Add(Me.LLChi0)
        Me.FrChi.Controls.Add(Me.LChi0)
        Me.FrChi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrChi.Location = New System.Drawing.Point(4, 168)
        Me.FrChi.Name = "FrChi"
        Me.FrChi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrChi.Size = New System.Drawing.Size(365, 199)
        Me.FrChi.TabIndex = 9
        Me.FrChi.TabStop = False
        Me.FrChi.Visible = False
        '
        'TChi2
        '
        Me.TChi2.AcceptsReturn = True
        Me.TChi2.BackColor = System.Drawing.SystemColors.Window
        Me.TChi2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TChi2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TChi2.Location = New System.Drawing.Point(84, 152)
        Me.TChi2.MaxLength = 0
        Me.TChi2.Name = "TChi2"
        Me.TChi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TChi2.Size = New System.Drawing.Size(69, 20)
        Me.TChi2.TabIndex = 10
        '
        'TChi1
        '
        Me.TChi1.AcceptsReturn = True
        Me.TChi1.BackColor = System.Drawing.SystemColors.Window
        Me.TChi1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TChi1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TChi1.Location = New System.Drawing.Point(84, 100)
        Me.TChi1.MaxLength = 0
        Me.TChi1.Name = "TChi1"
        Me.TChi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TChi1.Size = New System.Drawing.Size(69, 20)
        Me.TChi1.TabIndex = 6
        '
        'TChi0
        '
        Me.TChi0.AcceptsReturn = True
        Me.TChi0.BackColor = System.Drawing.SystemColors.Window
        Me.TChi0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TChi0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TChi0.Location = New System.Drawing.Point(84, 40)
        Me.TChi0.MaxLength = 0
        Me.TChi0.Name = "TChi0"
        Me.TChi0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TChi0.Size = New System.Drawing.Size(69, 20)
        Me.TChi0.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(353, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Valor cuasipermanente. Sobrepasado durante gran parte de la vida útil."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(349, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Valor frecuente. Es sobrepasado en periodos de corta duración."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(353, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Valor de combinación. Actua aisladamente o con alguna otra acción variable."
        '
        'LLChi2
        '
        Me.LLChi2.BackColor = System.Drawing.SystemColors.Control
        Me.LLChi2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLChi2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLChi2.Location = New System.Drawing.Point(156, 152)
        Me.LLChi2.Name = "LLChi2"
        Me.LLChi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLChi2.Size = New System.Drawing.Size(201, 43)
        Me.LLChi2.TabIndex = 11
        Me.LLChi2.Text = "Coef. acciones variables no determinantes en situación accidental o sísmica."
        '
        'LChi2
        '
        Me.LChi2.BackColor = System.Drawing.SystemColors.Control
        Me.LChi2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LChi2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LChi2.Location = New System.Drawing.Point(16, 156)
        Me.LChi2.Name = "LChi2"
        Me.LChi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LChi2.Size = New System.Drawing.Size(45, 17)
        Me.LChi2.TabIndex = 9
        Me.LChi2.Text = "Chi &2"
        '
        'LLChi1
        '
        Me.LLChi1.BackColor = System.Drawing.SystemColors.Control
        Me.LLChi1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLChi1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLChi1.Location = New System.Drawing.Point(156, 100)
        Me.LLChi1.Name = "LLChi1"
        Me.LLChi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLChi1.Size = New System.Drawing.Size(201, 33)
        Me.LLChi1.TabIndex = 7
        Me.LLChi1.Text = "Coef. de la acción variable determinante en situación accidental."
        '
        'LChi1
        '
        Me.LChi1.BackColor = System.Drawing.SystemColors.Control
        Me.LChi1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LChi1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LChi1.Location = New System.Drawing.Point(16, 104)
        Me.LChi1.Name = "LChi1"
        Me.LChi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LChi1.Size = New System.Drawing.Size(45, 17)
        Me.LChi1.TabIndex = 5
        Me.LChi1.Text = "Chi &1"
        '
        'LLChi0
        '
        Me.LLChi0.BackColor = System.Drawing.SystemColors.Control
        Me.LLChi0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLChi0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLChi0.Location = New System.Drawing.Point(156, 36)
        Me.LLChi0.Name = "LLChi0"
        Me.LLChi0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLChi0.Size = New System.Drawing.Size(201, 45)
        Me.LLChi0.TabIndex = 3
        Me.LLChi0.Text = "Coef. acciones variables concomitantes no determinantes en situación pemanente o " &
    "transitoria."
        '
        'LChi0
        '
        Me.LChi0.BackColor = System.Drawing.SystemColors.Control
        Me.LChi0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LChi0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LChi0.Location = New System.Drawing.Point(16, 44)
        Me.LChi0.Name = "LChi0"
        Me.LChi0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LChi0.Size = New System.Drawing.Size(45, 17)
        Me.LChi0.TabIndex = 1
        Me.LChi0.Text = "Chi &0"
        '
        '_OTipo_0
        '
        Me._OTipo_0.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_0.Location = New System.Drawing.Point(80, 68)
        Me._OTipo_0.Name = "_OTipo_0"
        Me._OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_0.Size = New System.Drawing.Size(193, 21)
        Me._OTipo_0.TabIndex = 4
        Me._OTipo_0.TabStop = True
        Me._OTipo_0.Text = "&Permanente"
        Me._OTipo_0.UseVisualStyleBackColor = False
        '
        '_OTipo_4
        '
        Me._OTipo_4.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_4.Location = New System.Drawing.Point(80, 148)
        Me._OTipo_4.Name = "_OTipo_4"
        Me._OTipo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_4.Size = New System.Drawing.Size(161, 21)
        Me._OTipo_4.TabIndex = 8
        Me._OTipo_4.TabStop = True
        Me._OTipo_4.Text = "&Sísmica"
        Me._OTipo_4.UseVisualStyleBackColor = False
        '
        '_OTipo_3
        '
        Me._OTipo_3.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_3.Location = New System.Drawing.Point(80, 128)
        Me._OTipo_3.Name = "_OTipo_3"
        Me._OTipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_3.Size = New System.Drawing.Size(169, 21)
        Me._OTipo_3.TabIndex = 7
        Me._OTipo_3.TabStop = True
        Me._OTipo_3.Text = "Acci&dental"
        Me._OTipo_3.UseVisualStyleBackColor = False
        '
        '_OTipo_2
        '
        Me._OTipo_2.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_2.Location = New System.Drawing.Point(80, 108)
        Me._OTipo_2.Name = "_OTipo_2"
        Me._OTipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_2.Size = New System.Drawing.Size(185, 21)
        Me._OTipo_2.TabIndex = 6
        Me._OTipo_2.TabStop = True
        Me._OTipo_2.Text = "&Variable"
        Me._OTipo_2.UseVisualStyleBackColor = False
        '
        '_OTipo_1
        '
        Me._OTipo_1.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_1.Location = New System.Drawing.Point(80, 88)
        Me._OTipo_1.Name = "_OTipo_1"
        Me._OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_1.Size = New System.Drawing.Size(189, 21)
        Me._OTipo_1.TabIndex = 5
        Me._OTipo_1.TabStop = True
        Me._OTipo_1.Text = "Pre&tensado"
        Me._OTipo_1.UseVisualStyleBackColor = False
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(80, 44)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(273, 20)
        Me.TNombre.TabIndex = 3
        '
        'TCodigo
        '
        Me.TCodigo.AcceptsReturn = True
        Me.TCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.TCodigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodigo.Location = New System.Drawing.Point(80, 20)
        Me.TCodigo.MaxLength = 0
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodigo.Size = New System.Drawing.Size(273, 20)
        Me.TCodigo.TabIndex = 1
        '
        'LNombre
        '
        Me.LNombre.BackColor = System.Drawing.SystemColors.Control
        Me.LNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombre.Location = New System.Drawing.Point(12, 48)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombre.Size = New System.Drawing.Size(85, 17)
        Me.LNombre.TabIndex = 2
        Me.LNombre.Text = "&Nombre"
        '
        'LCodigo
        '
        Me.LCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.LCodigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodigo.Location = New System.Drawing.Point(12, 24)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodigo.Size = New System.Drawing.Size(85, 17)
        Me.LCodigo.TabIndex = 0
        Me.LCodigo.Text = "Códig&o"
        '
        'FTipoEstado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(397, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrDatos)
        Me.Name = "FTipoEstado"
        Me.Text = "Tipo de estado"
        Me.FrDatos.ResumeLayout(False)
        Me.FrDatos.PerformLayout()
        Me.FrChi.ResumeLayout(False)
        Me.FrChi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Public WithEvents FrDatos As GroupBox
    Public WithEvents FrChi As GroupBox
    Public WithEvents TChi2 As TextBox
    Public WithEvents TChi1 As TextBox
    Public WithEvents TChi0 As TextBox
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents LLChi2 As Label
    Public WithEvents LChi2 As Label
    Public WithEvents LLChi1 As Label
    Public WithEvents LChi1 As Label
    Public WithEvents LLChi0 As Label
    Public WithEvents LChi0 As Label
    Public WithEvents _OTipo_0 As RadioButton
    Public WithEvents _OTipo_4 As RadioButton
    Public WithEvents _OTipo_3 As RadioButton
    Public WithEvents _OTipo_2 As RadioButton
    Public WithEvents _OTipo_1 As RadioButton
    Public WithEvents TNombre As TextBox
    Public WithEvents TCodigo As TextBox
    Public WithEvents LNombre As Label
    Public WithEvents LCodigo As Label
End Class
