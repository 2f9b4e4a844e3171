<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInsertarRegistros
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FInsertarRegistros))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TCampos = New System.Windows.Forms.TextBox()
        Me.BProcesar = New System.Windows.Forms.Button()
        Me.TRegistros = New System.Windows.Forms.TextBox()
        Me.TTabla = New System.Windows.Forms.TextBox()
        Me.BSeleccionar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me._L_L_3 = New System.Windows.Forms.Label()
        Me._L_L_1 = New System.Windows.Forms.Label()
        Me._L_L_0 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabDatos = New System.Windows.Forms.TabPage()
        Me.BCampos = New System.Windows.Forms.Button()
        Me.ChAjustarTexto = New System.Windows.Forms.CheckBox()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.TLogKo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TLogOk = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTabla = New System.Windows.Forms.Button()
        Me.TabC.SuspendLayout()
        Me.TabDatos.SuspendLayout()
        Me.TabLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'TCampos
        '
        Me.TCampos.AcceptsReturn = True
        Me.TCampos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCampos.BackColor = System.Drawing.SystemColors.Window
        Me.TCampos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCampos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCampos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCampos.Location = New System.Drawing.Point(8, 72)
        Me.TCampos.MaxLength = 0
        Me.TCampos.Name = "TCampos"
        Me.TCampos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCampos.Size = New System.Drawing.Size(570, 20)
        Me.TCampos.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TCampos, "Campos separados por comas")
        '
        'BProcesar
        '
        Me.BProcesar.BackColor = System.Drawing.SystemColors.Control
        Me.BProcesar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProcesar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BProcesar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProcesar.Image = CType(resources.GetObject("BProcesar.Image"), System.Drawing.Image)
        Me.BProcesar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BProcesar.Location = New System.Drawing.Point(236, 4)
        Me.BProcesar.Name = "BProcesar"
        Me.BProcesar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProcesar.Size = New System.Drawing.Size(116, 28)
        Me.BProcesar.TabIndex = 17
        Me.BProcesar.Text = "Lanzar proceso"
        Me.BProcesar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BProcesar.UseVisualStyleBackColor = False
        '
        'TRegistros
        '
        Me.TRegistros.AcceptsReturn = True
        Me.TRegistros.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRegistros.BackColor = System.Drawing.SystemColors.Window
        Me.TRegistros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRegistros.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRegistros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRegistros.Location = New System.Drawing.Point(8, 120)
        Me.TRegistros.MaxLength = 0
        Me.TRegistros.Multiline = True
        Me.TRegistros.Name = "TRegistros"
        Me.TRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRegistros.Size = New System.Drawing.Size(604, 280)
        Me.TRegistros.TabIndex = 15
        '
        'TTabla
        '
        Me.TTabla.AcceptsReturn = True
        Me.TTabla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTabla.BackColor = System.Drawing.SystemColors.Window
        Me.TTabla.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTabla.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTabla.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTabla.Location = New System.Drawing.Point(8, 20)
        Me.TTabla.MaxLength = 0
        Me.TTabla.Name = "TTabla"
        Me.TTabla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTabla.Size = New System.Drawing.Size(570, 20)
        Me.TTabla.TabIndex = 12
        '
        'BSeleccionar
        '
        Me.BSeleccionar.BackColor = System.Drawing.SystemColors.Control
        Me.BSeleccionar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSeleccionar.Enabled = False
        Me.BSeleccionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSeleccionar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeleccionar.Image = CType(resources.GetObject("BSeleccionar.Image"), System.Drawing.Image)
        Me.BSeleccionar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BSeleccionar.Location = New System.Drawing.Point(4, 4)
        Me.BSeleccionar.Name = "BSeleccionar"
        Me.BSeleccionar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeleccionar.Size = New System.Drawing.Size(212, 28)
        Me.BSeleccionar.TabIndex = 10
        Me.BSeleccionar.Text = "Seleccionar importación predefinida"
        Me.BSeleccionar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BSeleccionar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(568, 4)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(68, 28)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        '_L_L_3
        '
        Me._L_L_3.AutoSize = True
        Me._L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_3.Location = New System.Drawing.Point(8, 104)
        Me._L_L_3.Name = "_L_L_3"
        Me._L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_3.Size = New System.Drawing.Size(162, 13)
        Me._L_L_3.TabIndex = 16
        Me._L_L_3.Text = "Registros (pegados desde Excel)"
        '
        '_L_L_1
        '
        Me._L_L_1.AutoSize = True
        Me._L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_1.Location = New System.Drawing.Point(8, 52)
        Me._L_L_1.Name = "_L_L_1"
        Me._L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_1.Size = New System.Drawing.Size(240, 13)
        Me._L_L_1.TabIndex = 13
        Me._L_L_1.Text = "Campos (separados por comas o por tabuladores)"
        '
        '_L_L_0
        '
        Me._L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me._L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._L_L_0.Location = New System.Drawing.Point(4, 4)
        Me._L_L_0.Name = "_L_L_0"
        Me._L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._L_L_0.Size = New System.Drawing.Size(108, 21)
        Me._L_L_0.TabIndex = 11
        Me._L_L_0.Text = "Tabla destino"
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(356, 8)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(188, 20)
        Me.LInfo.TabIndex = 18
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabDatos)
        Me.TabC.Controls.Add(Me.TabLog)
        Me.TabC.Location = New System.Drawing.Point(8, 38)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(624, 432)
        Me.TabC.TabIndex = 19
        '
        'TabDatos
        '
        Me.TabDatos.Controls.Add(Me.BTabla)
        Me.TabDatos.Controls.Add(Me.BCampos)
        Me.TabDatos.Controls.Add(Me.TRegistros)
        Me.TabDatos.Controls.Add(Me.TCampos)
        Me.TabDatos.Controls.Add(Me.TTabla)
        Me.TabDatos.Controls.Add(Me._L_L_0)
        Me.TabDatos.Controls.Add(Me._L_L_1)
        Me.TabDatos.Controls.Add(Me._L_L_3)
        Me.TabDatos.Controls.Add(Me.ChAjustarTexto)
        Me.TabDatos.Location = New System.Drawing.Point(4, 22)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Size = New System.Drawing.Size(616, 406)
        Me.TabDatos.TabIndex = 0
        Me.TabDatos.Text = "Datos"
        '
        'BCampos
        '
        Me.BCampos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCampos.BackColor = System.Drawing.SystemColors.Control
        Me.BCampos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCampos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCampos.Location = New System.Drawing.Point(579, 72)
        Me.BCampos.Name = "BCampos"
        Me.BCampos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCampos.Size = New System.Drawing.Size(33, 21)
        Me.BCampos.TabIndex = 21
        Me.BCampos.TabStop = False
        Me.BCampos.Text = "..."
        Me.BCampos.UseVisualStyleBackColor = False
        '
        'ChAjustarTexto
        '
        Me.ChAjustarTexto.AutoSize = True
        Me.ChAjustarTexto.Checked = True
        Me.ChAjustarTexto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAjustarTexto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChAjustarTexto.Location = New System.Drawing.Point(305, 50)
        Me.ChAjustarTexto.Name = "ChAjustarTexto"
        Me.ChAjustarTexto.Size = New System.Drawing.Size(273, 17)
        Me.ChAjustarTexto.TabIndex = 20
        Me.ChAjustarTexto.Text = "Ajustar textos al tamaño del campo, si son más largos"
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.TLogKo)
        Me.TabLog.Controls.Add(Me.Label2)
        Me.TabLog.Controls.Add(Me.TLogOk)
        Me.TabLog.Controls.Add(Me.Label1)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(616, 406)
        Me.TabLog.TabIndex = 1
        Me.TabLog.Text = "Log"
        '
        'TLogKo
        '
        Me.TLogKo.AcceptsReturn = True
        Me.TLogKo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLogKo.BackColor = System.Drawing.SystemColors.Window
        Me.TLogKo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLogKo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLogKo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLogKo.Location = New System.Drawing.Point(8, 176)
        Me.TLogKo.MaxLength = 0
        Me.TLogKo.Multiline = True
        Me.TLogKo.Name = "TLogKo"
        Me.TLogKo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLogKo.Size = New System.Drawing.Size(604, 224)
        Me.TLogKo.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Fallos"
        '
        'TLogOk
        '
        Me.TLogOk.AcceptsReturn = True
        Me.TLogOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLogOk.BackColor = System.Drawing.SystemColors.Window
        Me.TLogOk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLogOk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLogOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLogOk.Location = New System.Drawing.Point(8, 24)
        Me.TLogOk.MaxLength = 0
        Me.TLogOk.Multiline = True
        Me.TLogOk.Name = "TLogOk"
        Me.TLogOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLogOk.Size = New System.Drawing.Size(604, 128)
        Me.TLogOk.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Registros OK"
        '
        'BTabla
        '
        Me.BTabla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTabla.BackColor = System.Drawing.SystemColors.Control
        Me.BTabla.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTabla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTabla.Location = New System.Drawing.Point(579, 19)
        Me.BTabla.Name = "BTabla"
        Me.BTabla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTabla.Size = New System.Drawing.Size(33, 21)
        Me.BTabla.TabIndex = 22
        Me.BTabla.TabStop = False
        Me.BTabla.Text = "..."
        Me.BTabla.UseVisualStyleBackColor = False
        '
        'FInsertarRegistros
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(644, 478)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.BProcesar)
        Me.Controls.Add(Me.BSeleccionar)
        Me.Controls.Add(Me.BCerrar)
        Me.MinimizeBox = False
        Me.Name = "FInsertarRegistros"
        Me.Text = "Insertar registros pegando desde Excel"
        Me.TabC.ResumeLayout(False)
        Me.TabDatos.ResumeLayout(False)
        Me.TabDatos.PerformLayout()
        Me.TabLog.ResumeLayout(False)
        Me.TabLog.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents BProcesar As System.Windows.Forms.Button
    Public WithEvents TRegistros As System.Windows.Forms.TextBox
    Public WithEvents TCampos As System.Windows.Forms.TextBox
    Public WithEvents TTabla As System.Windows.Forms.TextBox
    Public WithEvents BSeleccionar As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents _L_L_3 As System.Windows.Forms.Label
    Public WithEvents _L_L_1 As System.Windows.Forms.Label
    Public WithEvents _L_L_0 As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabDatos As System.Windows.Forms.TabPage
    Friend WithEvents TabLog As System.Windows.Forms.TabPage
    Public WithEvents TLogOk As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TLogKo As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents BCampos As System.Windows.Forms.Button
    Public WithEvents BTabla As System.Windows.Forms.Button
    Friend WithEvents ChAjustarTexto As System.Windows.Forms.CheckBox
End Class
