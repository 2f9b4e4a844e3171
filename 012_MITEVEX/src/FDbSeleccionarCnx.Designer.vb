<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDbSeleccionarCnx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDbSeleccionarCnx))
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BAbrir = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColConexion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColEmpresa = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUsuario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(306, 303)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(96, 28)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(178, 303)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(96, 28)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BBorrar
        '
        Me.BBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrar.Location = New System.Drawing.Point(170, 7)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(68, 28)
        Me.BBorrar.TabIndex = 5
        Me.BBorrar.Text = "&Borrar"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BAbrir
        '
        Me.BAbrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAbrir.Image = CType(resources.GetObject("BAbrir.Image"), System.Drawing.Image)
        Me.BAbrir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAbrir.Location = New System.Drawing.Point(90, 7)
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.Size = New System.Drawing.Size(68, 28)
        Me.BAbrir.TabIndex = 4
        Me.BAbrir.Text = "&Editar"
        Me.BAbrir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNuevo
        '
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNuevo.Location = New System.Drawing.Point(10, 7)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.Size = New System.Drawing.Size(68, 28)
        Me.BNuevo.TabIndex = 3
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNombre, Me.ColTipo, Me.ColConexion, Me.ColEmpresa, Me.ColUsuario})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(10, 41)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(596, 254)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColNombre
        '
        Me.ColNombre.Text = "Nombre"
        Me.ColNombre.Width = 171
        '
        'ColTipo
        '
        Me.ColTipo.Text = "Tipo"
        '
        'ColConexion
        '
        Me.ColConexion.Text = "Conexión"
        Me.ColConexion.Width = 470
        '
        'ColEmpresa
        '
        Me.ColEmpresa.Text = "Empresa"
        '
        'ColUsuario
        '
        Me.ColUsuario.Text = "Usuario"
        '
        'FDbSeleccionarCnx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(616, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BBorrar)
        Me.Controls.Add(Me.BAbrir)
        Me.Controls.Add(Me.BNuevo)
        Me.Controls.Add(Me.LV)
        Me.KeyPreview = True
        Me.Name = "FDbSeleccionarCnx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleccionar conexión a base de datos"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BAbrir As System.Windows.Forms.Button
    Friend WithEvents BNuevo As System.Windows.Forms.Button
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColConexion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColEmpresa As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColUsuario As System.Windows.Forms.ColumnHeader
End Class
