<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFijarSepNudos
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
	Public Sub New()
		MyBase.New()
		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()
	End Sub
	'Form invalida a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents BSeleccionar As System.Windows.Forms.Button
    Public WithEvents BNBorrar As System.Windows.Forms.Button
    Public WithEvents BNSeleccion As System.Windows.Forms.Button
    Public WithEvents BNNuevo As System.Windows.Forms.Button
    Public WithEvents BGrBorrar As System.Windows.Forms.Button
    Public WithEvents BGrEditar As System.Windows.Forms.Button
    Public WithEvents BGrNuevo As System.Windows.Forms.Button
    Public WithEvents LNudos As System.Windows.Forms.ListBox
    Public WithEvents LGrupos As System.Windows.Forms.ListBox
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents L_L1 As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFijarSepNudos))
        Me.BSeleccionar = New System.Windows.Forms.Button()
        Me.BNBorrar = New System.Windows.Forms.Button()
        Me.BNSeleccion = New System.Windows.Forms.Button()
        Me.BNNuevo = New System.Windows.Forms.Button()
        Me.BGrBorrar = New System.Windows.Forms.Button()
        Me.BGrEditar = New System.Windows.Forms.Button()
        Me.BGrNuevo = New System.Windows.Forms.Button()
        Me.LNudos = New System.Windows.Forms.ListBox()
        Me.LGrupos = New System.Windows.Forms.ListBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_L1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'BSeleccionar
        '
        Me.BSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BSeleccionar.BackColor = System.Drawing.SystemColors.Control
        Me.BSeleccionar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSeleccionar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeleccionar.Location = New System.Drawing.Point(12, 411)
        Me.BSeleccionar.Name = "BSeleccionar"
        Me.BSeleccionar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeleccionar.Size = New System.Drawing.Size(245, 28)
        Me.BSeleccionar.TabIndex = 30
        Me.BSeleccionar.Text = "Seleccionar los nudos del grupo actual"
        Me.BSeleccionar.UseVisualStyleBackColor = False
        '
        'BNBorrar
        '
        Me.BNBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BNBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNBorrar.Location = New System.Drawing.Point(440, 121)
        Me.BNBorrar.Name = "BNBorrar"
        Me.BNBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNBorrar.Size = New System.Drawing.Size(69, 25)
        Me.BNBorrar.TabIndex = 29
        Me.BNBorrar.Text = "Borrar"
        Me.BNBorrar.UseVisualStyleBackColor = False
        '
        'BNSeleccion
        '
        Me.BNSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.BNSeleccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNSeleccion.Location = New System.Drawing.Point(364, 121)
        Me.BNSeleccion.Name = "BNSeleccion"
        Me.BNSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNSeleccion.Size = New System.Drawing.Size(69, 25)
        Me.BNSeleccion.TabIndex = 28
        Me.BNSeleccion.Text = "Selección"
        Me.BNSeleccion.UseVisualStyleBackColor = False
        '
        'BNNuevo
        '
        Me.BNNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNNuevo.Location = New System.Drawing.Point(288, 121)
        Me.BNNuevo.Name = "BNNuevo"
        Me.BNNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNNuevo.Size = New System.Drawing.Size(69, 25)
        Me.BNNuevo.TabIndex = 27
        Me.BNNuevo.Text = "Nuevo"
        Me.BNNuevo.UseVisualStyleBackColor = False
        '
        'BGrBorrar
        '
        Me.BGrBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrBorrar.Location = New System.Drawing.Point(164, 121)
        Me.BGrBorrar.Name = "BGrBorrar"
        Me.BGrBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrBorrar.Size = New System.Drawing.Size(69, 25)
        Me.BGrBorrar.TabIndex = 26
        Me.BGrBorrar.Text = "Borrar"
        Me.BGrBorrar.UseVisualStyleBackColor = False
        '
        'BGrEditar
        '
        Me.BGrEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrEditar.Location = New System.Drawing.Point(88, 121)
        Me.BGrEditar.Name = "BGrEditar"
        Me.BGrEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrEditar.Size = New System.Drawing.Size(69, 25)
        Me.BGrEditar.TabIndex = 25
        Me.BGrEditar.Text = "Editar"
        Me.BGrEditar.UseVisualStyleBackColor = False
        '
        'BGrNuevo
        '
        Me.BGrNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BGrNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrNuevo.Location = New System.Drawing.Point(12, 121)
        Me.BGrNuevo.Name = "BGrNuevo"
        Me.BGrNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrNuevo.Size = New System.Drawing.Size(69, 25)
        Me.BGrNuevo.TabIndex = 24
        Me.BGrNuevo.Text = "Nuevo"
        Me.BGrNuevo.UseVisualStyleBackColor = False
        '
        'LNudos
        '
        Me.LNudos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNudos.BackColor = System.Drawing.SystemColors.Window
        Me.LNudos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNudos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LNudos.Location = New System.Drawing.Point(288, 149)
        Me.LNudos.Name = "LNudos"
        Me.LNudos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNudos.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LNudos.Size = New System.Drawing.Size(222, 290)
        Me.LNudos.TabIndex = 23
        '
        'LGrupos
        '
        Me.LGrupos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LGrupos.BackColor = System.Drawing.SystemColors.Window
        Me.LGrupos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGrupos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LGrupos.Location = New System.Drawing.Point(12, 149)
        Me.LGrupos.Name = "LGrupos"
        Me.LGrupos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGrupos.Size = New System.Drawing.Size(245, 251)
        Me.LGrupos.TabIndex = 22
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(449, 9)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(69, 33)
        Me.BCerrar.TabIndex = 18
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(272, 93)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1, 342)
        Me.Line1.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(288, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(197, 21)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Nudos del grupo seleccionado"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(169, 21)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Grupos de nudos atados:"
        '
        'L_L1
        '
        Me.L_L1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_L1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L1.Location = New System.Drawing.Point(12, 9)
        Me.L_L1.Name = "L_L1"
        Me.L_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L1.Size = New System.Drawing.Size(430, 84)
        Me.L_L1.TabIndex = 19
        Me.L_L1.Text = resources.GetString("L_L1.Text")
        '
        'FFijarSepNudos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 451)
        Me.Controls.Add(Me.BSeleccionar)
        Me.Controls.Add(Me.BNBorrar)
        Me.Controls.Add(Me.BNSeleccion)
        Me.Controls.Add(Me.BNNuevo)
        Me.Controls.Add(Me.BGrBorrar)
        Me.Controls.Add(Me.BGrEditar)
        Me.Controls.Add(Me.BGrNuevo)
        Me.Controls.Add(Me.LNudos)
        Me.Controls.Add(Me.LGrupos)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_L1)
        Me.Name = "FFijarSepNudos"
        Me.Text = "Fijar distancia entre nudos"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
