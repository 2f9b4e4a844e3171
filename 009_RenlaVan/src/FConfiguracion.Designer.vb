<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfiguracion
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
        Me.L_TRedondos = New System.Windows.Forms.Label()
        Me.TRedondos = New System.Windows.Forms.TextBox()
        Me.ChOcultarTab_ACI = New System.Windows.Forms.CheckBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_TRedondos
        '
        Me.L_TRedondos.AutoSize = True
        Me.L_TRedondos.Location = New System.Drawing.Point(12, 14)
        Me.L_TRedondos.Name = "L_TRedondos"
        Me.L_TRedondos.TabIndex = 0
        Me.L_TRedondos.Text = "Diámetros de redondos disponibles (mm), separados por punto y coma"
        '
        'TRedondos
        '
        Me.TRedondos.Location = New System.Drawing.Point(12, 34)
        Me.TRedondos.Name = "TRedondos"
        Me.TRedondos.Size = New System.Drawing.Size(400, 20)
        Me.TRedondos.TabIndex = 1
        '
        'ChOcultarTab_ACI
        '
        Me.ChOcultarTab_ACI.AutoSize = True
        Me.ChOcultarTab_ACI.Location = New System.Drawing.Point(12, 66)
        Me.ChOcultarTab_ACI.Name = "ChOcultarTab_ACI"
        Me.ChOcultarTab_ACI.TabIndex = 2
        Me.ChOcultarTab_ACI.Text = "Ocultar la pestaña ACI-08 de la ventana principal"
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(152, 100)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(125, 28)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "&Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Location = New System.Drawing.Point(287, 100)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(125, 28)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'FConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 140)
        Me.Controls.Add(Me.L_TRedondos)
        Me.Controls.Add(Me.TRedondos)
        Me.Controls.Add(Me.ChOcultarTab_ACI)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfiguracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_TRedondos As System.Windows.Forms.Label
    Friend WithEvents TRedondos As System.Windows.Forms.TextBox
    Friend WithEvents ChOcultarTab_ACI As System.Windows.Forms.CheckBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
