<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAcceso
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrAcceso = New System.Windows.Forms.GroupBox()
        Me.LCif = New System.Windows.Forms.Label()
        Me.TCif = New System.Windows.Forms.TextBox()
        Me.LClave = New System.Windows.Forms.Label()
        Me.TClave = New System.Windows.Forms.TextBox()
        Me.BEnviarClave = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.GrAcceso.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrAcceso
        '
        Me.GrAcceso.Controls.Add(Me.LCif)
        Me.GrAcceso.Controls.Add(Me.TCif)
        Me.GrAcceso.Controls.Add(Me.LClave)
        Me.GrAcceso.Controls.Add(Me.TClave)
        Me.GrAcceso.Controls.Add(Me.BEnviarClave)
        Me.GrAcceso.Location = New System.Drawing.Point(12, 12)
        Me.GrAcceso.Name = "GrAcceso"
        Me.GrAcceso.Size = New System.Drawing.Size(346, 110)
        Me.GrAcceso.TabIndex = 0
        Me.GrAcceso.TabStop = False
        Me.GrAcceso.Text = "Usuario registrado"
        '
        'LCif
        '
        Me.LCif.AutoSize = True
        Me.LCif.Location = New System.Drawing.Point(13, 25)
        Me.LCif.Name = "LCif"
        Me.LCif.Size = New System.Drawing.Size(23, 13)
        Me.LCif.TabIndex = 0
        Me.LCif.Text = "CIF"
        '
        'TCif
        '
        Me.TCif.Location = New System.Drawing.Point(119, 22)
        Me.TCif.Name = "TCif"
        Me.TCif.Size = New System.Drawing.Size(208, 20)
        Me.TCif.TabIndex = 1
        '
        'LClave
        '
        Me.LClave.AutoSize = True
        Me.LClave.Location = New System.Drawing.Point(13, 51)
        Me.LClave.Name = "LClave"
        Me.LClave.Size = New System.Drawing.Size(61, 13)
        Me.LClave.TabIndex = 2
        Me.LClave.Text = "Contraseña"
        '
        'TClave
        '
        Me.TClave.Location = New System.Drawing.Point(119, 48)
        Me.TClave.Name = "TClave"
        Me.TClave.Size = New System.Drawing.Size(208, 20)
        Me.TClave.TabIndex = 3
        Me.TClave.UseSystemPasswordChar = True
        '
        'BEnviarClave
        '
        Me.BEnviarClave.Location = New System.Drawing.Point(119, 76)
        Me.BEnviarClave.Name = "BEnviarClave"
        Me.BEnviarClave.Size = New System.Drawing.Size(208, 23)
        Me.BEnviarClave.TabIndex = 4
        Me.BEnviarClave.Text = "Enviar la contraseña a mi correo"
        Me.BEnviarClave.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(86, 134)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(84, 30)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(206, 134)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(76, 30)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'FAcceso
        '
        Me.AcceptButton = Me.BAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(370, 176)
        Me.Controls.Add(Me.GrAcceso)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAcceso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acceso al gestor de licencias"
        Me.GrAcceso.ResumeLayout(False)
        Me.GrAcceso.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrAcceso As System.Windows.Forms.GroupBox
    Friend WithEvents LCif As System.Windows.Forms.Label
    Friend WithEvents TCif As System.Windows.Forms.TextBox
    Friend WithEvents LClave As System.Windows.Forms.Label
    Friend WithEvents TClave As System.Windows.Forms.TextBox
    Friend WithEvents BEnviarClave As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
