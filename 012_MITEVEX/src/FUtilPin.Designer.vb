<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUtilPin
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
        Me.LInfo = New System.Windows.Forms.Label()
        Me.TPin = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(12, 9)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(260, 40)
        Me.LInfo.TabIndex = 0
        Me.LInfo.Text = "PIN:"
        '
        'TPin
        '
        Me.TPin.Location = New System.Drawing.Point(12, 52)
        Me.TPin.Name = "TPin"
        Me.TPin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TPin.Size = New System.Drawing.Size(260, 20)
        Me.TPin.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Location = New System.Drawing.Point(86, 84)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(90, 26)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Location = New System.Drawing.Point(182, 84)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(90, 26)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.Text = "Cancelar"
        '
        'FUtilPin
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(284, 120)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.TPin)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FUtilPin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PIN"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents TPin As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
