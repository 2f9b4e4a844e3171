<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMalla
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
        Me.TPasoX = New System.Windows.Forms.TextBox()
        Me.TPasoY = New System.Windows.Forms.TextBox()
        Me.TPasoZ = New System.Windows.Forms.TextBox()
        Me.TOrigenX = New System.Windows.Forms.TextBox()
        Me.TOrigenY = New System.Windows.Forms.TextBox()
        Me.TOrigenZ = New System.Windows.Forms.TextBox()
        Me.TTamaPunto = New System.Windows.Forms.TextBox()
        Me.ChDimAuto = New System.Windows.Forms.CheckBox()
        Me.TGridMin1 = New System.Windows.Forms.TextBox()
        Me.TGridMax1 = New System.Windows.Forms.TextBox()
        Me.TGridMin2 = New System.Windows.Forms.TextBox()
        Me.TGridMax2 = New System.Windows.Forms.TextBox()
        Me.ChMostrar = New System.Windows.Forms.CheckBox()
        Me.ChAlinear = New System.Windows.Forms.CheckBox()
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
        'TPasoX
        '
        Me.TPasoX.Name = "TPasoX"
        Me.TPasoX.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Paso X", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TPasoX)
        '
        'TPasoY
        '
        Me.TPasoY.Name = "TPasoY"
        Me.TPasoY.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Paso Y", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TPasoY)
        '
        'TPasoZ
        '
        Me.TPasoZ.Name = "TPasoZ"
        Me.TPasoZ.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Paso Z", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TPasoZ)
        '
        'TOrigenX
        '
        Me.TOrigenX.Name = "TOrigenX"
        Me.TOrigenX.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Origen X", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TOrigenX)
        '
        'TOrigenY
        '
        Me.TOrigenY.Name = "TOrigenY"
        Me.TOrigenY.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Origen Y", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TOrigenY)
        '
        'TOrigenZ
        '
        Me.TOrigenZ.Name = "TOrigenZ"
        Me.TOrigenZ.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Origen Z", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TOrigenZ)
        '
        'TTamaPunto
        '
        Me.TTamaPunto.Name = "TTamaPunto"
        Me.TTamaPunto.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Tamaño del punto", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TTamaPunto)
        '
        'ChDimAuto
        '
        Me.ChDimAuto.Name = "ChDimAuto"
        Me.ChDimAuto.Text = "Límites según los nudos"
        Me.ChDimAuto.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChDimAuto)
        Me.Tabla.SetColumnSpan(Me.ChDimAuto, 2)
        '
        'TGridMin1
        '
        Me.TGridMin1.Name = "TGridMin1"
        Me.TGridMin1.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Mínimo eje 1", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TGridMin1)
        '
        'TGridMax1
        '
        Me.TGridMax1.Name = "TGridMax1"
        Me.TGridMax1.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Máximo eje 1", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TGridMax1)
        '
        'TGridMin2
        '
        Me.TGridMin2.Name = "TGridMin2"
        Me.TGridMin2.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Mínimo eje 2", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TGridMin2)
        '
        'TGridMax2
        '
        Me.TGridMax2.Name = "TGridMax2"
        Me.TGridMax2.Size = New System.Drawing.Size(150, 20)
        Me.Tabla.Controls.Add(New System.Windows.Forms.Label With {.Text = "Máximo eje 2", .AutoSize = True, .Anchor = System.Windows.Forms.AnchorStyles.Left})
        Me.Tabla.Controls.Add(Me.TGridMax2)
        '
        'ChMostrar
        '
        Me.ChMostrar.Name = "ChMostrar"
        Me.ChMostrar.Text = "Mostrar la malla"
        Me.ChMostrar.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChMostrar)
        Me.Tabla.SetColumnSpan(Me.ChMostrar, 2)
        '
        'ChAlinear
        '
        Me.ChAlinear.Name = "ChAlinear"
        Me.ChAlinear.Text = "Alinear el puntero a la malla"
        Me.ChAlinear.AutoSize = True
        Me.Tabla.Controls.Add(Me.ChAlinear)
        Me.Tabla.SetColumnSpan(Me.ChAlinear, 2)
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
        'FMalla
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(360, 510)
        Me.Controls.Add(Me.Tabla)
        Me.Controls.Add(Me.PanelBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMalla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Malla"
        Me.Tabla.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tabla As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TPasoX As System.Windows.Forms.TextBox
    Friend WithEvents TPasoY As System.Windows.Forms.TextBox
    Friend WithEvents TPasoZ As System.Windows.Forms.TextBox
    Friend WithEvents TOrigenX As System.Windows.Forms.TextBox
    Friend WithEvents TOrigenY As System.Windows.Forms.TextBox
    Friend WithEvents TOrigenZ As System.Windows.Forms.TextBox
    Friend WithEvents TTamaPunto As System.Windows.Forms.TextBox
    Friend WithEvents ChDimAuto As System.Windows.Forms.CheckBox
    Friend WithEvents TGridMin1 As System.Windows.Forms.TextBox
    Friend WithEvents TGridMax1 As System.Windows.Forms.TextBox
    Friend WithEvents TGridMin2 As System.Windows.Forms.TextBox
    Friend WithEvents TGridMax2 As System.Windows.Forms.TextBox
    Friend WithEvents ChMostrar As System.Windows.Forms.CheckBox
    Friend WithEvents ChAlinear As System.Windows.Forms.CheckBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
End Class
