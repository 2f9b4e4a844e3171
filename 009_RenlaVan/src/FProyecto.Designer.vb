<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FProyecto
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
        Me.L_TNombreProyecto = New System.Windows.Forms.Label()
        Me.TNombreProyecto = New System.Windows.Forms.TextBox()
        Me.L_TLocalizacion = New System.Windows.Forms.Label()
        Me.TLocalizacion = New System.Windows.Forms.TextBox()
        Me.L_TFecha = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.L_TEmpresa = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.L_TAutor = New System.Windows.Forms.Label()
        Me.TAutor = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_TNombreProyecto
        '
        Me.L_TNombreProyecto.AutoSize = True
        Me.L_TNombreProyecto.Location = New System.Drawing.Point(12, 17)
        Me.L_TNombreProyecto.Name = "L_TNombreProyecto"
        Me.L_TNombreProyecto.TabIndex = 0
        Me.L_TNombreProyecto.Text = "Nombre del proyecto"
        '
        'TNombreProyecto
        '
        Me.TNombreProyecto.Location = New System.Drawing.Point(142, 14)
        Me.TNombreProyecto.Name = "TNombreProyecto"
        Me.TNombreProyecto.Size = New System.Drawing.Size(260, 20)
        Me.TNombreProyecto.TabIndex = 1
        '
        'L_TLocalizacion
        '
        Me.L_TLocalizacion.AutoSize = True
        Me.L_TLocalizacion.Location = New System.Drawing.Point(12, 43)
        Me.L_TLocalizacion.Name = "L_TLocalizacion"
        Me.L_TLocalizacion.TabIndex = 2
        Me.L_TLocalizacion.Text = "Localización"
        '
        'TLocalizacion
        '
        Me.TLocalizacion.Location = New System.Drawing.Point(142, 40)
        Me.TLocalizacion.Name = "TLocalizacion"
        Me.TLocalizacion.Size = New System.Drawing.Size(260, 20)
        Me.TLocalizacion.TabIndex = 3
        '
        'L_TFecha
        '
        Me.L_TFecha.AutoSize = True
        Me.L_TFecha.Location = New System.Drawing.Point(12, 69)
        Me.L_TFecha.Name = "L_TFecha"
        Me.L_TFecha.TabIndex = 4
        Me.L_TFecha.Text = "Fecha"
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(142, 66)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(260, 20)
        Me.TFecha.TabIndex = 5
        '
        'L_TEmpresa
        '
        Me.L_TEmpresa.AutoSize = True
        Me.L_TEmpresa.Location = New System.Drawing.Point(12, 95)
        Me.L_TEmpresa.Name = "L_TEmpresa"
        Me.L_TEmpresa.TabIndex = 6
        Me.L_TEmpresa.Text = "Empresa"
        '
        'TEmpresa
        '
        Me.TEmpresa.Location = New System.Drawing.Point(142, 92)
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(260, 20)
        Me.TEmpresa.TabIndex = 7
        '
        'L_TAutor
        '
        Me.L_TAutor.AutoSize = True
        Me.L_TAutor.Location = New System.Drawing.Point(12, 121)
        Me.L_TAutor.Name = "L_TAutor"
        Me.L_TAutor.TabIndex = 8
        Me.L_TAutor.Text = "Autor"
        '
        'TAutor
        '
        Me.TAutor.Location = New System.Drawing.Point(142, 118)
        Me.TAutor.Name = "TAutor"
        Me.TAutor.Size = New System.Drawing.Size(260, 20)
        Me.TAutor.TabIndex = 9
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(146, 152)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(125, 28)
        Me.BAceptar.TabIndex = 10
        Me.BAceptar.Text = "&Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.Location = New System.Drawing.Point(281, 152)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(125, 28)
        Me.BCancelar.TabIndex = 11
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'FProyecto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 190)
        Me.Controls.Add(Me.L_TNombreProyecto)
        Me.Controls.Add(Me.TNombreProyecto)
        Me.Controls.Add(Me.L_TLocalizacion)
        Me.Controls.Add(Me.TLocalizacion)
        Me.Controls.Add(Me.L_TFecha)
        Me.Controls.Add(Me.TFecha)
        Me.Controls.Add(Me.L_TEmpresa)
        Me.Controls.Add(Me.TEmpresa)
        Me.Controls.Add(Me.L_TAutor)
        Me.Controls.Add(Me.TAutor)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FProyecto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proyecto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_TNombreProyecto As System.Windows.Forms.Label
    Friend WithEvents TNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents L_TLocalizacion As System.Windows.Forms.Label
    Friend WithEvents TLocalizacion As System.Windows.Forms.TextBox
    Friend WithEvents L_TFecha As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents L_TEmpresa As System.Windows.Forms.Label
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents L_TAutor As System.Windows.Forms.Label
    Friend WithEvents TAutor As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
