<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FVinculo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrTipo = New System.Windows.Forms.GroupBox()
        Me.RaArchivo = New System.Windows.Forms.RadioButton()
        Me.RaCarpeta = New System.Windows.Forms.RadioButton()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.LDocumento = New System.Windows.Forms.Label()
        Me.LNumero = New System.Windows.Forms.Label()
        Me.GrTipo.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrTipo
        '
        Me.GrTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrTipo.Controls.Add(Me.RaArchivo)
        Me.GrTipo.Controls.Add(Me.RaCarpeta)
        Me.GrTipo.Location = New System.Drawing.Point(12, 73)
        Me.GrTipo.Name = "GrTipo"
        Me.GrTipo.Size = New System.Drawing.Size(110, 109)
        Me.GrTipo.TabIndex = 0
        Me.GrTipo.TabStop = False
        Me.GrTipo.Text = "Tipo de vínculo"
        '
        'RaArchivo
        '
        Me.RaArchivo.AutoSize = True
        Me.RaArchivo.Location = New System.Drawing.Point(19, 51)
        Me.RaArchivo.Name = "RaArchivo"
        Me.RaArchivo.Size = New System.Drawing.Size(61, 17)
        Me.RaArchivo.TabIndex = 1
        Me.RaArchivo.Text = "Archivo"
        Me.RaArchivo.UseVisualStyleBackColor = True
        '
        'RaCarpeta
        '
        Me.RaCarpeta.AutoSize = True
        Me.RaCarpeta.Checked = True
        Me.RaCarpeta.Location = New System.Drawing.Point(19, 28)
        Me.RaCarpeta.Name = "RaCarpeta"
        Me.RaCarpeta.Size = New System.Drawing.Size(62, 17)
        Me.RaCarpeta.TabIndex = 0
        Me.RaCarpeta.TabStop = True
        Me.RaCarpeta.Text = "Carpeta"
        Me.RaCarpeta.UseVisualStyleBackColor = True
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TNombre)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.BRuta)
        Me.GrDatos.Controls.Add(Me.TRuta)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(137, 73)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(457, 109)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "Datos"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(69, 71)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(343, 20)
        Me.TNombre.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Nombre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(66, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(294, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "(La ruta debe ser la misma desde todos los equipos de la red)"
        '
        'BRuta
        '
        Me.BRuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRuta.Location = New System.Drawing.Point(413, 29)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.Size = New System.Drawing.Size(33, 20)
        Me.BRuta.TabIndex = 4
        Me.BRuta.Text = "..."
        Me.BRuta.UseVisualStyleBackColor = True
        '
        'TRuta
        '
        Me.TRuta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRuta.Location = New System.Drawing.Point(69, 29)
        Me.TRuta.Name = "TRuta"
        Me.TRuta.Size = New System.Drawing.Size(343, 20)
        Me.TRuta.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ruta"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Grabar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(606, 25)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Resources.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(127, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar y cerrar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar_16
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'LDocumento
        '
        Me.LDocumento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDocumento.Location = New System.Drawing.Point(12, 42)
        Me.LDocumento.Name = "LDocumento"
        Me.LDocumento.Size = New System.Drawing.Size(110, 18)
        Me.LDocumento.TabIndex = 24
        '
        'LNumero
        '
        Me.LNumero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNumero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumero.Location = New System.Drawing.Point(137, 42)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(457, 18)
        Me.LNumero.TabIndex = 25
        '
        'FVinculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.LNumero)
        Me.Controls.Add(Me.LDocumento)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrTipo)
        Me.KeyPreview = True
        Me.Name = "FVinculo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vínculo"
        Me.GrTipo.ResumeLayout(False)
        Me.GrTipo.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrTipo As System.Windows.Forms.GroupBox
    Friend WithEvents RaArchivo As System.Windows.Forms.RadioButton
    Friend WithEvents RaCarpeta As System.Windows.Forms.RadioButton
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BRuta As System.Windows.Forms.Button
    Friend WithEvents TRuta As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LDocumento As System.Windows.Forms.Label
    Friend WithEvents LNumero As System.Windows.Forms.Label
End Class
