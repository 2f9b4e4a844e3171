<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUtilMensajes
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TMensaje = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TMensaje
        '
        Me.TMensaje.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TMensaje.BackColor = System.Drawing.SystemColors.Control
        Me.TMensaje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TMensaje.Location = New System.Drawing.Point(12, 12)
        Me.TMensaje.Multiline = True
        Me.TMensaje.Name = "TMensaje"
        Me.TMensaje.ReadOnly = True
        Me.TMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TMensaje.Size = New System.Drawing.Size(400, 110)
        Me.TMensaje.TabIndex = 1
        Me.TMensaje.TabStop = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom, System.Windows.Forms.AnchorStyles)
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Location = New System.Drawing.Point(167, 130)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        '
        'FUtilMensajes
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BAceptar
        Me.ClientSize = New System.Drawing.Size(424, 166)
        Me.Controls.Add(Me.TMensaje)
        Me.Controls.Add(Me.BAceptar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FUtilMensajes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mensaje"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TMensaje As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
End Class
