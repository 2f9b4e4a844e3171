<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRotulas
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
        Me.ChRotulaInicio = New System.Windows.Forms.CheckBox()
        Me.ChRotulaFinal = New System.Windows.Forms.CheckBox()
        Me.TExcNNeg = New System.Windows.Forms.TextBox()
        Me.TExcNPos = New System.Windows.Forms.TextBox()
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
        'ChRotulaInicio
        '
        Me.ChRotulaInicio.Name = "ChRotulaInicio"
        Me.ChRotulaInicio.Text = "Rótula en el nudo inicial"
        Me.ChRotulaInicio.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChRotulaInicio)
        Me.Tabla.SetColumnSpan(Me.ChRotulaInicio, 2)
        '
        'ChRotulaFinal
        '
        Me.ChRotulaFinal.Name = "ChRotulaFinal"
        Me.ChRotulaFinal.Text = "Rótula en el nudo final"
        Me.ChRotulaFinal.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChRotulaFinal)
        Me.Tabla.SetColumnSpan(Me.ChRotulaFinal, 2)
        '
        'TExcNNeg
        '
        Me.TExcNNeg.Name = "TExcNNeg"
        Me.TExcNNeg.Size = New System.Drawing.Size(150, 20)
        Me.TExcNNeg.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Excentricidad nudo inicial", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TExcNNeg)
        '
        'TExcNPos
        '
        Me.TExcNPos.Name = "TExcNPos"
        Me.TExcNPos.Size = New System.Drawing.Size(150, 20)
        Me.TExcNPos.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Excentricidad nudo final", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TExcNPos)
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
        'FRotulas
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 210)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRotulas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rótulas"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ChRotulaInicio As System.Windows.Forms.CheckBox
    Friend WithEvents ChRotulaFinal As System.Windows.Forms.CheckBox
    Friend WithEvents TExcNNeg As System.Windows.Forms.TextBox
    Friend WithEvents TExcNPos As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
