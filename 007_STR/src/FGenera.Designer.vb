<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGenera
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
        Me.TVanosX = New System.Windows.Forms.TextBox()
        Me.TLuzX = New System.Windows.Forms.TextBox()
        Me.TVanosY = New System.Windows.Forms.TextBox()
        Me.TLuzY = New System.Windows.Forms.TextBox()
        Me.TPlantas = New System.Windows.Forms.TextBox()
        Me.TAltura = New System.Windows.Forms.TextBox()
        Me.TSeccionPilares = New System.Windows.Forms.TextBox()
        Me.TSeccionVigas = New System.Windows.Forms.TextBox()
        Me.ChEmpotrar = New System.Windows.Forms.CheckBox()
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
        'TVanosX
        '
        Me.TVanosX.Name = "TVanosX"
        Me.TVanosX.Size = New System.Drawing.Size(150, 20)
        Me.TVanosX.Text = "1"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Vanos en X", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TVanosX)
        '
        'TLuzX
        '
        Me.TLuzX.Name = "TLuzX"
        Me.TLuzX.Size = New System.Drawing.Size(150, 20)
        Me.TLuzX.Text = "5"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Luz en X", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TLuzX)
        '
        'TVanosY
        '
        Me.TVanosY.Name = "TVanosY"
        Me.TVanosY.Size = New System.Drawing.Size(150, 20)
        Me.TVanosY.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Vanos en Y", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TVanosY)
        '
        'TLuzY
        '
        Me.TLuzY.Name = "TLuzY"
        Me.TLuzY.Size = New System.Drawing.Size(150, 20)
        Me.TLuzY.Text = "5"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Luz en Y", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TLuzY)
        '
        'TPlantas
        '
        Me.TPlantas.Name = "TPlantas"
        Me.TPlantas.Size = New System.Drawing.Size(150, 20)
        Me.TPlantas.Text = "1"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Plantas", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TPlantas)
        '
        'TAltura
        '
        Me.TAltura.Name = "TAltura"
        Me.TAltura.Size = New System.Drawing.Size(150, 20)
        Me.TAltura.Text = "3"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Altura de planta", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TAltura)
        '
        'TSeccionPilares
        '
        Me.TSeccionPilares.Name = "TSeccionPilares"
        Me.TSeccionPilares.Size = New System.Drawing.Size(150, 20)
        Me.TSeccionPilares.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Sección de pilares", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TSeccionPilares)
        '
        'TSeccionVigas
        '
        Me.TSeccionVigas.Name = "TSeccionVigas"
        Me.TSeccionVigas.Size = New System.Drawing.Size(150, 20)
        Me.TSeccionVigas.Text = "0"
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Sección de vigas", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TSeccionVigas)
        '
        'ChEmpotrar
        '
        Me.ChEmpotrar.Name = "ChEmpotrar"
        Me.ChEmpotrar.Text = "Empotrar los pies de los pilares"
        Me.ChEmpotrar.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChEmpotrar)
        Me.Tabla.SetColumnSpan(Me.ChEmpotrar, 2)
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
        'FGenera
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 360)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FGenera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generación automática"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TVanosX As System.Windows.Forms.TextBox
    Friend WithEvents TLuzX As System.Windows.Forms.TextBox
    Friend WithEvents TVanosY As System.Windows.Forms.TextBox
    Friend WithEvents TLuzY As System.Windows.Forms.TextBox
    Friend WithEvents TPlantas As System.Windows.Forms.TextBox
    Friend WithEvents TAltura As System.Windows.Forms.TextBox
    Friend WithEvents TSeccionPilares As System.Windows.Forms.TextBox
    Friend WithEvents TSeccionVigas As System.Windows.Forms.TextBox
    Friend WithEvents ChEmpotrar As System.Windows.Forms.CheckBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
