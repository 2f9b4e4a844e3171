<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDbSeleccionarConexion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDbSeleccionarConexion))
        Me.BEditar = New System.Windows.Forms.Button
        Me.BInfo = New System.Windows.Forms.Button
        Me.BCancelar = New System.Windows.Forms.Button
        Me.BConectar = New System.Windows.Forms.Button
        Me.ListCnx = New System.Windows.Forms.ListBox
        Me.LEditar = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BEditar
        '
        Me.BEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEditar.Location = New System.Drawing.Point(404, 154)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.Size = New System.Drawing.Size(99, 32)
        Me.BEditar.TabIndex = 4
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEditar.Visible = False
        '
        'BInfo
        '
        Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BInfo.Image = Global.PelvaRa.My.Resources.Resources.INFO
        Me.BInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BInfo.Location = New System.Drawing.Point(404, 116)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(99, 32)
        Me.BInfo.TabIndex = 3
        Me.BInfo.Text = "&Información"
        Me.BInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BInfo.Visible = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = Global.PelvaRa.My.Resources.Resources.Cancelar_16
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(404, 52)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(99, 32)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BConectar
        '
        Me.BConectar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BConectar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BConectar.Image = CType(resources.GetObject("BConectar.Image"), System.Drawing.Image)
        Me.BConectar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BConectar.Location = New System.Drawing.Point(404, 12)
        Me.BConectar.Name = "BConectar"
        Me.BConectar.Size = New System.Drawing.Size(99, 32)
        Me.BConectar.TabIndex = 1
        Me.BConectar.Text = "(F3) Conectar"
        Me.BConectar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListCnx
        '
        Me.ListCnx.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListCnx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListCnx.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCnx.ItemHeight = 14
        Me.ListCnx.Location = New System.Drawing.Point(10, 12)
        Me.ListCnx.Name = "ListCnx"
        Me.ListCnx.Size = New System.Drawing.Size(388, 310)
        Me.ListCnx.TabIndex = 0
        '
        'LEditar
        '
        Me.LEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEditar.AutoSize = True
        Me.LEditar.Location = New System.Drawing.Point(491, 316)
        Me.LEditar.Name = "LEditar"
        Me.LEditar.Size = New System.Drawing.Size(10, 13)
        Me.LEditar.TabIndex = 5
        Me.LEditar.Text = "."
        '
        'FDbSeleccionarConexion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 340)
        Me.ControlBox = False
        Me.Controls.Add(Me.LEditar)
        Me.Controls.Add(Me.BEditar)
        Me.Controls.Add(Me.BInfo)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BConectar)
        Me.Controls.Add(Me.ListCnx)
        Me.KeyPreview = True
        Me.Name = "FDbSeleccionarConexion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleccionar conexión a origen de datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BEditar As System.Windows.Forms.Button
    Friend WithEvents BInfo As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BConectar As System.Windows.Forms.Button
    Friend WithEvents ListCnx As System.Windows.Forms.ListBox
    Friend WithEvents LEditar As System.Windows.Forms.Label
End Class
