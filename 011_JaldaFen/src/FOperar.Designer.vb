<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOperar
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.FrDatos = New System.Windows.Forms.GroupBox()
        Me.TCoefJx = New System.Windows.Forms.TextBox()
        Me.TCoefIz = New System.Windows.Forms.TextBox()
        Me.TCoefIy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.FrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(195, 169)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 13
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(72, 169)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(95, 33)
        Me.BAceptar.TabIndex = 12
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FrDatos
        '
        Me.FrDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FrDatos.Controls.Add(Me.TCoefJx)
        Me.FrDatos.Controls.Add(Me.TCoefIz)
        Me.FrDatos.Controls.Add(Me.TCoefIy)
        Me.FrDatos.Controls.Add(Me.Label3)
        Me.FrDatos.Controls.Add(Me.Label2)
        Me.FrDatos.Controls.Add(Me.Label1)
        Me.FrDatos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDatos.Location = New System.Drawing.Point(8, 8)
        Me.FrDatos.Name = "FrDatos"
        Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDatos.Size = New System.Drawing.Size(323, 101)
        Me.FrDatos.TabIndex = 10
        Me.FrDatos.TabStop = False
        '
        'TCoefJx
        '
        Me.TCoefJx.AcceptsReturn = True
        Me.TCoefJx.BackColor = System.Drawing.SystemColors.Window
        Me.TCoefJx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoefJx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCoefJx.Location = New System.Drawing.Point(161, 66)
        Me.TCoefJx.MaxLength = 0
        Me.TCoefJx.Name = "TCoefJx"
        Me.TCoefJx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCoefJx.Size = New System.Drawing.Size(77, 20)
        Me.TCoefJx.TabIndex = 6
        Me.TCoefJx.Text = "1"
        '
        'TCoefIz
        '
        Me.TCoefIz.AcceptsReturn = True
        Me.TCoefIz.BackColor = System.Drawing.SystemColors.Window
        Me.TCoefIz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoefIz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCoefIz.Location = New System.Drawing.Point(161, 43)
        Me.TCoefIz.MaxLength = 0
        Me.TCoefIz.Name = "TCoefIz"
        Me.TCoefIz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCoefIz.Size = New System.Drawing.Size(77, 20)
        Me.TCoefIz.TabIndex = 4
        Me.TCoefIz.Text = "1"
        '
        'TCoefIy
        '
        Me.TCoefIy.AcceptsReturn = True
        Me.TCoefIy.BackColor = System.Drawing.SystemColors.Window
        Me.TCoefIy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCoefIy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCoefIy.Location = New System.Drawing.Point(161, 20)
        Me.TCoefIy.MaxLength = 0
        Me.TCoefIy.Name = "TCoefIy"
        Me.TCoefIy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCoefIy.Size = New System.Drawing.Size(77, 20)
        Me.TCoefIy.TabIndex = 2
        Me.TCoefIy.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(77, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Coeficiente Jx"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(77, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Coeficiente Iz"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(77, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Coeficiente Iy"
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(45, 112)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(245, 53)
        Me.LInfo.TabIndex = 11
        Me.LInfo.Text = "Al modificar las propiedades de las secciones seleccionadas, se quitará el check " &
    "de recalcular propiedades en función de la geometría."
        '
        'FOperar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(343, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrDatos)
        Me.Controls.Add(Me.LInfo)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOperar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Operar secciones seleccionadas"
        Me.FrDatos.ResumeLayout(False)
        Me.FrDatos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents FrDatos As System.Windows.Forms.GroupBox
    Public WithEvents TCoefJx As System.Windows.Forms.TextBox
    Public WithEvents TCoefIz As System.Windows.Forms.TextBox
    Public WithEvents TCoefIy As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LInfo As System.Windows.Forms.Label
#End Region

End Class
