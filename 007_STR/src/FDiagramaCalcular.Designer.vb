<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDiagramaCalcular
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents B_CANCELAR As System.Windows.Forms.Button
    Friend WithEvents p_d As System.Windows.Forms.Label
    Friend WithEvents p2 As System.Windows.Forms.Label
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.B_CANCELAR = New System.Windows.Forms.Button()
        Me.p_d = New System.Windows.Forms.Label()
        Me.p2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'B_CANCELAR
        '
        Me.B_CANCELAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CANCELAR.BackColor = System.Drawing.SystemColors.Control
        Me.B_CANCELAR.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.B_CANCELAR.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_CANCELAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_CANCELAR.Location = New System.Drawing.Point(4, 77)
        Me.B_CANCELAR.Name = "B_CANCELAR"
        Me.B_CANCELAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_CANCELAR.Size = New System.Drawing.Size(124, 29)
        Me.B_CANCELAR.TabIndex = 5
        Me.B_CANCELAR.Text = "&Cancelar"
        Me.B_CANCELAR.UseVisualStyleBackColor = False
        '
        'p_d
        '
        Me.p_d.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p_d.BackColor = System.Drawing.SystemColors.Control
        Me.p_d.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_d.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_d.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_d.Location = New System.Drawing.Point(4, 5)
        Me.p_d.Name = "p_d"
        Me.p_d.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_d.Size = New System.Drawing.Size(124, 65)
        Me.p_d.TabIndex = 4
        '
        'p2
        '
        Me.p2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p2.BackColor = System.Drawing.SystemColors.Control
        Me.p2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p2.Cursor = System.Windows.Forms.Cursors.Default
        Me.p2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p2.Location = New System.Drawing.Point(4, 113)
        Me.p2.Name = "p2"
        Me.p2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p2.Size = New System.Drawing.Size(124, 21)
        Me.p2.TabIndex = 3
        Me.p2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FDiagramaCalcular
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(131, 196)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_CANCELAR)
        Me.Controls.Add(Me.p_d)
        Me.Controls.Add(Me.p2)
        Me.Name = "FDiagramaCalcular"
        Me.Text = "Diagrama"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
