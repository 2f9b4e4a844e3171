<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicenciasServidor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicenciasServidor))
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.BActivar = New System.Windows.Forms.Button()
        Me.TVersion = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.BCodigo = New System.Windows.Forms.Button()
        Me.THash = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.LPassword = New System.Windows.Forms.Label()
        Me.TVersionSql = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TServidorSql = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TNumeroLicencias = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TFechaBaja = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TFechaAlta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TPrograma = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabUsuarios = New System.Windows.Forms.TabPage()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RellenaLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TerminalServer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabLicencia = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LInfo = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_BorrarTodas = New System.Windows.Forms.ToolStripButton()
        Me.GrDatos.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabUsuarios.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabLicencia.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.BActivar)
        Me.GrDatos.Controls.Add(Me.TVersion)
        Me.GrDatos.Controls.Add(Me.Label10)
        Me.GrDatos.Controls.Add(Me.Label8)
        Me.GrDatos.Controls.Add(Me.TCodigo)
        Me.GrDatos.Controls.Add(Me.BCodigo)
        Me.GrDatos.Controls.Add(Me.THash)
        Me.GrDatos.Controls.Add(Me.Label9)
        Me.GrDatos.Controls.Add(Me.TPassword)
        Me.GrDatos.Controls.Add(Me.LPassword)
        Me.GrDatos.Controls.Add(Me.TVersionSql)
        Me.GrDatos.Controls.Add(Me.Label7)
        Me.GrDatos.Controls.Add(Me.TServidorSql)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Controls.Add(Me.TNumeroLicencias)
        Me.GrDatos.Controls.Add(Me.Label5)
        Me.GrDatos.Controls.Add(Me.TFechaBaja)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.TFechaAlta)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.TPrograma)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.TId)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(6, 36)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(599, 261)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.TabStop = False
        '
        'BActivar
        '
        Me.BActivar.Enabled = False
        Me.BActivar.Location = New System.Drawing.Point(469, 201)
        Me.BActivar.Name = "BActivar"
        Me.BActivar.Size = New System.Drawing.Size(119, 23)
        Me.BActivar.TabIndex = 23
        Me.BActivar.Text = "Activar"
        Me.BActivar.UseVisualStyleBackColor = True
        '
        'TVersion
        '
        Me.TVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TVersion.Enabled = False
        Me.TVersion.Location = New System.Drawing.Point(514, 48)
        Me.TVersion.Name = "TVersion"
        Me.TVersion.Size = New System.Drawing.Size(74, 20)
        Me.TVersion.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(466, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Versión"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Código"
        '
        'TCodigo
        '
        Me.TCodigo.Enabled = False
        Me.TCodigo.Location = New System.Drawing.Point(98, 203)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TCodigo.TabIndex = 15
        '
        'BCodigo
        '
        Me.BCodigo.Image = My.Resources.Resources.RehacerLista_16
        Me.BCodigo.Location = New System.Drawing.Point(204, 201)
        Me.BCodigo.Name = "BCodigo"
        Me.BCodigo.Size = New System.Drawing.Size(29, 23)
        Me.BCodigo.TabIndex = 16
        Me.BCodigo.UseVisualStyleBackColor = True
        '
        'THash
        '
        Me.THash.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.THash.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.THash.Enabled = False
        Me.THash.Location = New System.Drawing.Point(98, 230)
        Me.THash.Name = "THash"
        Me.THash.Size = New System.Drawing.Size(490, 20)
        Me.THash.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Hash"
        '
        'TPassword
        '
        Me.TPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPassword.Location = New System.Drawing.Point(336, 203)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TPassword.Size = New System.Drawing.Size(124, 20)
        Me.TPassword.TabIndex = 18
        Me.TPassword.Text = "NORVEX00"
        '
        'LPassword
        '
        Me.LPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPassword.AutoSize = True
        Me.LPassword.Location = New System.Drawing.Point(273, 206)
        Me.LPassword.Name = "LPassword"
        Me.LPassword.Size = New System.Drawing.Size(61, 13)
        Me.LPassword.TabIndex = 17
        Me.LPassword.Text = "Contraseña"
        '
        'TVersionSql
        '
        Me.TVersionSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVersionSql.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TVersionSql.Enabled = False
        Me.TVersionSql.Location = New System.Drawing.Point(98, 100)
        Me.TVersionSql.Name = "TVersionSql"
        Me.TVersionSql.Size = New System.Drawing.Size(490, 20)
        Me.TVersionSql.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Version SQL"
        '
        'TServidorSql
        '
        Me.TServidorSql.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TServidorSql.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TServidorSql.Enabled = False
        Me.TServidorSql.Location = New System.Drawing.Point(98, 74)
        Me.TServidorSql.Name = "TServidorSql"
        Me.TServidorSql.Size = New System.Drawing.Size(490, 20)
        Me.TServidorSql.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Servidor SQL"
        '
        'TNumeroLicencias
        '
        Me.TNumeroLicencias.Location = New System.Drawing.Point(98, 178)
        Me.TNumeroLicencias.Name = "TNumeroLicencias"
        Me.TNumeroLicencias.Size = New System.Drawing.Size(100, 20)
        Me.TNumeroLicencias.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Nº de licencias"
        '
        'TFechaBaja
        '
        Me.TFechaBaja.Location = New System.Drawing.Point(98, 152)
        Me.TFechaBaja.Name = "TFechaBaja"
        Me.TFechaBaja.Size = New System.Drawing.Size(100, 20)
        Me.TFechaBaja.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Fecha baja"
        '
        'TFechaAlta
        '
        Me.TFechaAlta.Location = New System.Drawing.Point(98, 126)
        Me.TFechaAlta.Name = "TFechaAlta"
        Me.TFechaAlta.Size = New System.Drawing.Size(100, 20)
        Me.TFechaAlta.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Fecha alta"
        '
        'TPrograma
        '
        Me.TPrograma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPrograma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPrograma.Enabled = False
        Me.TPrograma.Location = New System.Drawing.Point(98, 48)
        Me.TPrograma.Name = "TPrograma"
        Me.TPrograma.Size = New System.Drawing.Size(362, 20)
        Me.TPrograma.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Programa"
        '
        'TId
        '
        Me.TId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Enabled = False
        Me.TId.Location = New System.Drawing.Point(98, 22)
        Me.TId.Name = "TId"
        Me.TId.Size = New System.Drawing.Size(100, 20)
        Me.TId.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Id"
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabUsuarios)
        Me.TabC.Controls.Add(Me.TabLicencia)
        Me.TabC.Location = New System.Drawing.Point(12, 13)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(619, 329)
        Me.TabC.TabIndex = 0
        '
        'TabUsuarios
        '
        Me.TabUsuarios.Controls.Add(Me.LV)
        Me.TabUsuarios.Controls.Add(Me.ToolStrip2)
        Me.TabUsuarios.Location = New System.Drawing.Point(4, 22)
        Me.TabUsuarios.Name = "TabUsuarios"
        Me.TabUsuarios.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUsuarios.Size = New System.Drawing.Size(611, 303)
        Me.TabUsuarios.TabIndex = 0
        Me.TabUsuarios.Text = "Usuarios activos"
        Me.TabUsuarios.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.HoverSelection = True
        Me.LV.Location = New System.Drawing.Point(3, 28)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(605, 272)
        Me.LV.TabIndex = 9
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RellenaLista, Me.ToolStripSeparator2, Me.TSB_Borrar, Me.ToolStripSeparator4, Me.TSB_TerminalServer, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(605, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_RellenaLista
        '
        Me.TSB_RellenaLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_RellenaLista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_RellenaLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RellenaLista.Name = "TSB_RellenaLista"
        Me.TSB_RellenaLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_RellenaLista.Text = "(F5) Actualizar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Resources.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(123, 22)
        Me.TSB_Borrar.Text = "Desactivar usuario"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TerminalServer
        '
        Me.TSB_TerminalServer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_TerminalServer.Image = CType(resources.GetObject("TSB_TerminalServer.Image"), System.Drawing.Image)
        Me.TSB_TerminalServer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TerminalServer.Name = "TSB_TerminalServer"
        Me.TSB_TerminalServer.Size = New System.Drawing.Size(162, 22)
        Me.TSB_TerminalServer.Text = "Mostrar sesiones de terminal"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'TabLicencia
        '
        Me.TabLicencia.Controls.Add(Me.ToolStrip1)
        Me.TabLicencia.Controls.Add(Me.GrDatos)
        Me.TabLicencia.Location = New System.Drawing.Point(4, 22)
        Me.TabLicencia.Name = "TabLicencia"
        Me.TabLicencia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLicencia.Size = New System.Drawing.Size(611, 303)
        Me.TabLicencia.TabIndex = 1
        Me.TabLicencia.Text = "Licencias de servidor"
        Me.TabLicencia.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar, Me.ToolStripSeparator1, Me.LInfo, Me.TSB_BorrarTodas})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(605, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.ForeColor = System.Drawing.Color.Red
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 22)
        Me.LInfo.Text = ".."
        '
        'TSB_BorrarTodas
        '
        Me.TSB_BorrarTodas.Image = My.Resources.Resources.DeleteHS
        Me.TSB_BorrarTodas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BorrarTodas.Name = "TSB_BorrarTodas"
        Me.TSB_BorrarTodas.Size = New System.Drawing.Size(161, 22)
        Me.TSB_BorrarTodas.Text = "Borrar licencias existentes"
        '
        'FrmLicenciasServidor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 353)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(465, 388)
        Me.Name = "FrmLicenciasServidor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Licencias del Servidor"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabUsuarios.ResumeLayout(False)
        Me.TabUsuarios.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabLicencia.ResumeLayout(False)
        Me.TabLicencia.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents TNumeroLicencias As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TFechaBaja As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TFechaAlta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TPrograma As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TVersionSql As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TServidorSql As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents THash As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents LPassword As System.Windows.Forms.Label
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabUsuarios As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabLicencia As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_RellenaLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TCodigo As System.Windows.Forms.TextBox
    Friend WithEvents BCodigo As System.Windows.Forms.Button
    Friend WithEvents TSB_BorrarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BActivar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_TerminalServer As System.Windows.Forms.ToolStripButton
End Class
