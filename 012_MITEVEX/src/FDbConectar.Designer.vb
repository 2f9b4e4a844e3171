<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FDbConectar
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RaSQLite = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.LUsuario = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.LEmpresa = New System.Windows.Forms.Label()
        Me.RaStrWS = New System.Windows.Forms.RadioButton()
        Me.CoCadenaConexion = New System.Windows.Forms.ComboBox()
        Me.OMySql = New System.Windows.Forms.RadioButton()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.OOracle = New System.Windows.Forms.RadioButton()
        Me.L_L = New System.Windows.Forms.Label()
        Me.OOdbc = New System.Windows.Forms.RadioButton()
        Me.OSql = New System.Windows.Forms.RadioButton()
        Me.L_D = New System.Windows.Forms.Label()
        Me.OOleDb = New System.Windows.Forms.RadioButton()
        Me.BBuscarArchivo = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancel_16x16
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BCancelar.Location = New System.Drawing.Point(321, 250)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(84, 33)
        Me.BCancelar.TabIndex = 5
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
        Me.BAceptar.Image = My.Resources.Resources.Ok_16x16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BAceptar.Location = New System.Drawing.Point(189, 250)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(94, 33)
        Me.BAceptar.TabIndex = 4
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(590, 222)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RaSQLite)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TUsuario)
        Me.TabPage1.Controls.Add(Me.LUsuario)
        Me.TabPage1.Controls.Add(Me.TEmpresa)
        Me.TabPage1.Controls.Add(Me.LEmpresa)
        Me.TabPage1.Controls.Add(Me.RaStrWS)
        Me.TabPage1.Controls.Add(Me.CoCadenaConexion)
        Me.TabPage1.Controls.Add(Me.OMySql)
        Me.TabPage1.Controls.Add(Me.TNombre)
        Me.TabPage1.Controls.Add(Me.OOracle)
        Me.TabPage1.Controls.Add(Me.L_L)
        Me.TabPage1.Controls.Add(Me.OOdbc)
        Me.TabPage1.Controls.Add(Me.OSql)
        Me.TabPage1.Controls.Add(Me.L_D)
        Me.TabPage1.Controls.Add(Me.OOleDb)
        Me.TabPage1.Controls.Add(Me.BBuscarArchivo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(582, 196)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Base de datos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RaSQLite
        '
        Me.RaSQLite.AutoSize = True
        Me.RaSQLite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaSQLite.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RaSQLite.Location = New System.Drawing.Point(479, 16)
        Me.RaSQLite.Name = "RaSQLite"
        Me.RaSQLite.Size = New System.Drawing.Size(55, 17)
        Me.RaSQLite.TabIndex = 16
        Me.RaSQLite.Text = "SQLite"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(88, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Tipo de conexión"
        '
        'TUsuario
        '
        Me.TUsuario.AcceptsReturn = True
        Me.TUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuario.Location = New System.Drawing.Point(122, 144)
        Me.TUsuario.MaxLength = 0
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuario.Size = New System.Drawing.Size(417, 21)
        Me.TUsuario.TabIndex = 14
        '
        'LUsuario
        '
        Me.LUsuario.AutoSize = True
        Me.LUsuario.BackColor = System.Drawing.Color.Transparent
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuario.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LUsuario.Location = New System.Drawing.Point(8, 146)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(102, 13)
        Me.LUsuario.TabIndex = 13
        Me.LUsuario.Text = "Usuario por defecto"
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(122, 118)
        Me.TEmpresa.MaxLength = 0
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(417, 21)
        Me.TEmpresa.TabIndex = 12
        '
        'LEmpresa
        '
        Me.LEmpresa.AutoSize = True
        Me.LEmpresa.BackColor = System.Drawing.Color.Transparent
        Me.LEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpresa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LEmpresa.Location = New System.Drawing.Point(8, 120)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.LEmpresa.TabIndex = 11
        Me.LEmpresa.Text = "Empresa"
        '
        'RaStrWS
        '
        Me.RaStrWS.AutoSize = True
        Me.RaStrWS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaStrWS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RaStrWS.Location = New System.Drawing.Point(418, 16)
        Me.RaStrWS.Name = "RaStrWS"
        Me.RaStrWS.Size = New System.Drawing.Size(54, 17)
        Me.RaStrWS.TabIndex = 5
        Me.RaStrWS.Text = "StrWS"
        '
        'CoCadenaConexion
        '
        Me.CoCadenaConexion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoCadenaConexion.FormattingEnabled = True
        Me.CoCadenaConexion.Location = New System.Drawing.Point(122, 85)
        Me.CoCadenaConexion.Name = "CoCadenaConexion"
        Me.CoCadenaConexion.Size = New System.Drawing.Size(416, 21)
        Me.CoCadenaConexion.TabIndex = 9
        '
        'OMySql
        '
        Me.OMySql.AutoSize = True
        Me.OMySql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OMySql.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OMySql.Location = New System.Drawing.Point(359, 16)
        Me.OMySql.Name = "OMySql"
        Me.OMySql.Size = New System.Drawing.Size(52, 17)
        Me.OMySql.TabIndex = 4
        Me.OMySql.Text = "MySql"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(122, 53)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(417, 21)
        Me.TNombre.TabIndex = 7
        '
        'OOracle
        '
        Me.OOracle.AutoSize = True
        Me.OOracle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OOracle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OOracle.Location = New System.Drawing.Point(298, 16)
        Me.OOracle.Name = "OOracle"
        Me.OOracle.Size = New System.Drawing.Size(55, 17)
        Me.OOracle.TabIndex = 3
        Me.OOracle.Text = "Oracle"
        '
        'L_L
        '
        Me.L_L.AutoSize = True
        Me.L_L.BackColor = System.Drawing.Color.Transparent
        Me.L_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_L.Location = New System.Drawing.Point(8, 55)
        Me.L_L.Name = "L_L"
        Me.L_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L.Size = New System.Drawing.Size(105, 13)
        Me.L_L.TabIndex = 6
        Me.L_L.Text = "Nombre de conexión"
        '
        'OOdbc
        '
        Me.OOdbc.AutoSize = True
        Me.OOdbc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OOdbc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OOdbc.Location = New System.Drawing.Point(233, 16)
        Me.OOdbc.Name = "OOdbc"
        Me.OOdbc.Size = New System.Drawing.Size(52, 17)
        Me.OOdbc.TabIndex = 2
        Me.OOdbc.Text = "ODBC"
        '
        'OSql
        '
        Me.OSql.AutoSize = True
        Me.OSql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OSql.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OSql.Location = New System.Drawing.Point(182, 16)
        Me.OSql.Name = "OSql"
        Me.OSql.Size = New System.Drawing.Size(43, 17)
        Me.OSql.TabIndex = 1
        Me.OSql.Text = "SQL"
        '
        'L_D
        '
        Me.L_D.AutoSize = True
        Me.L_D.BackColor = System.Drawing.Color.Transparent
        Me.L_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_D.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_D.Location = New System.Drawing.Point(8, 88)
        Me.L_D.Name = "L_D"
        Me.L_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_D.Size = New System.Drawing.Size(105, 13)
        Me.L_D.TabIndex = 8
        Me.L_D.Text = "Cadena de conexión"
        '
        'OOleDb
        '
        Me.OOleDb.AutoSize = True
        Me.OOleDb.Checked = True
        Me.OOleDb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OOleDb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OOleDb.Location = New System.Drawing.Point(122, 16)
        Me.OOleDb.Name = "OOleDb"
        Me.OOleDb.Size = New System.Drawing.Size(53, 17)
        Me.OOleDb.TabIndex = 0
        Me.OOleDb.TabStop = True
        Me.OOleDb.Text = "OleDb"
        '
        'BBuscarArchivo
        '
        Me.BBuscarArchivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBuscarArchivo.BackColor = System.Drawing.SystemColors.Control
        Me.BBuscarArchivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBuscarArchivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBuscarArchivo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BBuscarArchivo.Location = New System.Drawing.Point(541, 85)
        Me.BBuscarArchivo.Name = "BBuscarArchivo"
        Me.BBuscarArchivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBuscarArchivo.Size = New System.Drawing.Size(33, 21)
        Me.BBuscarArchivo.TabIndex = 10
        Me.BBuscarArchivo.Text = "..."
        Me.BBuscarArchivo.UseVisualStyleBackColor = False
        '
        'FDbConectar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "FDbConectar"
        Me.Text = "Definición de la conexión a la base de datos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents RaSQLite As RadioButton
    Public WithEvents Label3 As Label
    Public WithEvents TUsuario As TextBox
    Public WithEvents LUsuario As Label
    Public WithEvents TEmpresa As TextBox
    Public WithEvents LEmpresa As Label
    Friend WithEvents RaStrWS As RadioButton
    Friend WithEvents CoCadenaConexion As ComboBox
    Friend WithEvents OMySql As RadioButton
    Public WithEvents TNombre As TextBox
    Friend WithEvents OOracle As RadioButton
    Public WithEvents L_L As Label
    Friend WithEvents OOdbc As RadioButton
    Friend WithEvents OSql As RadioButton
    Public WithEvents L_D As Label
    Friend WithEvents OOleDb As RadioButton
    Public WithEvents BBuscarArchivo As Button
End Class
