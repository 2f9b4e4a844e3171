<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLogCfg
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.LDias = New System.Windows.Forms.Label()
        Me.TDias = New System.Windows.Forms.TextBox()
        Me.LNumeroRegistros = New System.Windows.Forms.Label()
        Me.TNumeroRegistros = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(320, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'LDias
        '
        Me.LDias.AutoSize = True
        Me.LDias.Location = New System.Drawing.Point(12, 44)
        Me.LDias.Name = "LDias"
        Me.LDias.Size = New System.Drawing.Size(150, 13)
        Me.LDias.TabIndex = 0
        Me.LDias.Text = "Días que se conservan (mín. 30)"
        '
        'TDias
        '
        Me.TDias.Location = New System.Drawing.Point(210, 41)
        Me.TDias.Name = "TDias"
        Me.TDias.Size = New System.Drawing.Size(90, 20)
        Me.TDias.TabIndex = 1
        Me.TDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LNumeroRegistros
        '
        Me.LNumeroRegistros.AutoSize = True
        Me.LNumeroRegistros.Location = New System.Drawing.Point(12, 70)
        Me.LNumeroRegistros.Name = "LNumeroRegistros"
        Me.LNumeroRegistros.Size = New System.Drawing.Size(180, 13)
        Me.LNumeroRegistros.TabIndex = 2
        Me.LNumeroRegistros.Text = "Número de registros (mín. 5000)"
        '
        'TNumeroRegistros
        '
        Me.TNumeroRegistros.Location = New System.Drawing.Point(210, 67)
        Me.TNumeroRegistros.Name = "TNumeroRegistros"
        Me.TNumeroRegistros.Size = New System.Drawing.Size(90, 20)
        Me.TNumeroRegistros.TabIndex = 3
        Me.TNumeroRegistros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FLogCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 102)
        Me.ControlBox = False
        Me.Controls.Add(Me.TNumeroRegistros)
        Me.Controls.Add(Me.LNumeroRegistros)
        Me.Controls.Add(Me.TDias)
        Me.Controls.Add(Me.LDias)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "FLogCfg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración del log"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LDias As System.Windows.Forms.Label
    Friend WithEvents TDias As System.Windows.Forms.TextBox
    Friend WithEvents LNumeroRegistros As System.Windows.Forms.Label
    Friend WithEvents TNumeroRegistros As System.Windows.Forms.TextBox
End Class
