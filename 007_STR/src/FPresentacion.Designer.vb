Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPresentacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPresentacion))
        Me.b_ok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LActivacion = New System.Windows.Forms.Label()
        Me.Panel3D7 = New System.Windows.Forms.Label()
        Me.p_aviso = New System.Windows.Forms.Label()
        Me.Panel3D5 = New System.Windows.Forms.Label()
        Me.l_version = New System.Windows.Forms.Label()
        Me.p_empresa = New System.Windows.Forms.Label()
        Me.p_nombre = New System.Windows.Forms.Label()
        Me.Panel3D3 = New System.Windows.Forms.Label()
        Me.Panel3D1 = New System.Windows.Forms.Label()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Lwww = New System.Windows.Forms.Label()
        Me.LMail = New System.Windows.Forms.Label()
        Me.BSesiones = New System.Windows.Forms.Button()
        Me.BInfo = New System.Windows.Forms.Button()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'b_ok
        '
        Me.b_ok.BackColor = System.Drawing.SystemColors.Control
        Me.b_ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_ok.Location = New System.Drawing.Point(224, 321)
        Me.b_ok.Name = "b_ok"
        Me.b_ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_ok.Size = New System.Drawing.Size(45, 49)
        Me.b_ok.TabIndex = 18
        Me.b_ok.Text = "&Ok"
        Me.b_ok.UseVisualStyleBackColor = False
        Me.b_ok.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(56, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(160, 81)
        Me.Label1.TabIndex = 21
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LActivacion
        '
        Me.LActivacion.BackColor = System.Drawing.Color.Transparent
        Me.LActivacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LActivacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LActivacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LActivacion.Location = New System.Drawing.Point(56, 377)
        Me.LActivacion.Name = "LActivacion"
        Me.LActivacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LActivacion.Size = New System.Drawing.Size(149, 25)
        Me.LActivacion.TabIndex = 20
        Me.LActivacion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3D7
        '
        Me.Panel3D7.BackColor = System.Drawing.Color.Transparent
        Me.Panel3D7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3D7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3D7.Location = New System.Drawing.Point(56, 189)
        Me.Panel3D7.Name = "Panel3D7"
        Me.Panel3D7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D7.Size = New System.Drawing.Size(160, 37)
        Me.Panel3D7.TabIndex = 19
        Me.Panel3D7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'p_aviso
        '
        Me.p_aviso.BackColor = System.Drawing.Color.Transparent
        Me.p_aviso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_aviso.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_aviso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_aviso.Location = New System.Drawing.Point(8, 281)
        Me.p_aviso.Name = "p_aviso"
        Me.p_aviso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_aviso.Size = New System.Drawing.Size(261, 33)
        Me.p_aviso.TabIndex = 17
        '
        'Panel3D5
        '
        Me.Panel3D5.BackColor = System.Drawing.Color.Transparent
        Me.Panel3D5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3D5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3D5.Location = New System.Drawing.Point(8, 233)
        Me.Panel3D5.Name = "Panel3D5"
        Me.Panel3D5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D5.Size = New System.Drawing.Size(261, 45)
        Me.Panel3D5.TabIndex = 16
        Me.Panel3D5.Tag = "This computer program is protected by copyright law. Only licensed programs allow" &
    "ed for professional use."
        Me.Panel3D5.Text = "Protegido por las leyes de propiedad intelectual. Prohibido su uso profesional sin" &
    " contrato de licencia."
        Me.Panel3D5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'l_version
        '
        Me.l_version.BackColor = System.Drawing.Color.Transparent
        Me.l_version.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_version.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.l_version.Location = New System.Drawing.Point(56, 117)
        Me.l_version.Name = "l_version"
        Me.l_version.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_version.Size = New System.Drawing.Size(160, 21)
        Me.l_version.TabIndex = 15
        Me.l_version.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'p_empresa
        '
        Me.p_empresa.BackColor = System.Drawing.Color.Transparent
        Me.p_empresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_empresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_empresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_empresa.Location = New System.Drawing.Point(56, 349)
        Me.p_empresa.Name = "p_empresa"
        Me.p_empresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_empresa.Size = New System.Drawing.Size(149, 25)
        Me.p_empresa.TabIndex = 14
        Me.p_empresa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'p_nombre
        '
        Me.p_nombre.BackColor = System.Drawing.Color.Transparent
        Me.p_nombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_nombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.p_nombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p_nombre.Location = New System.Drawing.Point(56, 321)
        Me.p_nombre.Name = "p_nombre"
        Me.p_nombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p_nombre.Size = New System.Drawing.Size(149, 25)
        Me.p_nombre.TabIndex = 13
        Me.p_nombre.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3D3
        '
        Me.Panel3D3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3D3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3D3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Panel3D3.Location = New System.Drawing.Point(56, 97)
        Me.Panel3D3.Name = "Panel3D3"
        Me.Panel3D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D3.Size = New System.Drawing.Size(160, 21)
        Me.Panel3D3.TabIndex = 12
        Me.Panel3D3.Tag = "Analysis of Structures"
        Me.Panel3D3.Text = "Cálculo de Estructuras"
        Me.Panel3D3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3D1
        '
        Me.Panel3D1.BackColor = System.Drawing.Color.Transparent
        Me.Panel3D1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3D1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel3D1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3D1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Panel3D1.Location = New System.Drawing.Point(56, 141)
        Me.Panel3D1.Name = "Panel3D1"
        Me.Panel3D1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel3D1.Size = New System.Drawing.Size(160, 45)
        Me.Panel3D1.TabIndex = 11
        Me.Panel3D1.Text = "© velrevel"
        Me.Panel3D1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(89, 12)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(105, 74)
        Me.Image2.TabIndex = 22
        Me.Image2.TabStop = False
        '
        'Lwww
        '
        Me.Lwww.AutoSize = True
        Me.Lwww.BackColor = System.Drawing.SystemColors.Control
        Me.Lwww.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lwww.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lwww.ForeColor = System.Drawing.Color.Blue
        Me.Lwww.Location = New System.Drawing.Point(81, 192)
        Me.Lwww.Name = "Lwww"
        Me.Lwww.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lwww.Size = New System.Drawing.Size(113, 13)
        Me.Lwww.TabIndex = 24
        Me.Lwww.Text = "www.velrevel.example"
        '
        'LMail
        '
        Me.LMail.AutoSize = True
        Me.LMail.BackColor = System.Drawing.SystemColors.Control
        Me.LMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMail.ForeColor = System.Drawing.Color.Blue
        Me.LMail.Location = New System.Drawing.Point(81, 208)
        Me.LMail.Name = "LMail"
        Me.LMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMail.Size = New System.Drawing.Size(114, 13)
        Me.LMail.TabIndex = 23
        Me.LMail.Text = "info@velrevel.example"
        '
        'BSesiones
        '
        Me.BSesiones.Location = New System.Drawing.Point(56, 405)
        Me.BSesiones.Name = "BSesiones"
        Me.BSesiones.Size = New System.Drawing.Size(79, 23)
        Me.BSesiones.TabIndex = 25
        Me.BSesiones.TabStop = False
        Me.BSesiones.Text = "Sesiones TS"
        Me.BSesiones.UseVisualStyleBackColor = True
        '
        'BInfo
        '
        Me.BInfo.Location = New System.Drawing.Point(134, 405)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(71, 23)
        Me.BInfo.TabIndex = 26
        Me.BInfo.TabStop = False
        Me.BInfo.Text = "Sys Info"
        Me.BInfo.UseVisualStyleBackColor = True
        '
        'FPresentacion
        '
        Me.AcceptButton = Me.b_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(281, 439)
        Me.ControlBox = False
        Me.Controls.Add(Me.BInfo)
        Me.Controls.Add(Me.BSesiones)
        Me.Controls.Add(Me.Lwww)
        Me.Controls.Add(Me.LMail)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.b_ok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LActivacion)
        Me.Controls.Add(Me.Panel3D7)
        Me.Controls.Add(Me.p_aviso)
        Me.Controls.Add(Me.Panel3D5)
        Me.Controls.Add(Me.l_version)
        Me.Controls.Add(Me.p_empresa)
        Me.Controls.Add(Me.p_nombre)
        Me.Controls.Add(Me.Panel3D3)
        Me.Controls.Add(Me.Panel3D1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "FPresentacion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents b_ok As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LActivacion As System.Windows.Forms.Label
    Public WithEvents Panel3D7 As System.Windows.Forms.Label
    Public WithEvents p_aviso As System.Windows.Forms.Label
    Public WithEvents Panel3D5 As System.Windows.Forms.Label
    Public WithEvents l_version As System.Windows.Forms.Label
    Public WithEvents p_empresa As System.Windows.Forms.Label
    Public WithEvents p_nombre As System.Windows.Forms.Label
    Public WithEvents Panel3D3 As System.Windows.Forms.Label
    Public WithEvents Panel3D1 As System.Windows.Forms.Label
    Public WithEvents Image2 As PictureBox
    Public WithEvents Lwww As Label
    Public WithEvents LMail As Label
    Friend WithEvents BSesiones As Button
    Friend WithEvents BInfo As Button
End Class
