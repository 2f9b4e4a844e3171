<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLicencia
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
        Me.TLicencia = New System.Windows.Forms.TextBox()
        Me.b_cancel = New System.Windows.Forms.Button()
        Me.b_ok = New System.Windows.Forms.Button()
        Me.ChRecordar = New System.Windows.Forms.CheckBox()
        Me.BRegistrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TLicencia
        '
        Me.TLicencia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLicencia.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLicencia.Location = New System.Drawing.Point(12, 12)
        Me.TLicencia.Multiline = True
        Me.TLicencia.Name = "TLicencia"
        Me.TLicencia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TLicencia.Size = New System.Drawing.Size(635, 404)
        Me.TLicencia.TabIndex = 0
        '
        'b_cancel
        '
        Me.b_cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_cancel.BackColor = System.Drawing.SystemColors.Control
        Me.b_cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.b_cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_cancel.Image = Global.STR.My.Resources.Resources.Cancelar
        Me.b_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.b_cancel.Location = New System.Drawing.Point(377, 422)
        Me.b_cancel.Name = "b_cancel"
        Me.b_cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_cancel.Size = New System.Drawing.Size(91, 33)
        Me.b_cancel.TabIndex = 8
        Me.b_cancel.Tag = "&No aceptar"
        Me.b_cancel.Text = "&No aceptar"
        Me.b_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b_cancel.UseVisualStyleBackColor = False
        '
        'b_ok
        '
        Me.b_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_ok.BackColor = System.Drawing.SystemColors.Control
        Me.b_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_ok.Image = Global.STR.My.Resources.Resources.Aceptar_16
        Me.b_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.b_ok.Location = New System.Drawing.Point(232, 422)
        Me.b_ok.Name = "b_ok"
        Me.b_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_ok.Size = New System.Drawing.Size(91, 33)
        Me.b_ok.TabIndex = 7
        Me.b_ok.Text = "(F3) &Aceptar"
        Me.b_ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b_ok.UseVisualStyleBackColor = False
        '
        'ChRecordar
        '
        Me.ChRecordar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ChRecordar.AutoSize = True
        Me.ChRecordar.Location = New System.Drawing.Point(12, 431)
        Me.ChRecordar.Name = "ChRecordar"
        Me.ChRecordar.Size = New System.Drawing.Size(118, 17)
        Me.ChRecordar.TabIndex = 9
        Me.ChRecordar.Text = "No volver a mostrar"
        Me.ChRecordar.UseVisualStyleBackColor = True
        '
        'BRegistrar
        '
        Me.BRegistrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRegistrar.BackColor = System.Drawing.SystemColors.Control
        Me.BRegistrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRegistrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRegistrar.Image = Global.STR.My.Resources.Resources.PropertiesHS
        Me.BRegistrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRegistrar.Location = New System.Drawing.Point(563, 422)
        Me.BRegistrar.Name = "BRegistrar"
        Me.BRegistrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRegistrar.Size = New System.Drawing.Size(84, 33)
        Me.BRegistrar.TabIndex = 10
        Me.BRegistrar.Text = "&Registrar"
        Me.BRegistrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRegistrar.UseVisualStyleBackColor = False
        '
        'FLicencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 465)
        Me.ControlBox = False
        Me.Controls.Add(Me.BRegistrar)
        Me.Controls.Add(Me.ChRecordar)
        Me.Controls.Add(Me.b_cancel)
        Me.Controls.Add(Me.b_ok)
        Me.Controls.Add(Me.TLicencia)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FLicencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Licencia de uso"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TLicencia As System.Windows.Forms.TextBox
    Public WithEvents b_cancel As System.Windows.Forms.Button
    Public WithEvents b_ok As System.Windows.Forms.Button
    Friend WithEvents ChRecordar As CheckBox
    Public WithEvents BRegistrar As System.Windows.Forms.Button
End Class
