<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCalcular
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCalcular))
        Me.BMecanismo = New System.Windows.Forms.Button()
        Me.B_CANCELAR = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.b_cerrar = New System.Windows.Forms.Button()
        Me.l_error = New System.Windows.Forms.ListBox()
        Me.LNombreEstructura = New System.Windows.Forms.Label()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.ILogo = New System.Windows.Forms.PictureBox()
        Me._p_info_1 = New System.Windows.Forms.Label()
        Me._p_info_0 = New System.Windows.Forms.Label()
        CType(Me.ILogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BMecanismo
        '
        Me.BMecanismo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMecanismo.BackColor = System.Drawing.SystemColors.Control
        Me.BMecanismo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMecanismo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMecanismo.Location = New System.Drawing.Point(427, 53)
        Me.BMecanismo.Name = "BMecanismo"
        Me.BMecanismo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMecanismo.Size = New System.Drawing.Size(189, 33)
        Me.BMecanismo.TabIndex = 16
        Me.BMecanismo.Text = "Posibles causas de mecanismos"
        Me.BMecanismo.UseVisualStyleBackColor = False
        '
        'B_CANCELAR
        '
        Me.B_CANCELAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CANCELAR.BackColor = System.Drawing.SystemColors.Control
        Me.B_CANCELAR.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.B_CANCELAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_CANCELAR.Location = New System.Drawing.Point(427, 13)
        Me.B_CANCELAR.Name = "B_CANCELAR"
        Me.B_CANCELAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_CANCELAR.Size = New System.Drawing.Size(189, 33)
        Me.B_CANCELAR.TabIndex = 13
        Me.B_CANCELAR.Tag = "&Cancel"
        Me.B_CANCELAR.Text = "&Cancelar cálculo"
        Me.B_CANCELAR.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Location = New System.Drawing.Point(427, 89)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(189, 29)
        Me.BCopiar.TabIndex = 12
        Me.BCopiar.Tag = "Print list"
        Me.BCopiar.Text = "Copiar lista"
        Me.BCopiar.UseVisualStyleBackColor = False
        Me.BCopiar.Visible = False
        '
        'b_cerrar
        '
        Me.b_cerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_cerrar.BackColor = System.Drawing.SystemColors.Control
        Me.b_cerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_cerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_cerrar.Location = New System.Drawing.Point(427, 121)
        Me.b_cerrar.Name = "b_cerrar"
        Me.b_cerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_cerrar.Size = New System.Drawing.Size(189, 29)
        Me.b_cerrar.TabIndex = 11
        Me.b_cerrar.Tag = "Close"
        Me.b_cerrar.Text = "Cerr&ar y seguir"
        Me.b_cerrar.UseVisualStyleBackColor = False
        Me.b_cerrar.Visible = False
        '
        'l_error
        '
        Me.l_error.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.l_error.BackColor = System.Drawing.Color.White
        Me.l_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_error.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_error.Location = New System.Drawing.Point(12, 89)
        Me.l_error.Name = "l_error"
        Me.l_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_error.Size = New System.Drawing.Size(408, 212)
        Me.l_error.TabIndex = 10
        '
        'LNombreEstructura
        '
        Me.LNombreEstructura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreEstructura.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreEstructura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreEstructura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreEstructura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreEstructura.Location = New System.Drawing.Point(12, 9)
        Me.LNombreEstructura.Name = "LNombreEstructura"
        Me.LNombreEstructura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreEstructura.Size = New System.Drawing.Size(408, 37)
        Me.LNombreEstructura.TabIndex = 18
        '
        'LVersion
        '
        Me.LVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVersion.BackColor = System.Drawing.SystemColors.Control
        Me.LVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LVersion.Location = New System.Drawing.Point(467, 237)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVersion.Size = New System.Drawing.Size(109, 17)
        Me.LVersion.TabIndex = 17
        Me.LVersion.Text = "----"
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ILogo
        '
        Me.ILogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ILogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ILogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ILogo.Image = CType(resources.GetObject("ILogo.Image"), System.Drawing.Image)
        Me.ILogo.Location = New System.Drawing.Point(467, 156)
        Me.ILogo.Name = "ILogo"
        Me.ILogo.Size = New System.Drawing.Size(109, 78)
        Me.ILogo.TabIndex = 19
        Me.ILogo.TabStop = False
        '
        '_p_info_1
        '
        Me._p_info_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._p_info_1.BackColor = System.Drawing.SystemColors.Control
        Me._p_info_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._p_info_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._p_info_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_info_1.Location = New System.Drawing.Point(319, 49)
        Me._p_info_1.Name = "_p_info_1"
        Me._p_info_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_info_1.Size = New System.Drawing.Size(101, 37)
        Me._p_info_1.TabIndex = 15
        '
        '_p_info_0
        '
        Me._p_info_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._p_info_0.BackColor = System.Drawing.SystemColors.Control
        Me._p_info_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._p_info_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._p_info_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._p_info_0.Location = New System.Drawing.Point(12, 49)
        Me._p_info_0.Name = "_p_info_0"
        Me._p_info_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._p_info_0.Size = New System.Drawing.Size(308, 37)
        Me._p_info_0.TabIndex = 14
        '
        'FCalcular
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.BMecanismo)
        Me.Controls.Add(Me.B_CANCELAR)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.b_cerrar)
        Me.Controls.Add(Me.l_error)
        Me.Controls.Add(Me.LNombreEstructura)
        Me.Controls.Add(Me.LVersion)
        Me.Controls.Add(Me.ILogo)
        Me.Controls.Add(Me._p_info_1)
        Me.Controls.Add(Me._p_info_0)
        Me.Name = "FCalcular"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calcular"
        CType(Me.ILogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BMecanismo As System.Windows.Forms.Button
    Public WithEvents B_CANCELAR As System.Windows.Forms.Button
    Public WithEvents BCopiar As System.Windows.Forms.Button
    Public WithEvents b_cerrar As System.Windows.Forms.Button
    Public WithEvents l_error As System.Windows.Forms.ListBox
    Public WithEvents LNombreEstructura As System.Windows.Forms.Label
    Public WithEvents LVersion As System.Windows.Forms.Label
    Public WithEvents ILogo As System.Windows.Forms.PictureBox
    Public WithEvents _p_info_1 As System.Windows.Forms.Label
    Public WithEvents _p_info_0 As System.Windows.Forms.Label
End Class
