<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDiag
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FrC = New System.Windows.Forms.GroupBox()
        Me.b_cerrar = New System.Windows.Forms.Button()
        Me.t_x = New System.Windows.Forms.TextBox()
        Me._l_d_1 = New System.Windows.Forms.Label()
        Me._l_d_0 = New System.Windows.Forms.Label()
        Me.l_l = New System.Windows.Forms.Label()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LEstados = New System.Windows.Forms.Label()
        Me.FrC.SuspendLayout()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrC
        '
        Me.FrC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrC.BackColor = System.Drawing.SystemColors.Control
        Me.FrC.Controls.Add(Me.b_cerrar)
        Me.FrC.Controls.Add(Me.t_x)
        Me.FrC.Controls.Add(Me._l_d_1)
        Me.FrC.Controls.Add(Me._l_d_0)
        Me.FrC.Controls.Add(Me.l_l)
        Me.FrC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrC.Location = New System.Drawing.Point(12, 152)
        Me.FrC.Name = "FrC"
        Me.FrC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrC.Size = New System.Drawing.Size(360, 41)
        Me.FrC.TabIndex = 3
        Me.FrC.TabStop = False
        '
        'b_cerrar
        '
        Me.b_cerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b_cerrar.BackColor = System.Drawing.SystemColors.Control
        Me.b_cerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.b_cerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_cerrar.Location = New System.Drawing.Point(295, 8)
        Me.b_cerrar.Name = "b_cerrar"
        Me.b_cerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.b_cerrar.Size = New System.Drawing.Size(61, 29)
        Me.b_cerrar.TabIndex = 6
        Me.b_cerrar.Text = "&Cerrar"
        Me.b_cerrar.UseVisualStyleBackColor = False
        '
        't_x
        '
        Me.t_x.AcceptsReturn = True
        Me.t_x.BackColor = System.Drawing.SystemColors.Window
        Me.t_x.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.t_x.ForeColor = System.Drawing.SystemColors.WindowText
        Me.t_x.Location = New System.Drawing.Point(24, 14)
        Me.t_x.MaxLength = 0
        Me.t_x.Name = "t_x"
        Me.t_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_x.Size = New System.Drawing.Size(57, 20)
        Me.t_x.TabIndex = 2
        '
        '_l_d_1
        '
        Me._l_d_1.BackColor = System.Drawing.SystemColors.Control
        Me._l_d_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_d_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_d_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_d_1.Location = New System.Drawing.Point(168, 12)
        Me._l_d_1.Name = "_l_d_1"
        Me._l_d_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_d_1.Size = New System.Drawing.Size(75, 25)
        Me._l_d_1.TabIndex = 5
        '
        '_l_d_0
        '
        Me._l_d_0.BackColor = System.Drawing.SystemColors.Control
        Me._l_d_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._l_d_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._l_d_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._l_d_0.Location = New System.Drawing.Point(87, 12)
        Me._l_d_0.Name = "_l_d_0"
        Me._l_d_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._l_d_0.Size = New System.Drawing.Size(75, 25)
        Me._l_d_0.TabIndex = 4
        '
        'l_l
        '
        Me.l_l.BackColor = System.Drawing.SystemColors.Control
        Me.l_l.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l.Location = New System.Drawing.Point(4, 16)
        Me.l_l.Name = "l_l"
        Me.l_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l.Size = New System.Drawing.Size(17, 21)
        Me.l_l.TabIndex = 3
        Me.l_l.Text = "x ="
        '
        'p1
        '
        Me.p1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p1.BackColor = System.Drawing.Color.White
        Me.p1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p1.Cursor = System.Windows.Forms.Cursors.Default
        Me.p1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p1.Location = New System.Drawing.Point(12, 12)
        Me.p1.Name = "p1"
        Me.p1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.p1.Size = New System.Drawing.Size(360, 118)
        Me.p1.TabIndex = 2
        Me.p1.TabStop = False
        '
        'LEstados
        '
        Me.LEstados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEstados.BackColor = System.Drawing.SystemColors.Control
        Me.LEstados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEstados.Location = New System.Drawing.Point(12, 133)
        Me.LEstados.Name = "LEstados"
        Me.LEstados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstados.Size = New System.Drawing.Size(360, 21)
        Me.LEstados.TabIndex = 8
        '
        'FDiag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 202)
        Me.Controls.Add(Me.LEstados)
        Me.Controls.Add(Me.FrC)
        Me.Controls.Add(Me.p1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FDiag"
        Me.Text = "Diagramas"
        Me.FrC.ResumeLayout(False)
        Me.FrC.PerformLayout()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrC As GroupBox
    Public WithEvents b_cerrar As Button
    Public WithEvents t_x As TextBox
    Public WithEvents _l_d_1 As Label
    Public WithEvents _l_d_0 As Label
    Public WithEvents l_l As Label
    Public WithEvents p1 As PictureBox
    Public WithEvents ToolTip1 As ToolTip
    Public WithEvents LEstados As System.Windows.Forms.Label
End Class
