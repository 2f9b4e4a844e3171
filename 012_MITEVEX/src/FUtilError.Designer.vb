<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUtilError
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
        Me.LMensaje = New System.Windows.Forms.Label()
        Me.TDetalle = New System.Windows.Forms.TextBox()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LMensaje
        '
        Me.LMensaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LMensaje.ForeColor = System.Drawing.Color.DarkRed
        Me.LMensaje.Location = New System.Drawing.Point(12, 9)
        Me.LMensaje.Name = "LMensaje"
        Me.LMensaje.Size = New System.Drawing.Size(460, 60)
        Me.LMensaje.TabIndex = 0
        '
        'TDetalle
        '
        Me.TDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDetalle.Location = New System.Drawing.Point(12, 72)
        Me.TDetalle.Multiline = True
        Me.TDetalle.Name = "TDetalle"
        Me.TDetalle.ReadOnly = True
        Me.TDetalle.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TDetalle.Size = New System.Drawing.Size(460, 150)
        Me.TDetalle.TabIndex = 1
        Me.TDetalle.WordWrap = False
        '
        'BCopiar
        '
        Me.BCopiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCopiar.Location = New System.Drawing.Point(12, 230)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(90, 26)
        Me.BCopiar.TabIndex = 2
        Me.BCopiar.Text = "Copiar"
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.Location = New System.Drawing.Point(382, 230)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "Aceptar"
        '
        'FUtilError
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BAceptar
        Me.ClientSize = New System.Drawing.Size(484, 266)
        Me.Controls.Add(Me.LMensaje)
        Me.Controls.Add(Me.TDetalle)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.BAceptar)
        Me.MinimizeBox = False
        Me.Name = "FUtilError"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LMensaje As System.Windows.Forms.Label
    Friend WithEvents TDetalle As System.Windows.Forms.TextBox
    Friend WithEvents BCopiar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
End Class
