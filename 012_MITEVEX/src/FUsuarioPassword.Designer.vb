<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUsuarioPassword
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LPassword As System.Windows.Forms.Label
    Friend WithEvents LConfirmar As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents TConfirmar As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LPassword = New System.Windows.Forms.Label()
        Me.LConfirmar = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.TConfirmar = New System.Windows.Forms.TextBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(37, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuario"
        '
        'LPassword
        '
        Me.LPassword.AutoSize = True
        Me.LPassword.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPassword.Location = New System.Drawing.Point(37, 75)
        Me.LPassword.Name = "LPassword"
        Me.LPassword.Size = New System.Drawing.Size(61, 13)
        Me.LPassword.TabIndex = 2
        Me.LPassword.Text = "Contraseña"
        '
        'LConfirmar
        '
        Me.LConfirmar.AutoSize = True
        Me.LConfirmar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LConfirmar.Location = New System.Drawing.Point(37, 99)
        Me.LConfirmar.Name = "LConfirmar"
        Me.LConfirmar.Size = New System.Drawing.Size(107, 13)
        Me.LConfirmar.TabIndex = 4
        Me.LConfirmar.Text = "Confirmar contraseña"
        '
        'TPassword
        '
        Me.TPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPassword.Location = New System.Drawing.Point(153, 71)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TPassword.Size = New System.Drawing.Size(220, 23)
        Me.TPassword.TabIndex = 3
        '
        'TConfirmar
        '
        Me.TConfirmar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TConfirmar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TConfirmar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TConfirmar.Location = New System.Drawing.Point(153, 95)
        Me.TConfirmar.Name = "TConfirmar"
        Me.TConfirmar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8362)
        Me.TConfirmar.Size = New System.Drawing.Size(220, 23)
        Me.TConfirmar.TabIndex = 5
        '
        'LInfo
        '
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(153, 120)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(220, 25)
        Me.LInfo.TabIndex = 6
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(398, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.MITEVEX.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.MITEVEX.My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'TUsuario
        '
        Me.TUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUsuario.Location = New System.Drawing.Point(153, 47)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(220, 23)
        Me.TUsuario.TabIndex = 1
        '
        'FUsuarioPassword
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(398, 154)
        Me.ControlBox = False
        Me.Controls.Add(Me.TUsuario)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.TConfirmar)
        Me.Controls.Add(Me.TPassword)
        Me.Controls.Add(Me.LConfirmar)
        Me.Controls.Add(Me.LPassword)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FUsuarioPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restauración de contraseña"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
