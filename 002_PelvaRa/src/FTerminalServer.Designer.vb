<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTerminalServer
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
        Me.BRehacerLista = New System.Windows.Forms.Button()
        Me.LvProcesos = New System.Windows.Forms.ListView()
        Me.LIdSesion = New System.Windows.Forms.Label()
        Me.TIdSesion = New System.Windows.Forms.TextBox()
        Me.TProceso = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChExcluirActual = New System.Windows.Forms.CheckBox()
        Me.LInfoProcesos = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BNumeroProcesos = New System.Windows.Forms.Button()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabSesiones = New System.Windows.Forms.TabPage()
        Me.LvSesiones = New System.Windows.Forms.ListView()
        Me.TabProcesos = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LInfoSesiones = New System.Windows.Forms.Label()
        Me.TabC.SuspendLayout()
        Me.TabSesiones.SuspendLayout()
        Me.TabProcesos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BRehacerLista
        '
        Me.BRehacerLista.Image = Global.PelvaRa.My.Resources.Resources.RehacerLista_16
        Me.BRehacerLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRehacerLista.Location = New System.Drawing.Point(12, 4)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(106, 27)
        Me.BRehacerLista.TabIndex = 0
        Me.BRehacerLista.Text = "(F5) Actualizar"
        Me.BRehacerLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRehacerLista.UseVisualStyleBackColor = True
        '
        'LvProcesos
        '
        Me.LvProcesos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvProcesos.FullRowSelect = True
        Me.LvProcesos.GridLines = True
        Me.LvProcesos.HideSelection = False
        Me.LvProcesos.Location = New System.Drawing.Point(3, 54)
        Me.LvProcesos.Name = "LvProcesos"
        Me.LvProcesos.Size = New System.Drawing.Size(688, 280)
        Me.LvProcesos.TabIndex = 1
        Me.LvProcesos.UseCompatibleStateImageBehavior = False
        Me.LvProcesos.View = System.Windows.Forms.View.Details
        '
        'LIdSesion
        '
        Me.LIdSesion.AutoSize = True
        Me.LIdSesion.Location = New System.Drawing.Point(316, 14)
        Me.LIdSesion.Name = "LIdSesion"
        Me.LIdSesion.Size = New System.Drawing.Size(74, 13)
        Me.LIdSesion.TabIndex = 2
        Me.LIdSesion.Text = "Sesión áctual:"
        '
        'TIdSesion
        '
        Me.TIdSesion.Location = New System.Drawing.Point(315, 14)
        Me.TIdSesion.Name = "TIdSesion"
        Me.TIdSesion.Size = New System.Drawing.Size(56, 20)
        Me.TIdSesion.TabIndex = 3
        '
        'TProceso
        '
        Me.TProceso.Location = New System.Drawing.Point(66, 14)
        Me.TProceso.Name = "TProceso"
        Me.TProceso.Size = New System.Drawing.Size(119, 20)
        Me.TProceso.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Proceso"
        '
        'ChExcluirActual
        '
        Me.ChExcluirActual.AutoSize = True
        Me.ChExcluirActual.Location = New System.Drawing.Point(441, 16)
        Me.ChExcluirActual.Name = "ChExcluirActual"
        Me.ChExcluirActual.Size = New System.Drawing.Size(122, 17)
        Me.ChExcluirActual.TabIndex = 6
        Me.ChExcluirActual.Text = "Excluir sesión actual"
        Me.ChExcluirActual.UseVisualStyleBackColor = True
        '
        'LInfoProcesos
        '
        Me.LInfoProcesos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LInfoProcesos.AutoSize = True
        Me.LInfoProcesos.Location = New System.Drawing.Point(277, 406)
        Me.LInfoProcesos.Name = "LInfoProcesos"
        Me.LInfoProcesos.Size = New System.Drawing.Size(13, 13)
        Me.LInfoProcesos.TabIndex = 7
        Me.LInfoProcesos.Text = ".."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(258, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ID sesión"
        '
        'BNumeroProcesos
        '
        Me.BNumeroProcesos.Enabled = False
        Me.BNumeroProcesos.Location = New System.Drawing.Point(191, 14)
        Me.BNumeroProcesos.Name = "BNumeroProcesos"
        Me.BNumeroProcesos.Size = New System.Drawing.Size(31, 22)
        Me.BNumeroProcesos.TabIndex = 9
        Me.BNumeroProcesos.Text = "N#"
        Me.BNumeroProcesos.UseVisualStyleBackColor = True
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabSesiones)
        Me.TabC.Controls.Add(Me.TabProcesos)
        Me.TabC.Location = New System.Drawing.Point(12, 40)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(702, 363)
        Me.TabC.TabIndex = 10
        '
        'TabSesiones
        '
        Me.TabSesiones.Controls.Add(Me.LvSesiones)
        Me.TabSesiones.Location = New System.Drawing.Point(4, 22)
        Me.TabSesiones.Name = "TabSesiones"
        Me.TabSesiones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSesiones.Size = New System.Drawing.Size(694, 337)
        Me.TabSesiones.TabIndex = 0
        Me.TabSesiones.Text = "Sesiones"
        Me.TabSesiones.UseVisualStyleBackColor = True
        '
        'LvSesiones
        '
        Me.LvSesiones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvSesiones.FullRowSelect = True
        Me.LvSesiones.GridLines = True
        Me.LvSesiones.HideSelection = False
        Me.LvSesiones.Location = New System.Drawing.Point(3, 3)
        Me.LvSesiones.Name = "LvSesiones"
        Me.LvSesiones.Size = New System.Drawing.Size(688, 331)
        Me.LvSesiones.TabIndex = 2
        Me.LvSesiones.UseCompatibleStateImageBehavior = False
        Me.LvSesiones.View = System.Windows.Forms.View.Details
        '
        'TabProcesos
        '
        Me.TabProcesos.Controls.Add(Me.LvProcesos)
        Me.TabProcesos.Controls.Add(Me.Panel1)
        Me.TabProcesos.Location = New System.Drawing.Point(4, 22)
        Me.TabProcesos.Name = "TabProcesos"
        Me.TabProcesos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProcesos.Size = New System.Drawing.Size(694, 337)
        Me.TabProcesos.TabIndex = 1
        Me.TabProcesos.Text = "Procesos"
        Me.TabProcesos.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TProceso)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ChExcluirActual)
        Me.Panel1.Controls.Add(Me.BNumeroProcesos)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TIdSesion)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 51)
        Me.Panel1.TabIndex = 2
        '
        'LInfoSesiones
        '
        Me.LInfoSesiones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LInfoSesiones.AutoSize = True
        Me.LInfoSesiones.Location = New System.Drawing.Point(16, 406)
        Me.LInfoSesiones.Name = "LInfoSesiones"
        Me.LInfoSesiones.Size = New System.Drawing.Size(13, 13)
        Me.LInfoSesiones.TabIndex = 11
        Me.LInfoSesiones.Text = ".."
        '
        'FTerminalServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 426)
        Me.Controls.Add(Me.LInfoSesiones)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.LInfoProcesos)
        Me.Controls.Add(Me.BRehacerLista)
        Me.Controls.Add(Me.LIdSesion)
        Me.KeyPreview = True
        Me.Name = "FTerminalServer"
        Me.Text = "Windows Terminal Server"
        Me.TabC.ResumeLayout(False)
        Me.TabSesiones.ResumeLayout(False)
        Me.TabProcesos.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BRehacerLista As System.Windows.Forms.Button
    Friend WithEvents LvProcesos As System.Windows.Forms.ListView
    Friend WithEvents LIdSesion As System.Windows.Forms.Label
    Friend WithEvents TIdSesion As System.Windows.Forms.TextBox
    Friend WithEvents TProceso As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChExcluirActual As System.Windows.Forms.CheckBox
    Friend WithEvents LInfoProcesos As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BNumeroProcesos As System.Windows.Forms.Button
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabSesiones As System.Windows.Forms.TabPage
    Friend WithEvents LvSesiones As System.Windows.Forms.ListView
    Friend WithEvents TabProcesos As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LInfoSesiones As System.Windows.Forms.Label
End Class
