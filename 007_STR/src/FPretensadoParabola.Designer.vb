<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPretensadoParabola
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
        Me.Tabla = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.TZ0 = New System.Windows.Forms.TextBox()
        Me.TZ1 = New System.Windows.Forms.TextBox()
        Me.TZ2 = New System.Windows.Forms.TextBox()
        Me.TZ3 = New System.Windows.Forms.TextBox()
        Me.TTramos = New System.Windows.Forms.TextBox()
        Me.TFuerza = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Tabla.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tabla
        '
        Me.Tabla.ColumnCount = 2
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tabla.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tabla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabla.Padding = New System.Windows.Forms.Padding(8)
        Me.Tabla.Name = "Tabla"
        '
        'TZ0
        '
        Me.TZ0.Name = "TZ0"
        Me.TZ0.Size = New System.Drawing.Size(150, 20)
        Me.TZ0.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "z en x = 0", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TZ0)
        '
        'TZ1
        '
        Me.TZ1.Name = "TZ1"
        Me.TZ1.Size = New System.Drawing.Size(150, 20)
        Me.TZ1.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "z en x = L/3", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TZ1)
        '
        'TZ2
        '
        Me.TZ2.Name = "TZ2"
        Me.TZ2.Size = New System.Drawing.Size(150, 20)
        Me.TZ2.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "z en x = 2L/3", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TZ2)
        '
        'TZ3
        '
        Me.TZ3.Name = "TZ3"
        Me.TZ3.Size = New System.Drawing.Size(150, 20)
        Me.TZ3.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "z en x = L", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TZ3)
        '
        'TTramos
        '
        Me.TTramos.Name = "TTramos"
        Me.TTramos.Size = New System.Drawing.Size(150, 20)
        Me.TTramos.Text = "10"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Número de tramos rectos", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TTramos)
        '
        'TFuerza
        '
        Me.TFuerza.Name = "TFuerza"
        Me.TFuerza.Size = New System.Drawing.Size(150, 20)
        Me.TFuerza.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Fuerza", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TFuerza)
        '
        'PanelBotones
        '
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PanelBotones.Height = 40
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        '
        'BAceptar
        '
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Size = New System.Drawing.Size(100, 26)
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Size = New System.Drawing.Size(100, 26)
        '
        'FPretensadoParabola
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 270)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPretensadoParabola"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parábola cúbica de pretensado"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TZ0 As System.Windows.Forms.TextBox
    Friend WithEvents TZ1 As System.Windows.Forms.TextBox
    Friend WithEvents TZ2 As System.Windows.Forms.TextBox
    Friend WithEvents TZ3 As System.Windows.Forms.TextBox
    Friend WithEvents TTramos As System.Windows.Forms.TextBox
    Friend WithEvents TFuerza As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
