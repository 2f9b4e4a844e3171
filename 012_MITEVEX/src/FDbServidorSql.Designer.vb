<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDbServidorSql
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDbServidorSql))
        Me.GrDatos = New System.Windows.Forms.GroupBox
        Me.CoServidor = New System.Windows.Forms.ComboBox
        Me.CoBaseDatos = New System.Windows.Forms.ComboBox
        Me.LinkInfo = New System.Windows.Forms.LinkLabel
        Me.RaWindows = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.GrSql = New System.Windows.Forms.GroupBox
        Me.TPassword = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TUsuario = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.RaSql = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.BCrearBase = New System.Windows.Forms.Button
        Me.BCancelar = New System.Windows.Forms.Button
        Me.BAceptar = New System.Windows.Forms.Button
        Me.GrDatos.SuspendLayout()
        Me.GrSql.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.CoServidor)
        Me.GrDatos.Controls.Add(Me.CoBaseDatos)
        Me.GrDatos.Controls.Add(Me.LinkInfo)
        Me.GrDatos.Controls.Add(Me.RaWindows)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Controls.Add(Me.GrSql)
        Me.GrDatos.Controls.Add(Me.RaSql)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.BCrearBase)
        Me.GrDatos.Location = New System.Drawing.Point(12, 12)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(431, 223)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.TabStop = False
        '
        'CoServidor
        '
        Me.CoServidor.FormattingEnabled = True
        Me.CoServidor.Location = New System.Drawing.Point(105, 19)
        Me.CoServidor.Name = "CoServidor"
        Me.CoServidor.Size = New System.Drawing.Size(189, 21)
        Me.CoServidor.TabIndex = 1
        '
        'CoBaseDatos
        '
        Me.CoBaseDatos.FormattingEnabled = True
        Me.CoBaseDatos.Location = New System.Drawing.Point(105, 48)
        Me.CoBaseDatos.Name = "CoBaseDatos"
        Me.CoBaseDatos.Size = New System.Drawing.Size(189, 21)
        Me.CoBaseDatos.TabIndex = 3
        '
        'LinkInfo
        '
        Me.LinkInfo.AutoSize = True
        Me.LinkInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LinkInfo.Location = New System.Drawing.Point(80, 188)
        Me.LinkInfo.Name = "LinkInfo"
        Me.LinkInfo.Size = New System.Drawing.Size(288, 13)
        Me.LinkInfo.TabIndex = 8
        Me.LinkInfo.TabStop = True
        Me.LinkInfo.Text = "Pulse aquí si no es capaz de conectar con su servidor SQL"
        Me.LinkInfo.Visible = False
        '
        'RaWindows
        '
        Me.RaWindows.AutoSize = True
        Me.RaWindows.BackColor = System.Drawing.SystemColors.Control
        Me.RaWindows.Checked = True
        Me.RaWindows.Location = New System.Drawing.Point(28, 129)
        Me.RaWindows.Name = "RaWindows"
        Me.RaWindows.Size = New System.Drawing.Size(142, 17)
        Me.RaWindows.TabIndex = 6
        Me.RaWindows.TabStop = True
        Me.RaWindows.Text = "Autentificación &Windows"
        Me.RaWindows.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ser&vidor SQL"
        '
        'GrSql
        '
        Me.GrSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrSql.BackColor = System.Drawing.SystemColors.Control
        Me.GrSql.Controls.Add(Me.TPassword)
        Me.GrSql.Controls.Add(Me.Label4)
        Me.GrSql.Controls.Add(Me.TUsuario)
        Me.GrSql.Controls.Add(Me.Label3)
        Me.GrSql.Location = New System.Drawing.Point(177, 86)
        Me.GrSql.Name = "GrSql"
        Me.GrSql.Size = New System.Drawing.Size(233, 89)
        Me.GrSql.TabIndex = 7
        Me.GrSql.TabStop = False
        Me.GrSql.Text = "Autentificación SQL"
        Me.GrSql.Visible = False
        '
        'TPassword
        '
        Me.TPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPassword.Location = New System.Drawing.Point(80, 54)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.Size = New System.Drawing.Size(144, 20)
        Me.TPassword.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(13, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Contraseña"
        '
        'TUsuario
        '
        Me.TUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUsuario.Location = New System.Drawing.Point(80, 28)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(144, 20)
        Me.TUsuario.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(13, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "&Usuario"
        '
        'RaSql
        '
        Me.RaSql.AutoSize = True
        Me.RaSql.BackColor = System.Drawing.SystemColors.Control
        Me.RaSql.Location = New System.Drawing.Point(28, 106)
        Me.RaSql.Name = "RaSql"
        Me.RaSql.Size = New System.Drawing.Size(119, 17)
        Me.RaSql.TabIndex = 5
        Me.RaSql.Text = "Autentificación &SQL"
        Me.RaSql.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Base de datos"
        '
        'BCrearBase
        '
        Me.BCrearBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCrearBase.BackColor = System.Drawing.SystemColors.Control
        Me.BCrearBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCrearBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCrearBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCrearBase.Image = CType(resources.GetObject("BCrearBase.Image"), System.Drawing.Image)
        Me.BCrearBase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCrearBase.Location = New System.Drawing.Point(310, 46)
        Me.BCrearBase.Name = "BCrearBase"
        Me.BCrearBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCrearBase.Size = New System.Drawing.Size(105, 26)
        Me.BCrearBase.TabIndex = 4
        Me.BCrearBase.TabStop = False
        Me.BCrearBase.Text = "&Nueva BBDD"
        Me.BCrearBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCrearBase.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(248, 242)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(93, 33)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(115, 242)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(93, 33)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FDbServidorSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 287)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.GrDatos)
        Me.KeyPreview = True
        Me.Name = "FDbServidorSql"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datos de la conexión a servidor SQL"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrSql.ResumeLayout(False)
        Me.GrSql.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents CoServidor As System.Windows.Forms.ComboBox
    Friend WithEvents CoBaseDatos As System.Windows.Forms.ComboBox
    Friend WithEvents LinkInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents RaWindows As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrSql As System.Windows.Forms.GroupBox
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RaSql As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents BCrearBase As System.Windows.Forms.Button
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
End Class
