<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEjes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEjes))
        Me.FrGenerar = New System.Windows.Forms.GroupBox()
        Me.BGenerar = New System.Windows.Forms.Button()
        Me.TDistancia = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LUd = New System.Windows.Forms.Label()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrGenerar.SuspendLayout()
        Me.SuspendLayout()
        'FrGenerar
        Me.FrGenerar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrGenerar.BackColor = System.Drawing.SystemColors.Control
        Me.FrGenerar.Controls.Add(Me.BGenerar)
        Me.FrGenerar.Controls.Add(Me.TDistancia)
        Me.FrGenerar.Controls.Add(Me.Label2)
        Me.FrGenerar.Controls.Add(Me.LUd)
        Me.FrGenerar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrGenerar.Location = New System.Drawing.Point(12, 56)
        Me.FrGenerar.Name = "FrGenerar"
        Me.FrGenerar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrGenerar.Size = New System.Drawing.Size(435, 41)
        Me.FrGenerar.TabIndex = 13
        Me.FrGenerar.TabStop = False
        'BGenerar
        Me.BGenerar.BackColor = System.Drawing.SystemColors.Control
        Me.BGenerar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGenerar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGenerar.Location = New System.Drawing.Point(360, 12)
        Me.BGenerar.Name = "BGenerar"
        Me.BGenerar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGenerar.Size = New System.Drawing.Size(65, 21)
        Me.BGenerar.TabIndex = 10
        Me.BGenerar.Text = "&Generar"
        Me.BGenerar.UseVisualStyleBackColor = False
        'TDistancia
        Me.TDistancia.AcceptsReturn = True
        Me.TDistancia.BackColor = System.Drawing.SystemColors.Window
        Me.TDistancia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDistancia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDistancia.Location = New System.Drawing.Point(276, 12)
        Me.TDistancia.MaxLength = 0
        Me.TDistancia.Name = "TDistancia"
        Me.TDistancia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDistancia.Size = New System.Drawing.Size(53, 20)
        Me.TDistancia.TabIndex = 7
        'Label2
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(269, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Nuevo eje paralelo al selecciónado a una distancia de:"
        'LUd
        Me.LUd.BackColor = System.Drawing.SystemColors.Control
        Me.LUd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUd.Location = New System.Drawing.Point(336, 16)
        Me.LUd.Name = "LUd"
        Me.LUd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUd.Size = New System.Drawing.Size(41, 17)
        Me.LUd.TabIndex = 8
        Me.LUd.Text = "ud"
        'BBorrar
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBorrar.Location = New System.Drawing.Point(180, 12)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(77, 37)
        Me.BBorrar.TabIndex = 11
        Me.BBorrar.Text = "&Borrar"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBorrar.UseVisualStyleBackColor = False
        'BEditar
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(96, 12)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(77, 37)
        Me.BEditar.TabIndex = 10
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar.UseVisualStyleBackColor = False
        'BNuevo
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(12, 12)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(77, 37)
        Me.BNuevo.TabIndex = 9
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        'BCerrar
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(366, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(81, 37)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        'LV
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 100)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(435, 234)
        Me.LV.TabIndex = 7
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        'Label1
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 341)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(382, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Los ejes estarán en un plano paralelo a uno de los planos principales XY,XZ,YZ"
        'FEjes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 364)
        Me.Controls.Add(Me.FrGenerar)
        Me.Controls.Add(Me.BBorrar)
        Me.Controls.Add(Me.BEditar)
        Me.Controls.Add(Me.BNuevo)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FEjes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definición de ejes de referencia"
        Me.FrGenerar.ResumeLayout(False)
        Me.FrGenerar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrGenerar As System.Windows.Forms.GroupBox
    Public WithEvents BGenerar As Button
    Public WithEvents TDistancia As TextBox
    Public WithEvents Label2 As Label
    Public WithEvents LUd As Label
    Public WithEvents BBorrar As Button
    Public WithEvents BEditar As Button
    Public WithEvents BNuevo As Button
    Public WithEvents BCerrar As Button
    Public WithEvents LV As ListView
    Public WithEvents Label1 As Label
End Class
