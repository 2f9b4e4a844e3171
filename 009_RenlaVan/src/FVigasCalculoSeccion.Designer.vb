<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVigasCalculoSeccion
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
        Me.TInforme = New System.Windows.Forms.TextBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TInforme
        '
        Me.TInforme.Location = New System.Drawing.Point(8, 8)
        Me.TInforme.Name = "TInforme"
        Me.TInforme.Size = New System.Drawing.Size(484, 380)
        Me.TInforme.TabIndex = 0
        Me.TInforme.Multiline = True
        Me.TInforme.ReadOnly = True
        Me.TInforme.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TInforme.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.TInforme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'BCerrar
        '
        Me.BCerrar.Location = New System.Drawing.Point(367, 396)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(125, 28)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "C&errar"
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'FVigasCalculoSeccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 432)
        Me.Controls.Add(Me.TInforme)
        Me.Controls.Add(Me.BCerrar)
        Me.Name = "FVigasCalculoSeccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo de la sección"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TInforme As System.Windows.Forms.TextBox
    Friend WithEvents BCerrar As System.Windows.Forms.Button
End Class
