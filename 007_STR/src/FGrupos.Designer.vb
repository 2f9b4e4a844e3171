<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FGrupos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TGrupo = New System.Windows.Forms.TextBox()
        Me.CGrupo = New System.Windows.Forms.ComboBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TGrupo
        '
        Me.TGrupo.AcceptsReturn = True
        Me.TGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.TGrupo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrupo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrupo.Location = New System.Drawing.Point(12, 29)
        Me.TGrupo.MaxLength = 0
        Me.TGrupo.Name = "TGrupo"
        Me.TGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrupo.Size = New System.Drawing.Size(137, 20)
        Me.TGrupo.TabIndex = 9
        '
        'CGrupo
        '
        Me.CGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.CGrupo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CGrupo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CGrupo.Location = New System.Drawing.Point(12, 29)
        Me.CGrupo.Name = "CGrupo"
        Me.CGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CGrupo.Size = New System.Drawing.Size(173, 21)
        Me.CGrupo.TabIndex = 10
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Resources.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(210, 16)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(67, 33)
        Me.BCerrar.TabIndex = 11
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(169, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Nombre del grupo"
        '
        'FGrupos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 63)
        Me.Controls.Add(Me.TGrupo)
        Me.Controls.Add(Me.CGrupo)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FGrupos"
        Me.Text = "Grupos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents TGrupo As TextBox
    Public WithEvents CGrupo As ComboBox
    Public WithEvents BCerrar As Button
    Public WithEvents Label1 As Label
End Class
