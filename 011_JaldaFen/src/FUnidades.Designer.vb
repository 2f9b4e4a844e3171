<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FUnidades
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
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._CSigno_1 = New System.Windows.Forms.CheckBox()
        Me._CSigno_0 = New System.Windows.Forms.CheckBox()
        Me._TEje_1 = New System.Windows.Forms.TextBox()
        Me._TEje_0 = New System.Windows.Forms.TextBox()
        Me._LEje_1 = New System.Windows.Forms.Label()
        Me._LEje_0 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CoUdLongitud = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoUdFuerza = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._CSigno_1)
        Me.Frame1.Controls.Add(Me._CSigno_0)
        Me.Frame1.Controls.Add(Me._TEje_1)
        Me.Frame1.Controls.Add(Me._TEje_0)
        Me.Frame1.Controls.Add(Me._LEje_1)
        Me.Frame1.Controls.Add(Me._LEje_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 124)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(337, 96)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Formatos"
        '
        '_CSigno_1
        '
        Me._CSigno_1.AutoSize = True
        Me._CSigno_1.BackColor = System.Drawing.SystemColors.Control
        Me._CSigno_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._CSigno_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CSigno_1.Location = New System.Drawing.Point(222, 53)
        Me._CSigno_1.Name = "_CSigno_1"
        Me._CSigno_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CSigno_1.Size = New System.Drawing.Size(91, 17)
        Me._CSigno_1.TabIndex = 11
        Me._CSigno_1.Text = "Signo + arriba"
        Me._CSigno_1.UseVisualStyleBackColor = False
        Me._CSigno_1.Visible = False
        '
        '_CSigno_0
        '
        Me._CSigno_0.AutoSize = True
        Me._CSigno_0.BackColor = System.Drawing.SystemColors.Control
        Me._CSigno_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._CSigno_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._CSigno_0.Location = New System.Drawing.Point(222, 33)
        Me._CSigno_0.Name = "_CSigno_0"
        Me._CSigno_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CSigno_0.Size = New System.Drawing.Size(104, 17)
        Me._CSigno_0.TabIndex = 8
        Me._CSigno_0.Text = "Signo + derecha"
        Me._CSigno_0.UseVisualStyleBackColor = False
        Me._CSigno_0.Visible = False
        '
        '_TEje_1
        '
        Me._TEje_1.AcceptsReturn = True
        Me._TEje_1.BackColor = System.Drawing.SystemColors.Window
        Me._TEje_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TEje_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TEje_1.Location = New System.Drawing.Point(122, 53)
        Me._TEje_1.MaxLength = 0
        Me._TEje_1.Name = "_TEje_1"
        Me._TEje_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TEje_1.Size = New System.Drawing.Size(94, 20)
        Me._TEje_1.TabIndex = 10
        '
        '_TEje_0
        '
        Me._TEje_0.AcceptsReturn = True
        Me._TEje_0.BackColor = System.Drawing.SystemColors.Window
        Me._TEje_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TEje_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._TEje_0.Location = New System.Drawing.Point(122, 29)
        Me._TEje_0.MaxLength = 0
        Me._TEje_0.Name = "_TEje_0"
        Me._TEje_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TEje_0.Size = New System.Drawing.Size(94, 20)
        Me._TEje_0.TabIndex = 7
        '
        '_LEje_1
        '
        Me._LEje_1.AutoSize = True
        Me._LEje_1.BackColor = System.Drawing.SystemColors.Control
        Me._LEje_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LEje_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LEje_1.Location = New System.Drawing.Point(9, 53)
        Me._LEje_1.Name = "_LEje_1"
        Me._LEje_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LEje_1.Size = New System.Drawing.Size(88, 13)
        Me._LEje_1.TabIndex = 9
        Me._LEje_1.Text = "Texto eje vertical"
        '
        '_LEje_0
        '
        Me._LEje_0.AutoSize = True
        Me._LEje_0.BackColor = System.Drawing.SystemColors.Control
        Me._LEje_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LEje_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LEje_0.Location = New System.Drawing.Point(9, 33)
        Me._LEje_0.Name = "_LEje_0"
        Me._LEje_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LEje_0.Size = New System.Drawing.Size(99, 13)
        Me._LEje_0.TabIndex = 6
        Me._LEje_0.Text = "Texto eje horizontal"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CoUdLongitud)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CoUdFuerza)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(337, 81)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unidades"
        '
        'CoUdLongitud
        '
        Me.CoUdLongitud.BackColor = System.Drawing.SystemColors.Window
        Me.CoUdLongitud.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUdLongitud.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUdLongitud.Location = New System.Drawing.Point(217, 45)
        Me.CoUdLongitud.Name = "CoUdLongitud"
        Me.CoUdLongitud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUdLongitud.Size = New System.Drawing.Size(58, 21)
        Me.CoUdLongitud.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(23, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(171, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ud Longitud para definir geometría"
        '
        'CoUdFuerza
        '
        Me.CoUdFuerza.BackColor = System.Drawing.SystemColors.Window
        Me.CoUdFuerza.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUdFuerza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoUdFuerza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUdFuerza.Location = New System.Drawing.Point(217, 21)
        Me.CoUdFuerza.Name = "CoUdFuerza"
        Me.CoUdFuerza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUdFuerza.Size = New System.Drawing.Size(58, 21)
        Me.CoUdFuerza.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(23, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(137, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Ud Fuerza (para diagramas)"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(361, 25)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.JaldaFen.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.JaldaFen.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'FUnidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 233)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FUnidades"
        Me.Text = "Unidades y formatos"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _CSigno_1 As System.Windows.Forms.CheckBox
    Public WithEvents _CSigno_0 As System.Windows.Forms.CheckBox
    Public WithEvents _TEje_1 As System.Windows.Forms.TextBox
    Public WithEvents _TEje_0 As System.Windows.Forms.TextBox
    Public WithEvents _LEje_1 As System.Windows.Forms.Label
    Public WithEvents _LEje_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CoUdLongitud As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents CoUdFuerza As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
End Class
