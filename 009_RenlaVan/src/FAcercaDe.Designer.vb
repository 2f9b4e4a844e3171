<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAcercaDe
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fr_f_2 = New System.Windows.Forms.GroupBox()
        Me.Label1_4 = New System.Windows.Forms.Label()
        Me.Label1_5 = New System.Windows.Forms.Label()
        Me.fr_f_1 = New System.Windows.Forms.GroupBox()
        Me.Lwww = New System.Windows.Forms.Label()
        Me.LMail = New System.Windows.Forms.Label()
        Me.Label1_0 = New System.Windows.Forms.Label()
        Me.fr_f_0 = New System.Windows.Forms.GroupBox()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BSalir = New System.Windows.Forms.Button()
        Me.LLicencia3 = New System.Windows.Forms.Label()
        Me.LLicencia2 = New System.Windows.Forms.Label()
        Me.LLicencia1 = New System.Windows.Forms.Label()
        Me.BGestorLicencias = New System.Windows.Forms.Button()
        Me.fr_f_2.SuspendLayout()
        Me.fr_f_1.SuspendLayout()
        Me.fr_f_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_f_2
        '
        Me.fr_f_2.BackColor = System.Drawing.SystemColors.Control
        Me.fr_f_2.Controls.Add(Me.Label1_4)
        Me.fr_f_2.Controls.Add(Me.Label1_5)
        Me.fr_f_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr_f_2.Location = New System.Drawing.Point(32, 182)
        Me.fr_f_2.Name = "fr_f_2"
        Me.fr_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fr_f_2.Size = New System.Drawing.Size(177, 88)
        Me.fr_f_2.TabIndex = 16
        Me.fr_f_2.TabStop = False
        '
        'Label1_4
        '
        Me.Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_4.Location = New System.Drawing.Point(4, 52)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_4.Size = New System.Drawing.Size(165, 32)
        Me.Label1_4.TabIndex = 14
        Me.Label1_4.Text = "El uso del programa supone la aceptación de dicho contrato."
        Me.Label1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_5
        '
        Me.Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_5.Location = New System.Drawing.Point(4, 12)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_5.Size = New System.Drawing.Size(168, 40)
        Me.Label1_5.TabIndex = 2
        Me.Label1_5.Text = "Queda prohibido el uso de este programa sin el correspondiente contrato de licencia."
        Me.Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fr_f_1
        '
        Me.fr_f_1.BackColor = System.Drawing.SystemColors.Control
        Me.fr_f_1.Controls.Add(Me.Lwww)
        Me.fr_f_1.Controls.Add(Me.LMail)
        Me.fr_f_1.Controls.Add(Me.Label1_0)
        Me.fr_f_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr_f_1.Location = New System.Drawing.Point(32, 96)
        Me.fr_f_1.Name = "fr_f_1"
        Me.fr_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fr_f_1.Size = New System.Drawing.Size(177, 85)
        Me.fr_f_1.TabIndex = 18
        Me.fr_f_1.TabStop = False
        '
        'Lwww
        '
        Me.Lwww.AutoSize = True
        Me.Lwww.BackColor = System.Drawing.SystemColors.Control
        Me.Lwww.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lwww.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lwww.ForeColor = System.Drawing.Color.Blue
        Me.Lwww.Location = New System.Drawing.Point(30, 42)
        Me.Lwww.Name = "Lwww"
        Me.Lwww.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lwww.Size = New System.Drawing.Size(113, 13)
        Me.Lwww.TabIndex = 19
        Me.Lwww.Text = "www.ejemplosoft.example"
        '
        'LMail
        '
        Me.LMail.AutoSize = True
        Me.LMail.BackColor = System.Drawing.SystemColors.Control
        Me.LMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMail.ForeColor = System.Drawing.Color.Blue
        Me.LMail.Location = New System.Drawing.Point(30, 60)
        Me.LMail.Name = "LMail"
        Me.LMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMail.Size = New System.Drawing.Size(114, 13)
        Me.LMail.TabIndex = 18
        Me.LMail.Text = "info@ejemplosoft.example"
        '
        'Label1_0
        '
        Me.Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1_0.Location = New System.Drawing.Point(4, 16)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_0.Size = New System.Drawing.Size(169, 13)
        Me.Label1_0.TabIndex = 13
        Me.Label1_0.Text = "© Ejemplo Software SL"
        Me.Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fr_f_0
        '
        Me.fr_f_0.BackColor = System.Drawing.SystemColors.Control
        Me.fr_f_0.Controls.Add(Me.LVersion)
        Me.fr_f_0.Controls.Add(Me.Label2)
        Me.fr_f_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr_f_0.Location = New System.Drawing.Point(4, 4)
        Me.fr_f_0.Name = "fr_f_0"
        Me.fr_f_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fr_f_0.Size = New System.Drawing.Size(241, 69)
        Me.fr_f_0.TabIndex = 17
        Me.fr_f_0.TabStop = False
        '
        'LVersion
        '
        Me.LVersion.BackColor = System.Drawing.SystemColors.Control
        Me.LVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVersion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVersion.Location = New System.Drawing.Point(8, 48)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVersion.Size = New System.Drawing.Size(228, 13)
        Me.LVersion.TabIndex = 8
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(4, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(233, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "RENLAVAN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(4, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(237, 21)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Basado en normativa EHE-08"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BSalir
        '
        Me.BSalir.BackColor = System.Drawing.SystemColors.Control
        Me.BSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSalir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSalir.Location = New System.Drawing.Point(65, 388)
        Me.BSalir.Name = "BSalir"
        Me.BSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSalir.Size = New System.Drawing.Size(110, 29)
        Me.BSalir.TabIndex = 20
        Me.BSalir.Text = "Aceptar"
        Me.BSalir.UseVisualStyleBackColor = False
        '
        'LLicencia3
        '
        Me.LLicencia3.BackColor = System.Drawing.SystemColors.Control
        Me.LLicencia3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLicencia3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLicencia3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLicencia3.Location = New System.Drawing.Point(32, 316)
        Me.LLicencia3.Name = "LLicencia3"
        Me.LLicencia3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLicencia3.Size = New System.Drawing.Size(177, 20)
        Me.LLicencia3.TabIndex = 21
        Me.LLicencia3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LLicencia2
        '
        Me.LLicencia2.BackColor = System.Drawing.SystemColors.Control
        Me.LLicencia2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLicencia2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLicencia2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLicencia2.Location = New System.Drawing.Point(32, 296)
        Me.LLicencia2.Name = "LLicencia2"
        Me.LLicencia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLicencia2.Size = New System.Drawing.Size(177, 20)
        Me.LLicencia2.TabIndex = 22
        Me.LLicencia2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LLicencia1
        '
        Me.LLicencia1.BackColor = System.Drawing.SystemColors.Control
        Me.LLicencia1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLicencia1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLicencia1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLicencia1.Location = New System.Drawing.Point(32, 276)
        Me.LLicencia1.Name = "LLicencia1"
        Me.LLicencia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLicencia1.Size = New System.Drawing.Size(177, 20)
        Me.LLicencia1.TabIndex = 23
        Me.LLicencia1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BGestorLicencias
        '
        Me.BGestorLicencias.BackColor = System.Drawing.SystemColors.Control
        Me.BGestorLicencias.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGestorLicencias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGestorLicencias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGestorLicencias.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BGestorLicencias.Location = New System.Drawing.Point(65, 352)
        Me.BGestorLicencias.Name = "BGestorLicencias"
        Me.BGestorLicencias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGestorLicencias.Size = New System.Drawing.Size(110, 29)
        Me.BGestorLicencias.TabIndex = 24
        Me.BGestorLicencias.Text = "Gestor licencias"
        Me.BGestorLicencias.UseVisualStyleBackColor = False
        '
        'FAcercaDe
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(248, 435)
        Me.ControlBox = False
        Me.Controls.Add(Me.BGestorLicencias)
        Me.Controls.Add(Me.BSalir)
        Me.Controls.Add(Me.LLicencia3)
        Me.Controls.Add(Me.LLicencia2)
        Me.Controls.Add(Me.LLicencia1)
        Me.Controls.Add(Me.fr_f_2)
        Me.Controls.Add(Me.fr_f_1)
        Me.Controls.Add(Me.fr_f_0)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAcercaDe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "STR Hormigón"
        Me.fr_f_2.ResumeLayout(False)
        Me.fr_f_1.ResumeLayout(False)
        Me.fr_f_1.PerformLayout()
        Me.fr_f_0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents fr_f_2 As GroupBox
    Public WithEvents Label1_4 As Label
    Public WithEvents Label1_5 As Label
    Public WithEvents fr_f_1 As GroupBox
    Public WithEvents Label1_0 As Label
    Public WithEvents fr_f_0 As GroupBox
    Public WithEvents LVersion As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label3 As Label
    Public WithEvents BSalir As Button
    Public WithEvents LLicencia3 As Label
    Public WithEvents LLicencia2 As Label
    Public WithEvents LMail As Label
    Public WithEvents Lwww As Label
    Public WithEvents BGestorLicencias As Button
    Public WithEvents LLicencia1 As Label
End Class
