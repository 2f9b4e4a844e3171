<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTipoElemento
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
        Me.FrBeta = New System.Windows.Forms.GroupBox()
        Me._TBeta_1 = New System.Windows.Forms.TextBox()
        Me._TBeta_0 = New System.Windows.Forms.TextBox()
        Me._ChBeta_1 = New System.Windows.Forms.CheckBox()
        Me._ChBeta_0 = New System.Windows.Forms.CheckBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._OTipo_7 = New System.Windows.Forms.RadioButton()
        Me._OTipo_6 = New System.Windows.Forms.RadioButton()
        Me._OTipo_0 = New System.Windows.Forms.RadioButton()
        Me._OTipo_1 = New System.Windows.Forms.RadioButton()
        Me._OTipo_2 = New System.Windows.Forms.RadioButton()
        Me._OTipo_3 = New System.Windows.Forms.RadioButton()
        Me._OTipo_4 = New System.Windows.Forms.RadioButton()
        Me._OTipo_5 = New System.Windows.Forms.RadioButton()
        Me.FrBeta.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrBeta
        '
        Me.FrBeta.BackColor = System.Drawing.SystemColors.Control
        Me.FrBeta.Controls.Add(Me._TBeta_1)
        Me.FrBeta.Controls.Add(Me._TBeta_0)
        Me.FrBeta.Controls.Add(Me._ChBeta_1)
        Me.FrBeta.Controls.Add(Me._ChBeta_0)
        Me.FrBeta.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrBeta.Location = New System.Drawing.Point(12, 184)
        Me.FrBeta.Name = "FrBeta"
        Me.FrBeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrBeta.Size = New System.Drawing.Size(177, 73)
        Me.FrBeta.TabIndex = 15
        Me.FrBeta.TabStop = False
        Me.FrBeta.Text = "ß para cálculo de long. pandeo"
        Me.FrBeta.Visible = False
        '
        '_TBeta_1
        '
        Me._TBeta_1.AcceptsReturn = True
        Me._TBeta_1.BackColor = System.Drawing.SystemColors.Window
        Me._TBeta_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TBeta_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TBeta_1.Location = New System.Drawing.Point(88, 44)
        Me._TBeta_1.MaxLength = 0
        Me._TBeta_1.Name = "_TBeta_1"
        Me._TBeta_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TBeta_1.Size = New System.Drawing.Size(69, 20)
        Me._TBeta_1.TabIndex = 15
        Me._TBeta_1.Text = "1"
        '
        '_TBeta_0
        '
        Me._TBeta_0.AcceptsReturn = True
        Me._TBeta_0.BackColor = System.Drawing.SystemColors.Window
        Me._TBeta_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TBeta_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TBeta_0.Location = New System.Drawing.Point(88, 20)
        Me._TBeta_0.MaxLength = 0
        Me._TBeta_0.Name = "_TBeta_0"
        Me._TBeta_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TBeta_0.Size = New System.Drawing.Size(69, 20)
        Me._TBeta_0.TabIndex = 14
        Me._TBeta_0.Text = "1"
        '
        '_ChBeta_1
        '
        Me._ChBeta_1.AutoSize = True
        Me._ChBeta_1.BackColor = System.Drawing.SystemColors.Control
        Me._ChBeta_1.Checked = True
        Me._ChBeta_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChBeta_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChBeta_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChBeta_1.Location = New System.Drawing.Point(4, 46)
        Me._ChBeta_1.Name = "_ChBeta_1"
        Me._ChBeta_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChBeta_1.Size = New System.Drawing.Size(75, 17)
        Me._ChBeta_1.TabIndex = 13
        Me._ChBeta_1.Text = "Asignar ßz"
        Me._ChBeta_1.UseVisualStyleBackColor = False
        '
        '_ChBeta_0
        '
        Me._ChBeta_0.AutoSize = True
        Me._ChBeta_0.BackColor = System.Drawing.SystemColors.Control
        Me._ChBeta_0.Checked = True
        Me._ChBeta_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._ChBeta_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChBeta_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ChBeta_0.Location = New System.Drawing.Point(4, 22)
        Me._ChBeta_0.Name = "_ChBeta_0"
        Me._ChBeta_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChBeta_0.Size = New System.Drawing.Size(75, 17)
        Me._ChBeta_0.TabIndex = 12
        Me._ChBeta_0.Text = "Asignar ßy"
        Me._ChBeta_0.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(131, 60)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(61, 33)
        Me.BCancelar.TabIndex = 14
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(131, 20)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(61, 33)
        Me.BAceptar.TabIndex = 13
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._OTipo_7)
        Me.Frame1.Controls.Add(Me._OTipo_6)
        Me.Frame1.Controls.Add(Me._OTipo_0)
        Me.Frame1.Controls.Add(Me._OTipo_1)
        Me.Frame1.Controls.Add(Me._OTipo_2)
        Me.Frame1.Controls.Add(Me._OTipo_3)
        Me.Frame1.Controls.Add(Me._OTipo_4)
        Me.Frame1.Controls.Add(Me._OTipo_5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(106, 165)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tipo"
        '
        '_OTipo_7
        '
        Me._OTipo_7.AutoSize = True
        Me._OTipo_7.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_7.Location = New System.Drawing.Point(8, 113)
        Me._OTipo_7.Name = "_OTipo_7"
        Me._OTipo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_7.Size = New System.Drawing.Size(65, 17)
        Me._OTipo_7.TabIndex = 7
        Me._OTipo_7.TabStop = True
        Me._OTipo_7.Text = "Voladiz&o"
        Me._OTipo_7.UseVisualStyleBackColor = False
        '
        '_OTipo_6
        '
        Me._OTipo_6.AutoSize = True
        Me._OTipo_6.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_6.Location = New System.Drawing.Point(8, 140)
        Me._OTipo_6.Name = "_OTipo_6"
        Me._OTipo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_6.Size = New System.Drawing.Size(64, 17)
        Me._OTipo_6.TabIndex = 8
        Me._OTipo_6.TabStop = True
        Me._OTipo_6.Text = "&Fictícea"
        Me._OTipo_6.UseVisualStyleBackColor = False
        '
        '_OTipo_0
        '
        Me._OTipo_0.AutoSize = True
        Me._OTipo_0.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_0.Checked = True
        Me._OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_0.Location = New System.Drawing.Point(8, 16)
        Me._OTipo_0.Name = "_OTipo_0"
        Me._OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_0.Size = New System.Drawing.Size(71, 17)
        Me._OTipo_0.TabIndex = 1
        Me._OTipo_0.TabStop = True
        Me._OTipo_0.Text = "&Sin definir"
        Me._OTipo_0.UseVisualStyleBackColor = False
        '
        '_OTipo_1
        '
        Me._OTipo_1.AutoSize = True
        Me._OTipo_1.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_1.Location = New System.Drawing.Point(8, 32)
        Me._OTipo_1.Name = "_OTipo_1"
        Me._OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_1.Size = New System.Drawing.Size(46, 17)
        Me._OTipo_1.TabIndex = 2
        Me._OTipo_1.TabStop = True
        Me._OTipo_1.Text = "&Viga"
        Me._OTipo_1.UseVisualStyleBackColor = False
        '
        '_OTipo_2
        '
        Me._OTipo_2.AutoSize = True
        Me._OTipo_2.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_2.Location = New System.Drawing.Point(8, 48)
        Me._OTipo_2.Name = "_OTipo_2"
        Me._OTipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_2.Size = New System.Drawing.Size(45, 17)
        Me._OTipo_2.TabIndex = 3
        Me._OTipo_2.TabStop = True
        Me._OTipo_2.Text = "&Pilar"
        Me._OTipo_2.UseVisualStyleBackColor = False
        '
        '_OTipo_3
        '
        Me._OTipo_3.AutoSize = True
        Me._OTipo_3.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_3.Location = New System.Drawing.Point(8, 64)
        Me._OTipo_3.Name = "_OTipo_3"
        Me._OTipo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_3.Size = New System.Drawing.Size(86, 17)
        Me._OTipo_3.TabIndex = 4
        Me._OTipo_3.TabStop = True
        Me._OTipo_3.Text = "&Muro vertical"
        Me._OTipo_3.UseVisualStyleBackColor = False
        '
        '_OTipo_4
        '
        Me._OTipo_4.AutoSize = True
        Me._OTipo_4.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_4.Location = New System.Drawing.Point(8, 80)
        Me._OTipo_4.Name = "_OTipo_4"
        Me._OTipo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_4.Size = New System.Drawing.Size(97, 17)
        Me._OTipo_4.TabIndex = 5
        Me._OTipo_4.TabStop = True
        Me._OTipo_4.Text = "Muro &horizontal"
        Me._OTipo_4.UseVisualStyleBackColor = False
        '
        '_OTipo_5
        '
        Me._OTipo_5.AutoSize = True
        Me._OTipo_5.BackColor = System.Drawing.SystemColors.Control
        Me._OTipo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._OTipo_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OTipo_5.Location = New System.Drawing.Point(8, 96)
        Me._OTipo_5.Name = "_OTipo_5"
        Me._OTipo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OTipo_5.Size = New System.Drawing.Size(48, 17)
        Me._OTipo_5.TabIndex = 6
        Me._OTipo_5.TabStop = True
        Me._OTipo_5.Text = "&Losa"
        Me._OTipo_5.UseVisualStyleBackColor = False
        '
        'FTipoElemento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(201, 269)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrBeta)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "FTipoElemento"
        Me.Text = "Tipo de elemento"
        Me.FrBeta.ResumeLayout(False)
        Me.FrBeta.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents FrBeta As GroupBox
    Public WithEvents _TBeta_1 As TextBox
    Public WithEvents _TBeta_0 As TextBox
    Public WithEvents _ChBeta_1 As CheckBox
    Public WithEvents _ChBeta_0 As CheckBox
    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Public WithEvents Frame1 As GroupBox
    Public WithEvents _OTipo_7 As RadioButton
    Public WithEvents _OTipo_6 As RadioButton
    Public WithEvents _OTipo_0 As RadioButton
    Public WithEvents _OTipo_1 As RadioButton
    Public WithEvents _OTipo_2 As RadioButton
    Public WithEvents _OTipo_3 As RadioButton
    Public WithEvents _OTipo_4 As RadioButton
    Public WithEvents _OTipo_5 As RadioButton
End Class
