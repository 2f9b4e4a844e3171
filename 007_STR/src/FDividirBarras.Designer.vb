<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDividirBarras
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
        Me.RaPartes = New System.Windows.Forms.RadioButton()
        Me.TPartes = New System.Windows.Forms.TextBox()
        Me.RaDistancia = New System.Windows.Forms.RadioButton()
        Me.TDistancia = New System.Windows.Forms.TextBox()
        Me.RaDos = New System.Windows.Forms.RadioButton()
        Me.TX = New System.Windows.Forms.TextBox()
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
        'RaPartes
        '
        Me.RaPartes.Name = "RaPartes"
        Me.RaPartes.Text = "En partes iguales"
        Me.RaPartes.AutoSize = True
        Me.Tabla.Controls.Add(Me.RaPartes)
        Me.Tabla.SetColumnSpan(Me.RaPartes, 2)
        '
        'TPartes
        '
        Me.TPartes.Name = "TPartes"
        Me.TPartes.Size = New System.Drawing.Size(150, 20)
        Me.TPartes.Text = "2"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Número de partes", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TPartes)
        '
        'RaDistancia
        '
        Me.RaDistancia.Name = "RaDistancia"
        Me.RaDistancia.Text = "En tramos de longitud"
        Me.RaDistancia.AutoSize = True
        Me.Tabla.Controls.Add(Me.RaDistancia)
        Me.Tabla.SetColumnSpan(Me.RaDistancia, 2)
        '
        'TDistancia
        '
        Me.TDistancia.Name = "TDistancia"
        Me.TDistancia.Size = New System.Drawing.Size(150, 20)
        Me.TDistancia.Text = "1"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Longitud del tramo", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TDistancia)
        '
        'RaDos
        '
        Me.RaDos.Name = "RaDos"
        Me.RaDos.Text = "En dos, a la distancia del nudo inicial"
        Me.RaDos.AutoSize = True
        Me.Tabla.Controls.Add(Me.RaDos)
        Me.Tabla.SetColumnSpan(Me.RaDos, 2)
        '
        'TX
        '
        Me.TX.Name = "TX"
        Me.TX.Size = New System.Drawing.Size(150, 20)
        Me.TX.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Distancia", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TX)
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
        'FDividirBarras
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 270)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDividirBarras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dividir barras"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents RaPartes As System.Windows.Forms.RadioButton
    Friend WithEvents TPartes As System.Windows.Forms.TextBox
    Friend WithEvents RaDistancia As System.Windows.Forms.RadioButton
    Friend WithEvents TDistancia As System.Windows.Forms.TextBox
    Friend WithEvents RaDos As System.Windows.Forms.RadioButton
    Friend WithEvents TX As System.Windows.Forms.TextBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
