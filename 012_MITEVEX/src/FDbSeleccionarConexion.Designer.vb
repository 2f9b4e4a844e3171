Imports TelreVia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDbSeleccionarConexion
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDbSeleccionarConexion))
        Me.BInfo = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.ListCnx = New System.Windows.Forms.ListBox()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BConectar = New System.Windows.Forms.Button()
        Me.LEditar = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BInfo
        '
        Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BInfo.Image = Global.MITEVEX.My.Resources.Resources.Info_16x16
        Me.BInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BInfo.Location = New System.Drawing.Point(404, 119)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(99, 32)
        Me.BInfo.TabIndex = 8
        Me.BInfo.Text = "&Información"
        Me.BInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BInfo.Visible = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = Global.MITEVEX.My.Resources.Resources.Cancel_16x16
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(404, 55)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(99, 32)
        Me.BCancelar.TabIndex = 7
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListCnx
        '
        Me.ListCnx.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListCnx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListCnx.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCnx.ItemHeight = 14
        Me.ListCnx.Location = New System.Drawing.Point(10, 15)
        Me.ListCnx.Name = "ListCnx"
        Me.ListCnx.ScrollAlwaysVisible = True
        Me.ListCnx.Size = New System.Drawing.Size(388, 310)
        Me.ListCnx.TabIndex = 5
        '
        'BEditar
        '
        Me.BEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEditar.Location = New System.Drawing.Point(404, 157)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.Size = New System.Drawing.Size(99, 32)
        Me.BEditar.TabIndex = 9
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEditar.Visible = False
        '
        'BConectar
        '
        Me.BConectar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BConectar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BConectar.Image = CType(resources.GetObject("BConectar.Image"), System.Drawing.Image)
        Me.BConectar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BConectar.Location = New System.Drawing.Point(404, 15)
        Me.BConectar.Name = "BConectar"
        Me.BConectar.Size = New System.Drawing.Size(99, 32)
        Me.BConectar.TabIndex = 6
        Me.BConectar.Text = "(F3) Conectar"
        Me.BConectar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LEditar
        '
        Me.LEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEditar.AutoSize = True
        Me.LEditar.Location = New System.Drawing.Point(490, 312)
        Me.LEditar.Name = "LEditar"
        Me.LEditar.Size = New System.Drawing.Size(11, 13)
        Me.LEditar.TabIndex = 10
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
        Me.Text = "Seleccionar conexión a origen de datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BEditar As Button
    Friend WithEvents BInfo As Button
    Friend WithEvents BCancelar As Button
    Friend WithEvents BConectar As Button
    Friend WithEvents ListCnx As ListBox
    Friend WithEvents LEditar As Label
End Class
