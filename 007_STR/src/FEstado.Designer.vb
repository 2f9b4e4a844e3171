<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEstado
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
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrDatos = New System.Windows.Forms.GroupBox()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(268, 113)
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
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(134, 113)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(94, 33)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrDatos
        '
        Me.FrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FrDatos.Controls.Add(Me.CoTipo)
        Me.FrDatos.Controls.Add(Me.TNombre)
        Me.FrDatos.Controls.Add(Me.Label2)
        Me.FrDatos.Controls.Add(Me.Label1)
        Me.FrDatos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDatos.Location = New System.Drawing.Point(12, 12)
        Me.FrDatos.Name = "FrDatos"
        Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDatos.Size = New System.Drawing.Size(416, 90)
        Me.FrDatos.TabIndex = 0
        Me.FrDatos.TabStop = False
        '
        'CoTipo
        '
        Me.CoTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTipo.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipo.Location = New System.Drawing.Point(95, 45)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipo.Size = New System.Drawing.Size(308, 21)
        Me.CoTipo.TabIndex = 3
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(95, 17)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(308, 20)
        Me.TNombre.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tipo"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Denominación"
        '
        'FEstado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(440, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrDatos)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEstado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edición de Estado de Carga"
        Me.FrDatos.ResumeLayout(False)
        Me.FrDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents FrDatos As System.Windows.Forms.GroupBox
    Public WithEvents CoTipo As System.Windows.Forms.ComboBox
    Public WithEvents TNombre As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
