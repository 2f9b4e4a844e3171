<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLinInfl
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
        Me.TBarra = New System.Windows.Forms.TextBox()
        Me.TDistancia = New System.Windows.Forms.TextBox()
        Me.CoDireccion = New System.Windows.Forms.ComboBox()
        Me.ChLocales = New System.Windows.Forms.CheckBox()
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
        'TBarra
        '
        Me.TBarra.Name = "TBarra"
        Me.TBarra.Size = New System.Drawing.Size(150, 20)
        Me.TBarra.Text = "1"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Barra", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TBarra)
        '
        'TDistancia
        '
        Me.TDistancia.Name = "TDistancia"
        Me.TDistancia.Size = New System.Drawing.Size(150, 20)
        Me.TDistancia.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Distancia al nudo inicial", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TDistancia)
        '
        'CoDireccion
        '
        Me.CoDireccion.Name = "CoDireccion"
        Me.CoDireccion.Size = New System.Drawing.Size(150, 20)
        Me.CoDireccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Dirección de la carga", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.CoDireccion)
        '
        'ChLocales
        '
        Me.ChLocales.Name = "ChLocales"
        Me.ChLocales.Text = "En ejes locales de las barras"
        Me.ChLocales.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChLocales)
        Me.Tabla.SetColumnSpan(Me.ChLocales, 2)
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
        'FLinInfl
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 210)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FLinInfl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Línea de influencia"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TBarra As System.Windows.Forms.TextBox
    Friend WithEvents TDistancia As System.Windows.Forms.TextBox
    Friend WithEvents CoDireccion As System.Windows.Forms.ComboBox
    Friend WithEvents ChLocales As System.Windows.Forms.CheckBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
