<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDbConectar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDbConectar))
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
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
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
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RaSQLite
        '
        resources.ApplyResources(Me.RaSQLite, "RaSQLite")
        Me.RaSQLite.Name = "RaSQLite"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Name = "Label3"
        '
        'TUsuario
        '
        Me.TUsuario.AcceptsReturn = True
        resources.ApplyResources(Me.TUsuario, "TUsuario")
        Me.TUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuario.Name = "TUsuario"
        '
        'LUsuario
        '
        resources.ApplyResources(Me.LUsuario, "LUsuario")
        Me.LUsuario.BackColor = System.Drawing.Color.Transparent
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuario.Name = "LUsuario"
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        resources.ApplyResources(Me.TEmpresa, "TEmpresa")
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Name = "TEmpresa"
        '
        'LEmpresa
        '
        resources.ApplyResources(Me.LEmpresa, "LEmpresa")
        Me.LEmpresa.BackColor = System.Drawing.Color.Transparent
        Me.LEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpresa.Name = "LEmpresa"
        '
        'RaStrWS
        '
        resources.ApplyResources(Me.RaStrWS, "RaStrWS")
        Me.RaStrWS.Name = "RaStrWS"
        '
        'CoCadenaConexion
        '
        resources.ApplyResources(Me.CoCadenaConexion, "CoCadenaConexion")
        Me.CoCadenaConexion.FormattingEnabled = True
        Me.CoCadenaConexion.Name = "CoCadenaConexion"
        '
        'OMySql
        '
        resources.ApplyResources(Me.OMySql, "OMySql")
        Me.OMySql.Name = "OMySql"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        resources.ApplyResources(Me.TNombre, "TNombre")
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Name = "TNombre"
        '
        'OOracle
        '
        resources.ApplyResources(Me.OOracle, "OOracle")
        Me.OOracle.Name = "OOracle"
        '
        'L_L
        '
        resources.ApplyResources(Me.L_L, "L_L")
        Me.L_L.BackColor = System.Drawing.Color.Transparent
        Me.L_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L.Name = "L_L"
        '
        'OOdbc
        '
        resources.ApplyResources(Me.OOdbc, "OOdbc")
        Me.OOdbc.Name = "OOdbc"
        '
        'OSql
        '
        resources.ApplyResources(Me.OSql, "OSql")
        Me.OSql.Name = "OSql"
        '
        'L_D
        '
        resources.ApplyResources(Me.L_D, "L_D")
        Me.L_D.BackColor = System.Drawing.Color.Transparent
        Me.L_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_D.Name = "L_D"
        '
        'OOleDb
        '
        resources.ApplyResources(Me.OOleDb, "OOleDb")
        Me.OOleDb.Checked = True
        Me.OOleDb.Name = "OOleDb"
        Me.OOleDb.TabStop = True
        '
        'BBuscarArchivo
        '
        resources.ApplyResources(Me.BBuscarArchivo, "BBuscarArchivo")
        Me.BBuscarArchivo.BackColor = System.Drawing.SystemColors.Control
        Me.BBuscarArchivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBuscarArchivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBuscarArchivo.Name = "BBuscarArchivo"
        Me.BBuscarArchivo.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        resources.ApplyResources(Me.BCancelar, "BCancelar")
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = My.Resources.Resources.Cancelar_16
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        resources.ApplyResources(Me.BAceptar, "BAceptar")
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FDbConectar
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "FDbConectar"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents CoCadenaConexion As System.Windows.Forms.ComboBox
    Friend WithEvents OMySql As System.Windows.Forms.RadioButton
    Public WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents OOracle As System.Windows.Forms.RadioButton
    Public WithEvents L_L As System.Windows.Forms.Label
    Friend WithEvents OOdbc As System.Windows.Forms.RadioButton
    Friend WithEvents OSql As System.Windows.Forms.RadioButton
    Public WithEvents L_D As System.Windows.Forms.Label
    Friend WithEvents OOleDb As System.Windows.Forms.RadioButton
    Public WithEvents BBuscarArchivo As System.Windows.Forms.Button
    Friend WithEvents RaStrWS As System.Windows.Forms.RadioButton
    Public WithEvents TUsuario As System.Windows.Forms.TextBox
    Public WithEvents LUsuario As System.Windows.Forms.Label
    Public WithEvents TEmpresa As System.Windows.Forms.TextBox
    Public WithEvents LEmpresa As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RaSQLite As System.Windows.Forms.RadioButton

End Class
