<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVistas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents CVistas As System.Windows.Forms.ComboBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CVistas = New System.Windows.Forms.ComboBox
        Me.BCerrar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CVistas
        '
        Me.CVistas.BackColor = System.Drawing.SystemColors.Window
        Me.CVistas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CVistas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CVistas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CVistas.Location = New System.Drawing.Point(12, 22)
        Me.CVistas.Name = "CVistas"
        Me.CVistas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CVistas.Size = New System.Drawing.Size(197, 21)
        Me.CVistas.TabIndex = 3
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(224, 15)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(71, 33)
        Me.BCerrar.TabIndex = 2
        Me.BCerrar.Tag = "&Close"
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FVistas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 66)
        Me.ControlBox = False
        Me.Controls.Add(Me.CVistas)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FVistas"
        Me.Text = "Seleccionar vista"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCerrar As System.Windows.Forms.Button
End Class
