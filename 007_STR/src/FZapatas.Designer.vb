<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZapatas
    Inherits System.Windows.Forms.Form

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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrTipo = New System.Windows.Forms.GroupBox()
        Me.GrRectangular = New System.Windows.Forms.GroupBox()
        Me.TValor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CoForma = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoUbicacion = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoPilares = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CoConexion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrExc = New System.Windows.Forms.GroupBox()
        Me.TExcVNeg = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TExcUneg = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TExcVPos = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TExcUpos = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GrTipo.SuspendLayout()
        Me.GrRectangular.SuspendLayout()
        Me.GrExc.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(631, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.STR.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_Aceptar.Text = "&Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.STR.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrTipo
        '
        Me.GrTipo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTipo.Controls.Add(Me.GrExc)
        Me.GrTipo.Controls.Add(Me.GrRectangular)
        Me.GrTipo.Controls.Add(Me.CoForma)
        Me.GrTipo.Controls.Add(Me.Label4)
        Me.GrTipo.Controls.Add(Me.CoUbicacion)
        Me.GrTipo.Controls.Add(Me.Label3)
        Me.GrTipo.Controls.Add(Me.CoPilares)
        Me.GrTipo.Controls.Add(Me.Label2)
        Me.GrTipo.Controls.Add(Me.CoConexion)
        Me.GrTipo.Controls.Add(Me.Label1)
        Me.GrTipo.Location = New System.Drawing.Point(12, 37)
        Me.GrTipo.Name = "GrTipo"
        Me.GrTipo.Size = New System.Drawing.Size(607, 242)
        Me.GrTipo.TabIndex = 1
        Me.GrTipo.TabStop = False
        Me.GrTipo.Text = "Tipo de zapatas a generar"
        '
        'GrRectangular
        '
        Me.GrRectangular.Controls.Add(Me.TValor)
        Me.GrRectangular.Controls.Add(Me.Label5)
        Me.GrRectangular.Controls.Add(Me.RadioButton3)
        Me.GrRectangular.Controls.Add(Me.RadioButton2)
        Me.GrRectangular.Controls.Add(Me.RadioButton1)
        Me.GrRectangular.Location = New System.Drawing.Point(401, 35)
        Me.GrRectangular.Name = "GrRectangular"
        Me.GrRectangular.Size = New System.Drawing.Size(200, 99)
        Me.GrRectangular.TabIndex = 10
        Me.GrRectangular.TabStop = False
        Me.GrRectangular.Text = "Zapata rectangular"
        Me.GrRectangular.Visible = False
        '
        'TValor
        '
        Me.TValor.Location = New System.Drawing.Point(43, 71)
        Me.TValor.Name = "TValor"
        Me.TValor.Size = New System.Drawing.Size(63, 20)
        Me.TValor.TabIndex = 4
        Me.TValor.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Valor"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 42)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(83, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "X / Y = CTE"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(103, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Ancho Y fijo"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Largo X fijo"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CoForma
        '
        Me.CoForma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoForma.FormattingEnabled = True
        Me.CoForma.Location = New System.Drawing.Point(164, 86)
        Me.CoForma.Name = "CoForma"
        Me.CoForma.Size = New System.Drawing.Size(213, 21)
        Me.CoForma.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Forma en planta"
        '
        'CoUbicacion
        '
        Me.CoUbicacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUbicacion.FormattingEnabled = True
        Me.CoUbicacion.Location = New System.Drawing.Point(164, 113)
        Me.CoUbicacion.Name = "CoUbicacion"
        Me.CoUbicacion.Size = New System.Drawing.Size(213, 21)
        Me.CoUbicacion.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Según su ubicación"
        '
        'CoPilares
        '
        Me.CoPilares.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPilares.FormattingEnabled = True
        Me.CoPilares.Location = New System.Drawing.Point(164, 59)
        Me.CoPilares.Name = "CoPilares"
        Me.CoPilares.Size = New System.Drawing.Size(213, 21)
        Me.CoPilares.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Según nº de pilares"
        '
        'CoConexion
        '
        Me.CoConexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConexion.FormattingEnabled = True
        Me.CoConexion.Location = New System.Drawing.Point(164, 32)
        Me.CoConexion.Name = "CoConexion"
        Me.CoConexion.Size = New System.Drawing.Size(213, 21)
        Me.CoConexion.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Según el tipo de conexión"
        '
        'GrExc
        '
        Me.GrExc.Controls.Add(Me.TExcVNeg)
        Me.GrExc.Controls.Add(Me.Label99)
        Me.GrExc.Controls.Add(Me.Label100)
        Me.GrExc.Controls.Add(Me.TExcUneg)
        Me.GrExc.Controls.Add(Me.Label97)
        Me.GrExc.Controls.Add(Me.Label98)
        Me.GrExc.Controls.Add(Me.TExcVPos)
        Me.GrExc.Controls.Add(Me.Label92)
        Me.GrExc.Controls.Add(Me.Label96)
        Me.GrExc.Controls.Add(Me.TExcUpos)
        Me.GrExc.Controls.Add(Me.Label79)
        Me.GrExc.Controls.Add(Me.Label83)
        Me.GrExc.Location = New System.Drawing.Point(57, 146)
        Me.GrExc.Name = "GrExc"
        Me.GrExc.Size = New System.Drawing.Size(355, 84)
        Me.GrExc.TabIndex = 11
        Me.GrExc.TabStop = False
        Me.GrExc.Text = "Excentricidad "
        '
        'TExcVNeg
        '
        Me.TExcVNeg.AcceptsReturn = True
        Me.TExcVNeg.BackColor = System.Drawing.Color.White
        Me.TExcVNeg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcVNeg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcVNeg.Location = New System.Drawing.Point(212, 48)
        Me.TExcVNeg.MaxLength = 0
        Me.TExcVNeg.Name = "TExcVNeg"
        Me.TExcVNeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcVNeg.Size = New System.Drawing.Size(56, 20)
        Me.TExcVNeg.TabIndex = 26
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label99.Location = New System.Drawing.Point(270, 51)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(15, 13)
        Me.Label99.TabIndex = 27
        Me.Label99.Text = "m"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label100.Location = New System.Drawing.Point(164, 50)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(44, 13)
        Me.Label100.TabIndex = 25
        Me.Label100.Text = "Exc. V -"
        '
        'TExcUneg
        '
        Me.TExcUneg.AcceptsReturn = True
        Me.TExcUneg.BackColor = System.Drawing.Color.White
        Me.TExcUneg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcUneg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcUneg.Location = New System.Drawing.Point(65, 48)
        Me.TExcUneg.MaxLength = 0
        Me.TExcUneg.Name = "TExcUneg"
        Me.TExcUneg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcUneg.Size = New System.Drawing.Size(56, 20)
        Me.TExcUneg.TabIndex = 23
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label97.Location = New System.Drawing.Point(123, 51)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(15, 13)
        Me.Label97.TabIndex = 24
        Me.Label97.Text = "m"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label98.Location = New System.Drawing.Point(17, 50)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(45, 13)
        Me.Label98.TabIndex = 22
        Me.Label98.Text = "Exc. U -"
        '
        'TExcVPos
        '
        Me.TExcVPos.AcceptsReturn = True
        Me.TExcVPos.BackColor = System.Drawing.Color.White
        Me.TExcVPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcVPos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcVPos.Location = New System.Drawing.Point(212, 26)
        Me.TExcVPos.MaxLength = 0
        Me.TExcVPos.Name = "TExcVPos"
        Me.TExcVPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcVPos.Size = New System.Drawing.Size(56, 20)
        Me.TExcVPos.TabIndex = 20
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label92.Location = New System.Drawing.Point(270, 29)
        Me.Label92.Name = "Label92"
        Me.Label92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label92.Size = New System.Drawing.Size(15, 13)
        Me.Label92.TabIndex = 21
        Me.Label92.Text = "m"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label96.Location = New System.Drawing.Point(164, 28)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(47, 13)
        Me.Label96.TabIndex = 19
        Me.Label96.Text = "Exc. V +"
        '
        'TExcUpos
        '
        Me.TExcUpos.AcceptsReturn = True
        Me.TExcUpos.BackColor = System.Drawing.Color.White
        Me.TExcUpos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExcUpos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExcUpos.Location = New System.Drawing.Point(65, 26)
        Me.TExcUpos.MaxLength = 0
        Me.TExcUpos.Name = "TExcUpos"
        Me.TExcUpos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExcUpos.Size = New System.Drawing.Size(56, 20)
        Me.TExcUpos.TabIndex = 17
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label79.Location = New System.Drawing.Point(123, 29)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(15, 13)
        Me.Label79.TabIndex = 18
        Me.Label79.Text = "m"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label83.Location = New System.Drawing.Point(17, 28)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(48, 13)
        Me.Label83.TabIndex = 16
        Me.Label83.Text = "Exc. U +"
        '
        'FZapatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrTipo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FZapatas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Introducción de zapatas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrTipo.ResumeLayout(False)
        Me.GrTipo.PerformLayout()
        Me.GrRectangular.ResumeLayout(False)
        Me.GrRectangular.PerformLayout()
        Me.GrExc.ResumeLayout(False)
        Me.GrExc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As Windows.Forms.ToolStripButton
    Friend WithEvents GrTipo As Windows.Forms.GroupBox
    Friend WithEvents CoConexion As Windows.Forms.ComboBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents CoPilares As Windows.Forms.ComboBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents CoUbicacion As Windows.Forms.ComboBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents CoForma As Windows.Forms.ComboBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents GrRectangular As Windows.Forms.GroupBox
    Friend WithEvents TValor As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents RadioButton3 As Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As Windows.Forms.RadioButton
    Friend WithEvents GrExc As Windows.Forms.GroupBox
    Public WithEvents TExcVNeg As Windows.Forms.TextBox
    Public WithEvents Label99 As Windows.Forms.Label
    Public WithEvents Label100 As Windows.Forms.Label
    Public WithEvents TExcUneg As Windows.Forms.TextBox
    Public WithEvents Label97 As Windows.Forms.Label
    Public WithEvents Label98 As Windows.Forms.Label
    Public WithEvents TExcVPos As Windows.Forms.TextBox
    Public WithEvents Label92 As Windows.Forms.Label
    Public WithEvents Label96 As Windows.Forms.Label
    Public WithEvents TExcUpos As Windows.Forms.TextBox
    Public WithEvents Label79 As Windows.Forms.Label
    Public WithEvents Label83 As Windows.Forms.Label
End Class
