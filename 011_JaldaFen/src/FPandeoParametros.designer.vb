<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPandeoParametros
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ChExcMinima = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.o_tras_1 = New System.Windows.Forms.RadioButton()
        Me.o_tras_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OFluen_0 = New System.Windows.Forms.RadioButton()
        Me.OFluen_1 = New System.Windows.Forms.RadioButton()
        Me.FrDisposicion = New System.Windows.Forms.GroupBox()
        Me.ODispo_3 = New System.Windows.Forms.RadioButton()
        Me.ODispo_0 = New System.Windows.Forms.RadioButton()
        Me.ODispo_1 = New System.Windows.Forms.RadioButton()
        Me.ODispo_2 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBeta = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.FrDisposicion.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChExcMinima
        '
        Me.ChExcMinima.AutoSize = True
        Me.ChExcMinima.BackColor = System.Drawing.SystemColors.Control
        Me.ChExcMinima.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChExcMinima.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChExcMinima.Location = New System.Drawing.Point(12, 230)
        Me.ChExcMinima.Name = "ChExcMinima"
        Me.ChExcMinima.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChExcMinima.Size = New System.Drawing.Size(256, 17)
        Me.ChExcMinima.TabIndex = 3
        Me.ChExcMinima.Text = "Aplicar excentricidad mínima   (Canto/20  ó 2cm)"
        Me.ChExcMinima.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.o_tras_1)
        Me.Frame1.Controls.Add(Me.o_tras_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(210, 81)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(121, 61)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tipo estructura"
        '
        'o_tras_1
        '
        Me.o_tras_1.AutoSize = True
        Me.o_tras_1.BackColor = System.Drawing.SystemColors.Control
        Me.o_tras_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_tras_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_tras_1.Location = New System.Drawing.Point(24, 40)
        Me.o_tras_1.Name = "o_tras_1"
        Me.o_tras_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_tras_1.Size = New System.Drawing.Size(82, 17)
        Me.o_tras_1.TabIndex = 1
        Me.o_tras_1.TabStop = True
        Me.o_tras_1.Text = "Traslacional"
        Me.o_tras_1.UseVisualStyleBackColor = False
        '
        'o_tras_0
        '
        Me.o_tras_0.AutoSize = True
        Me.o_tras_0.BackColor = System.Drawing.SystemColors.Control
        Me.o_tras_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_tras_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_tras_0.Location = New System.Drawing.Point(24, 20)
        Me.o_tras_0.Name = "o_tras_0"
        Me.o_tras_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_tras_0.Size = New System.Drawing.Size(87, 17)
        Me.o_tras_0.TabIndex = 0
        Me.o_tras_0.TabStop = True
        Me.o_tras_0.Text = "Intraslacional"
        Me.o_tras_0.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.OFluen_0)
        Me.Frame2.Controls.Add(Me.OFluen_1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(12, 158)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(309, 65)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Efectos de fluencia"
        '
        'OFluen_0
        '
        Me.OFluen_0.AutoSize = True
        Me.OFluen_0.BackColor = System.Drawing.SystemColors.Control
        Me.OFluen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFluen_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFluen_0.Location = New System.Drawing.Point(12, 20)
        Me.OFluen_0.Name = "OFluen_0"
        Me.OFluen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFluen_0.Size = New System.Drawing.Size(224, 17)
        Me.OFluen_0.TabIndex = 0
        Me.OFluen_0.TabStop = True
        Me.OFluen_0.Text = "Axil cuasipermanente <= 70 % del axil total"
        Me.OFluen_0.UseVisualStyleBackColor = False
        '
        'OFluen_1
        '
        Me.OFluen_1.AutoSize = True
        Me.OFluen_1.BackColor = System.Drawing.SystemColors.Control
        Me.OFluen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFluen_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFluen_1.Location = New System.Drawing.Point(12, 40)
        Me.OFluen_1.Name = "OFluen_1"
        Me.OFluen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFluen_1.Size = New System.Drawing.Size(218, 17)
        Me.OFluen_1.TabIndex = 1
        Me.OFluen_1.TabStop = True
        Me.OFluen_1.Text = "Axil cuasipermanente > 70 % del axil total"
        Me.OFluen_1.UseVisualStyleBackColor = False
        '
        'FrDisposicion
        '
        Me.FrDisposicion.BackColor = System.Drawing.SystemColors.Control
        Me.FrDisposicion.Controls.Add(Me.ODispo_3)
        Me.FrDisposicion.Controls.Add(Me.ODispo_0)
        Me.FrDisposicion.Controls.Add(Me.ODispo_1)
        Me.FrDisposicion.Controls.Add(Me.ODispo_2)
        Me.FrDisposicion.Controls.Add(Me.Label7)
        Me.FrDisposicion.Controls.Add(Me.LBeta)
        Me.FrDisposicion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrDisposicion.Location = New System.Drawing.Point(12, 12)
        Me.FrDisposicion.Name = "FrDisposicion"
        Me.FrDisposicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDisposicion.Size = New System.Drawing.Size(185, 130)
        Me.FrDisposicion.TabIndex = 0
        Me.FrDisposicion.TabStop = False
        Me.FrDisposicion.Text = "Disposición de la armadura"
        '
        'ODispo_3
        '
        Me.ODispo_3.AutoSize = True
        Me.ODispo_3.BackColor = System.Drawing.SystemColors.Control
        Me.ODispo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODispo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODispo_3.Location = New System.Drawing.Point(4, 83)
        Me.ODispo_3.Name = "ODispo_3"
        Me.ODispo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODispo_3.Size = New System.Drawing.Size(101, 17)
        Me.ODispo_3.TabIndex = 3
        Me.ODispo_3.TabStop = True
        Me.ODispo_3.Text = "Sección circular"
        Me.ODispo_3.UseVisualStyleBackColor = False
        '
        'ODispo_0
        '
        Me.ODispo_0.AutoSize = True
        Me.ODispo_0.BackColor = System.Drawing.SystemColors.Control
        Me.ODispo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODispo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODispo_0.Location = New System.Drawing.Point(4, 24)
        Me.ODispo_0.Name = "ODispo_0"
        Me.ODispo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODispo_0.Size = New System.Drawing.Size(168, 17)
        Me.ODispo_0.TabIndex = 0
        Me.ODispo_0.TabStop = True
        Me.ODispo_0.Text = "Dispuesta a lo largo del ancho"
        Me.ODispo_0.UseVisualStyleBackColor = False
        '
        'ODispo_1
        '
        Me.ODispo_1.AutoSize = True
        Me.ODispo_1.BackColor = System.Drawing.SystemColors.Control
        Me.ODispo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODispo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODispo_1.Location = New System.Drawing.Point(4, 44)
        Me.ODispo_1.Name = "ODispo_1"
        Me.ODispo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODispo_1.Size = New System.Drawing.Size(165, 17)
        Me.ODispo_1.TabIndex = 1
        Me.ODispo_1.TabStop = True
        Me.ODispo_1.Text = "Dispuesta a lo largo del canto"
        Me.ODispo_1.UseVisualStyleBackColor = False
        '
        'ODispo_2
        '
        Me.ODispo_2.AutoSize = True
        Me.ODispo_2.BackColor = System.Drawing.SystemColors.Control
        Me.ODispo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODispo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODispo_2.Location = New System.Drawing.Point(4, 64)
        Me.ODispo_2.Name = "ODispo_2"
        Me.ODispo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODispo_2.Size = New System.Drawing.Size(161, 17)
        Me.ODispo_2.TabIndex = 2
        Me.ODispo_2.TabStop = True
        Me.ODispo_2.Text = "Dispuesta en todas las caras"
        Me.ODispo_2.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(24, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Beta  ß ="
        '
        'LBeta
        '
        Me.LBeta.BackColor = System.Drawing.SystemColors.Control
        Me.LBeta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBeta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBeta.Location = New System.Drawing.Point(76, 105)
        Me.LBeta.Name = "LBeta"
        Me.LBeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBeta.Size = New System.Drawing.Size(49, 21)
        Me.LBeta.TabIndex = 5
        Me.LBeta.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Resources.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(257, 20)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(74, 33)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FPandeoParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChExcMinima)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.FrDisposicion)
        Me.Name = "FPandeoParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parámetros para cálculo de pandeo"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.FrDisposicion.ResumeLayout(False)
        Me.FrDisposicion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents ChExcMinima As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents o_tras_1 As System.Windows.Forms.RadioButton
	Public WithEvents o_tras_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents OFluen_0 As System.Windows.Forms.RadioButton
	Public WithEvents OFluen_1 As System.Windows.Forms.RadioButton
	Public WithEvents BCerrar As System.Windows.Forms.Button
	Public WithEvents FrDisposicion As System.Windows.Forms.GroupBox
	Public WithEvents ODispo_0 As System.Windows.Forms.RadioButton
	Public WithEvents ODispo_1 As System.Windows.Forms.RadioButton
	Public WithEvents ODispo_2 As System.Windows.Forms.RadioButton
	Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LBeta As System.Windows.Forms.Label
    Public WithEvents ODispo_3 As System.Windows.Forms.RadioButton
#End Region
End Class
