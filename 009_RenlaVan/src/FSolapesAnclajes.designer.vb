<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSolapesAnclajes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CoDiametro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSolapesAnclajes))
        Me.FrAnclajes = New System.Windows.Forms.GroupBox()
        Me.f_materiales = New System.Windows.Forms.GroupBox()
        Me.P_Fyk = New System.Windows.Forms.Label()
        Me.l_m_5 = New System.Windows.Forms.Label()
        Me.l_m_0 = New System.Windows.Forms.Label()
        Me.P_Fck = New System.Windows.Forms.Label()
        Me.l_m_2 = New System.Windows.Forms.Label()
        Me.l_m_4 = New System.Windows.Forms.Label()
        Me.f_pos = New System.Windows.Forms.GroupBox()
        Me.o_pos_0 = New System.Windows.Forms.RadioButton()
        Me.o_pos_1 = New System.Windows.Forms.RadioButton()
        Me.l_m_8 = New System.Windows.Forms.Label()
        Me.l_m_9 = New System.Windows.Forms.Label()
        Me.FrLAncl = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.P_Neta = New System.Windows.Forms.Label()
        Me.P_L = New System.Windows.Forms.Label()
        Me.l_m_1 = New System.Windows.Forms.Label()
        Me.l_m_3 = New System.Windows.Forms.Label()
        Me.l_m_6 = New System.Windows.Forms.Label()
        Me.l_m_7 = New System.Windows.Forms.Label()
        Me.FrSolapes = New System.Windows.Forms.GroupBox()
        Me.FrDistancia = New System.Windows.Forms.GroupBox()
        Me.o_d_1 = New System.Windows.Forms.RadioButton()
        Me.o_d_0 = New System.Windows.Forms.RadioButton()
        Me.FrLSola = New System.Windows.Forms.GroupBox()
        Me.P_Solape = New System.Windows.Forms.Label()
        Me.P_Alfa = New System.Windows.Forms.Label()
        Me.l_m_15 = New System.Windows.Forms.Label()
        Me.l_m_14 = New System.Windows.Forms.Label()
        Me.l_m_13 = New System.Windows.Forms.Label()
        Me.f_pp = New System.Windows.Forms.GroupBox()
        Me.o_pp_4 = New System.Windows.Forms.RadioButton()
        Me.o_pp_3 = New System.Windows.Forms.RadioButton()
        Me.o_pp_2 = New System.Windows.Forms.RadioButton()
        Me.o_pp_1 = New System.Windows.Forms.RadioButton()
        Me.o_pp_0 = New System.Windows.Forms.RadioButton()
        Me.FrTipoEsf = New System.Windows.Forms.GroupBox()
        Me.o_esf_0 = New System.Windows.Forms.RadioButton()
        Me.o_esf_1 = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CoDiametro = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.FrAnclajes.SuspendLayout()
        Me.f_materiales.SuspendLayout()
        Me.f_pos.SuspendLayout()
        Me.FrLAncl.SuspendLayout()
        Me.FrSolapes.SuspendLayout()
        Me.FrDistancia.SuspendLayout()
        Me.FrLSola.SuspendLayout()
        Me.f_pp.SuspendLayout()
        Me.FrTipoEsf.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrAnclajes
        '
        Me.FrAnclajes.BackColor = System.Drawing.SystemColors.Control
        Me.FrAnclajes.Controls.Add(Me.f_materiales)
        Me.FrAnclajes.Controls.Add(Me.f_pos)
        Me.FrAnclajes.Controls.Add(Me.FrLAncl)
        Me.FrAnclajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrAnclajes.Location = New System.Drawing.Point(12, 38)
        Me.FrAnclajes.Name = "FrAnclajes"
        Me.FrAnclajes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAnclajes.Size = New System.Drawing.Size(448, 158)
        Me.FrAnclajes.TabIndex = 22
        Me.FrAnclajes.TabStop = False
        Me.FrAnclajes.Text = "Anclajes"
        '
        'f_materiales
        '
        Me.f_materiales.BackColor = System.Drawing.SystemColors.Control
        Me.f_materiales.Controls.Add(Me.P_Fyk)
        Me.f_materiales.Controls.Add(Me.l_m_5)
        Me.f_materiales.Controls.Add(Me.l_m_0)
        Me.f_materiales.Controls.Add(Me.P_Fck)
        Me.f_materiales.Controls.Add(Me.l_m_2)
        Me.f_materiales.Controls.Add(Me.l_m_4)
        Me.f_materiales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_materiales.Location = New System.Drawing.Point(8, 16)
        Me.f_materiales.Name = "f_materiales"
        Me.f_materiales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_materiales.Size = New System.Drawing.Size(184, 69)
        Me.f_materiales.TabIndex = 33
        Me.f_materiales.TabStop = False
        Me.f_materiales.Text = "&Materiales"
        '
        'P_Fyk
        '
        Me.P_Fyk.BackColor = System.Drawing.SystemColors.Control
        Me.P_Fyk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fyk.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Fyk.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Fyk.Location = New System.Drawing.Point(46, 44)
        Me.P_Fyk.Name = "P_Fyk"
        Me.P_Fyk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Fyk.Size = New System.Drawing.Size(62, 18)
        Me.P_Fyk.TabIndex = 44
        Me.P_Fyk.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_5
        '
        Me.l_m_5.AutoSize = True
        Me.l_m_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_5.Location = New System.Drawing.Point(4, 44)
        Me.l_m_5.Name = "l_m_5"
        Me.l_m_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_5.Size = New System.Drawing.Size(21, 13)
        Me.l_m_5.TabIndex = 43
        Me.l_m_5.Text = "fyk"
        '
        'l_m_0
        '
        Me.l_m_0.AutoSize = True
        Me.l_m_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_0.Location = New System.Drawing.Point(112, 44)
        Me.l_m_0.Name = "l_m_0"
        Me.l_m_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_0.Size = New System.Drawing.Size(39, 13)
        Me.l_m_0.TabIndex = 42
        Me.l_m_0.Text = "N/mm²"
        '
        'P_Fck
        '
        Me.P_Fck.BackColor = System.Drawing.SystemColors.Control
        Me.P_Fck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Fck.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Fck.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Fck.Location = New System.Drawing.Point(46, 24)
        Me.P_Fck.Name = "P_Fck"
        Me.P_Fck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Fck.Size = New System.Drawing.Size(62, 18)
        Me.P_Fck.TabIndex = 40
        Me.P_Fck.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_2
        '
        Me.l_m_2.AutoSize = True
        Me.l_m_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_2.Location = New System.Drawing.Point(112, 24)
        Me.l_m_2.Name = "l_m_2"
        Me.l_m_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_2.Size = New System.Drawing.Size(39, 13)
        Me.l_m_2.TabIndex = 39
        Me.l_m_2.Text = "N/mm²"
        '
        'l_m_4
        '
        Me.l_m_4.AutoSize = True
        Me.l_m_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_4.Location = New System.Drawing.Point(4, 24)
        Me.l_m_4.Name = "l_m_4"
        Me.l_m_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_4.Size = New System.Drawing.Size(22, 13)
        Me.l_m_4.TabIndex = 38
        Me.l_m_4.Text = "fck"
        '
        'f_pos
        '
        Me.f_pos.BackColor = System.Drawing.SystemColors.Control
        Me.f_pos.Controls.Add(Me.o_pos_0)
        Me.f_pos.Controls.Add(Me.o_pos_1)
        Me.f_pos.Controls.Add(Me.l_m_8)
        Me.f_pos.Controls.Add(Me.l_m_9)
        Me.f_pos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_pos.Location = New System.Drawing.Point(8, 90)
        Me.f_pos.Name = "f_pos"
        Me.f_pos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_pos.Size = New System.Drawing.Size(184, 57)
        Me.f_pos.TabIndex = 24
        Me.f_pos.TabStop = False
        Me.f_pos.Text = "Posición"
        '
        'o_pos_0
        '
        Me.o_pos_0.AutoSize = True
        Me.o_pos_0.BackColor = System.Drawing.SystemColors.Control
        Me.o_pos_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pos_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pos_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pos_0.Location = New System.Drawing.Point(12, 36)
        Me.o_pos_0.Name = "o_pos_0"
        Me.o_pos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pos_0.Size = New System.Drawing.Size(48, 17)
        Me.o_pos_0.TabIndex = 26
        Me.o_pos_0.Text = "Pos I"
        Me.o_pos_0.UseVisualStyleBackColor = False
        '
        'o_pos_1
        '
        Me.o_pos_1.AutoSize = True
        Me.o_pos_1.BackColor = System.Drawing.SystemColors.Control
        Me.o_pos_1.Checked = True
        Me.o_pos_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pos_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pos_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pos_1.Location = New System.Drawing.Point(12, 20)
        Me.o_pos_1.Name = "o_pos_1"
        Me.o_pos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pos_1.Size = New System.Drawing.Size(51, 17)
        Me.o_pos_1.TabIndex = 25
        Me.o_pos_1.TabStop = True
        Me.o_pos_1.Text = "Pos II"
        Me.o_pos_1.UseVisualStyleBackColor = False
        '
        'l_m_8
        '
        Me.l_m_8.AutoSize = True
        Me.l_m_8.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_8.Location = New System.Drawing.Point(69, 20)
        Me.l_m_8.Name = "l_m_8"
        Me.l_m_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_8.Size = New System.Drawing.Size(110, 13)
        Me.l_m_8.TabIndex = 28
        Me.l_m_8.Text = "Adherencia deficiente"
        '
        'l_m_9
        '
        Me.l_m_9.AutoSize = True
        Me.l_m_9.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_9.Location = New System.Drawing.Point(69, 36)
        Me.l_m_9.Name = "l_m_9"
        Me.l_m_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_9.Size = New System.Drawing.Size(94, 13)
        Me.l_m_9.TabIndex = 27
        Me.l_m_9.Text = "Adherencia buena"
        '
        'FrLAncl
        '
        Me.FrLAncl.BackColor = System.Drawing.SystemColors.Control
        Me.FrLAncl.Controls.Add(Me.Label2)
        Me.FrLAncl.Controls.Add(Me.Label1)
        Me.FrLAncl.Controls.Add(Me.P_Neta)
        Me.FrLAncl.Controls.Add(Me.P_L)
        Me.FrLAncl.Controls.Add(Me.l_m_1)
        Me.FrLAncl.Controls.Add(Me.l_m_3)
        Me.FrLAncl.Controls.Add(Me.l_m_6)
        Me.FrLAncl.Controls.Add(Me.l_m_7)
        Me.FrLAncl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrLAncl.Location = New System.Drawing.Point(264, 16)
        Me.FrLAncl.Name = "FrLAncl"
        Me.FrLAncl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLAncl.Size = New System.Drawing.Size(176, 129)
        Me.FrLAncl.TabIndex = 17
        Me.FrLAncl.TabStop = False
        Me.FrLAncl.Text = "Longitud anclaje"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(4, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(164, 32)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "a partir de la sección donde deja de ser necesaria"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(4, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(164, 18)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "L ancl = Lb · Asnec / Asreal + d"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P_Neta
        '
        Me.P_Neta.BackColor = System.Drawing.SystemColors.Control
        Me.P_Neta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Neta.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Neta.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Neta.Location = New System.Drawing.Point(90, 48)
        Me.P_Neta.Name = "P_Neta"
        Me.P_Neta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Neta.Size = New System.Drawing.Size(52, 18)
        Me.P_Neta.TabIndex = 47
        Me.P_Neta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_L
        '
        Me.P_L.BackColor = System.Drawing.SystemColors.Control
        Me.P_L.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_L.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_L.Location = New System.Drawing.Point(90, 28)
        Me.P_L.Name = "P_L"
        Me.P_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_L.Size = New System.Drawing.Size(52, 18)
        Me.P_L.TabIndex = 46
        Me.P_L.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_1
        '
        Me.l_m_1.AutoSize = True
        Me.l_m_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_1.Location = New System.Drawing.Point(144, 28)
        Me.l_m_1.Name = "l_m_1"
        Me.l_m_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_1.Size = New System.Drawing.Size(21, 13)
        Me.l_m_1.TabIndex = 23
        Me.l_m_1.Text = "cm"
        '
        'l_m_3
        '
        Me.l_m_3.AutoSize = True
        Me.l_m_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_3.Location = New System.Drawing.Point(8, 29)
        Me.l_m_3.Name = "l_m_3"
        Me.l_m_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_3.Size = New System.Drawing.Size(52, 13)
        Me.l_m_3.TabIndex = 22
        Me.l_m_3.Text = "Lb (recto)"
        '
        'l_m_6
        '
        Me.l_m_6.AutoSize = True
        Me.l_m_6.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_6.Location = New System.Drawing.Point(8, 48)
        Me.l_m_6.Name = "l_m_6"
        Me.l_m_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_6.Size = New System.Drawing.Size(82, 13)
        Me.l_m_6.TabIndex = 21
        Me.l_m_6.Text = "Lneta (patilla tr.)"
        '
        'l_m_7
        '
        Me.l_m_7.AutoSize = True
        Me.l_m_7.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_7.Location = New System.Drawing.Point(144, 48)
        Me.l_m_7.Name = "l_m_7"
        Me.l_m_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_7.Size = New System.Drawing.Size(21, 13)
        Me.l_m_7.TabIndex = 20
        Me.l_m_7.Text = "cm"
        '
        'FrSolapes
        '
        Me.FrSolapes.BackColor = System.Drawing.SystemColors.Control
        Me.FrSolapes.Controls.Add(Me.FrDistancia)
        Me.FrSolapes.Controls.Add(Me.FrLSola)
        Me.FrSolapes.Controls.Add(Me.f_pp)
        Me.FrSolapes.Controls.Add(Me.FrTipoEsf)
        Me.FrSolapes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrSolapes.Location = New System.Drawing.Point(12, 202)
        Me.FrSolapes.Name = "FrSolapes"
        Me.FrSolapes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSolapes.Size = New System.Drawing.Size(448, 129)
        Me.FrSolapes.TabIndex = 21
        Me.FrSolapes.TabStop = False
        Me.FrSolapes.Text = "Solapes"
        '
        'FrDistancia
        '
        Me.FrDistancia.BackColor = System.Drawing.SystemColors.Control
        Me.FrDistancia.Controls.Add(Me.o_d_1)
        Me.FrDistancia.Controls.Add(Me.o_d_0)
        Me.FrDistancia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrDistancia.Location = New System.Drawing.Point(140, 20)
        Me.FrDistancia.Name = "FrDistancia"
        Me.FrDistancia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDistancia.Size = New System.Drawing.Size(124, 60)
        Me.FrDistancia.TabIndex = 0
        Me.FrDistancia.TabStop = False
        Me.FrDistancia.Text = "D entre empalmes"
        '
        'o_d_1
        '
        Me.o_d_1.AutoSize = True
        Me.o_d_1.BackColor = System.Drawing.SystemColors.Control
        Me.o_d_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_d_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_d_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_d_1.Location = New System.Drawing.Point(12, 36)
        Me.o_d_1.Name = "o_d_1"
        Me.o_d_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_d_1.Size = New System.Drawing.Size(59, 17)
        Me.o_d_1.TabIndex = 1
        Me.o_d_1.Text = ">  10 Ø"
        Me.o_d_1.UseVisualStyleBackColor = False
        '
        'o_d_0
        '
        Me.o_d_0.AutoSize = True
        Me.o_d_0.BackColor = System.Drawing.SystemColors.Control
        Me.o_d_0.Checked = True
        Me.o_d_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_d_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_d_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_d_0.Location = New System.Drawing.Point(12, 20)
        Me.o_d_0.Name = "o_d_0"
        Me.o_d_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_d_0.Size = New System.Drawing.Size(62, 17)
        Me.o_d_0.TabIndex = 2
        Me.o_d_0.TabStop = True
        Me.o_d_0.Text = "<= 10 Ø"
        Me.o_d_0.UseVisualStyleBackColor = False
        '
        'FrLSola
        '
        Me.FrLSola.BackColor = System.Drawing.SystemColors.Control
        Me.FrLSola.Controls.Add(Me.P_Solape)
        Me.FrLSola.Controls.Add(Me.P_Alfa)
        Me.FrLSola.Controls.Add(Me.l_m_15)
        Me.FrLSola.Controls.Add(Me.l_m_14)
        Me.FrLSola.Controls.Add(Me.l_m_13)
        Me.FrLSola.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrLSola.Location = New System.Drawing.Point(268, 20)
        Me.FrLSola.Name = "FrLSola"
        Me.FrLSola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrLSola.Size = New System.Drawing.Size(172, 104)
        Me.FrLSola.TabIndex = 3
        Me.FrLSola.TabStop = False
        Me.FrLSola.Text = "Longitud solape"
        '
        'P_Solape
        '
        Me.P_Solape.BackColor = System.Drawing.SystemColors.Control
        Me.P_Solape.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Solape.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Solape.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Solape.Location = New System.Drawing.Point(80, 60)
        Me.P_Solape.Name = "P_Solape"
        Me.P_Solape.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Solape.Size = New System.Drawing.Size(56, 18)
        Me.P_Solape.TabIndex = 48
        Me.P_Solape.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'P_Alfa
        '
        Me.P_Alfa.BackColor = System.Drawing.SystemColors.Control
        Me.P_Alfa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.P_Alfa.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_Alfa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.P_Alfa.Location = New System.Drawing.Point(80, 39)
        Me.P_Alfa.Name = "P_Alfa"
        Me.P_Alfa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.P_Alfa.Size = New System.Drawing.Size(56, 18)
        Me.P_Alfa.TabIndex = 47
        Me.P_Alfa.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_m_15
        '
        Me.l_m_15.AutoSize = True
        Me.l_m_15.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_15.Location = New System.Drawing.Point(140, 64)
        Me.l_m_15.Name = "l_m_15"
        Me.l_m_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_15.Size = New System.Drawing.Size(21, 13)
        Me.l_m_15.TabIndex = 7
        Me.l_m_15.Text = "cm"
        '
        'l_m_14
        '
        Me.l_m_14.AutoSize = True
        Me.l_m_14.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_14.Location = New System.Drawing.Point(8, 64)
        Me.l_m_14.Name = "l_m_14"
        Me.l_m_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_14.Size = New System.Drawing.Size(56, 13)
        Me.l_m_14.TabIndex = 8
        Me.l_m_14.Text = "L solapo ="
        '
        'l_m_13
        '
        Me.l_m_13.AutoSize = True
        Me.l_m_13.BackColor = System.Drawing.SystemColors.Control
        Me.l_m_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_m_13.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.l_m_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.l_m_13.Location = New System.Drawing.Point(8, 39)
        Me.l_m_13.Name = "l_m_13"
        Me.l_m_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_m_13.Size = New System.Drawing.Size(26, 16)
        Me.l_m_13.TabIndex = 9
        Me.l_m_13.Text = "a ="
        '
        'f_pp
        '
        Me.f_pp.BackColor = System.Drawing.SystemColors.Control
        Me.f_pp.Controls.Add(Me.o_pp_4)
        Me.f_pp.Controls.Add(Me.o_pp_3)
        Me.f_pp.Controls.Add(Me.o_pp_2)
        Me.f_pp.Controls.Add(Me.o_pp_1)
        Me.f_pp.Controls.Add(Me.o_pp_0)
        Me.f_pp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.f_pp.Location = New System.Drawing.Point(8, 80)
        Me.f_pp.Name = "f_pp"
        Me.f_pp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.f_pp.Size = New System.Drawing.Size(256, 45)
        Me.f_pp.TabIndex = 10
        Me.f_pp.TabStop = False
        Me.f_pp.Text = "% barras solapadas"
        '
        'o_pp_4
        '
        Me.o_pp_4.AutoSize = True
        Me.o_pp_4.BackColor = System.Drawing.SystemColors.Control
        Me.o_pp_4.Checked = True
        Me.o_pp_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pp_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pp_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pp_4.Location = New System.Drawing.Point(200, 20)
        Me.o_pp_4.Name = "o_pp_4"
        Me.o_pp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pp_4.Size = New System.Drawing.Size(42, 17)
        Me.o_pp_4.TabIndex = 11
        Me.o_pp_4.TabStop = True
        Me.o_pp_4.Text = ">50"
        Me.o_pp_4.UseVisualStyleBackColor = False
        '
        'o_pp_3
        '
        Me.o_pp_3.AutoSize = True
        Me.o_pp_3.BackColor = System.Drawing.SystemColors.Control
        Me.o_pp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pp_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pp_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pp_3.Location = New System.Drawing.Point(148, 20)
        Me.o_pp_3.Name = "o_pp_3"
        Me.o_pp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pp_3.Size = New System.Drawing.Size(36, 17)
        Me.o_pp_3.TabIndex = 12
        Me.o_pp_3.Text = "50"
        Me.o_pp_3.UseVisualStyleBackColor = False
        '
        'o_pp_2
        '
        Me.o_pp_2.AutoSize = True
        Me.o_pp_2.BackColor = System.Drawing.SystemColors.Control
        Me.o_pp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pp_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pp_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pp_2.Location = New System.Drawing.Point(100, 20)
        Me.o_pp_2.Name = "o_pp_2"
        Me.o_pp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pp_2.Size = New System.Drawing.Size(36, 17)
        Me.o_pp_2.TabIndex = 14
        Me.o_pp_2.Text = "33"
        Me.o_pp_2.UseVisualStyleBackColor = False
        '
        'o_pp_1
        '
        Me.o_pp_1.AutoSize = True
        Me.o_pp_1.BackColor = System.Drawing.SystemColors.Control
        Me.o_pp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pp_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pp_1.Location = New System.Drawing.Point(52, 20)
        Me.o_pp_1.Name = "o_pp_1"
        Me.o_pp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pp_1.Size = New System.Drawing.Size(36, 17)
        Me.o_pp_1.TabIndex = 15
        Me.o_pp_1.Text = "25"
        Me.o_pp_1.UseVisualStyleBackColor = False
        '
        'o_pp_0
        '
        Me.o_pp_0.AutoSize = True
        Me.o_pp_0.BackColor = System.Drawing.SystemColors.Control
        Me.o_pp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_pp_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_pp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_pp_0.Location = New System.Drawing.Point(4, 20)
        Me.o_pp_0.Name = "o_pp_0"
        Me.o_pp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_pp_0.Size = New System.Drawing.Size(36, 17)
        Me.o_pp_0.TabIndex = 43
        Me.o_pp_0.Text = "20"
        Me.o_pp_0.UseVisualStyleBackColor = False
        '
        'FrTipoEsf
        '
        Me.FrTipoEsf.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipoEsf.Controls.Add(Me.o_esf_0)
        Me.FrTipoEsf.Controls.Add(Me.o_esf_1)
        Me.FrTipoEsf.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipoEsf.Location = New System.Drawing.Point(8, 20)
        Me.FrTipoEsf.Name = "FrTipoEsf"
        Me.FrTipoEsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipoEsf.Size = New System.Drawing.Size(128, 60)
        Me.FrTipoEsf.TabIndex = 40
        Me.FrTipoEsf.TabStop = False
        Me.FrTipoEsf.Text = "Tipo de esfuerzo"
        '
        'o_esf_0
        '
        Me.o_esf_0.AutoSize = True
        Me.o_esf_0.BackColor = System.Drawing.SystemColors.Control
        Me.o_esf_0.Checked = True
        Me.o_esf_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_esf_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_esf_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_esf_0.Location = New System.Drawing.Point(12, 20)
        Me.o_esf_0.Name = "o_esf_0"
        Me.o_esf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_esf_0.Size = New System.Drawing.Size(66, 17)
        Me.o_esf_0.TabIndex = 42
        Me.o_esf_0.TabStop = True
        Me.o_esf_0.Text = "Tracción"
        Me.o_esf_0.UseVisualStyleBackColor = False
        '
        'o_esf_1
        '
        Me.o_esf_1.AutoSize = True
        Me.o_esf_1.BackColor = System.Drawing.SystemColors.Control
        Me.o_esf_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.o_esf_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o_esf_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.o_esf_1.Location = New System.Drawing.Point(12, 36)
        Me.o_esf_1.Name = "o_esf_1"
        Me.o_esf_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.o_esf_1.Size = New System.Drawing.Size(79, 17)
        Me.o_esf_1.TabIndex = 41
        Me.o_esf_1.Text = "Compresión"
        Me.o_esf_1.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.CoDiametro, Me.ToolStripLabel2, Me.ToolStripSeparator1, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(471, 25)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripLabel1.Text = "Ø armadura"
        '
        'CoDiametro
        '
        Me.CoDiametro.Name = "CoDiametro"
        Me.CoDiametro.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripLabel2.Text = "mm"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = CType(resources.GetObject("TSB_Imprimir.Image"), System.Drawing.Image)
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(65, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        Me.TSB_Imprimir.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator2.Visible = False
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'FSolapesAnclajes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(471, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.FrAnclajes)
        Me.Controls.Add(Me.FrSolapes)
        Me.Name = "FSolapesAnclajes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Solapes y Anclajes EHE08-Art 69º"
        Me.FrAnclajes.ResumeLayout(False)
        Me.f_materiales.ResumeLayout(False)
        Me.f_materiales.PerformLayout()
        Me.f_pos.ResumeLayout(False)
        Me.f_pos.PerformLayout()
        Me.FrLAncl.ResumeLayout(False)
        Me.FrLAncl.PerformLayout()
        Me.FrSolapes.ResumeLayout(False)
        Me.FrDistancia.ResumeLayout(False)
        Me.FrDistancia.PerformLayout()
        Me.FrLSola.ResumeLayout(False)
        Me.FrLSola.PerformLayout()
        Me.f_pp.ResumeLayout(False)
        Me.f_pp.PerformLayout()
        Me.FrTipoEsf.ResumeLayout(False)
        Me.FrTipoEsf.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrAnclajes As GroupBox
    Public WithEvents f_materiales As GroupBox
    Public WithEvents P_Fck As Label
    Public WithEvents l_m_2 As Label
    Public WithEvents l_m_4 As Label
    Public WithEvents f_pos As GroupBox
    Public WithEvents o_pos_0 As RadioButton
    Public WithEvents o_pos_1 As RadioButton
    Public WithEvents l_m_8 As Label
    Public WithEvents l_m_9 As Label
    Public WithEvents FrLAncl As GroupBox
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents P_Neta As Label
    Public WithEvents P_L As Label
    Public WithEvents l_m_1 As Label
    Public WithEvents l_m_3 As Label
    Public WithEvents l_m_6 As Label
    Public WithEvents l_m_7 As Label
    Public WithEvents FrSolapes As GroupBox
    Public WithEvents FrDistancia As GroupBox
    Public WithEvents o_d_1 As RadioButton
    Public WithEvents o_d_0 As RadioButton
    Public WithEvents FrLSola As GroupBox
    Public WithEvents P_Solape As Label
    Public WithEvents P_Alfa As Label
    Public WithEvents l_m_15 As Label
    Public WithEvents l_m_14 As Label
    Public WithEvents l_m_13 As Label
    Public WithEvents f_pp As GroupBox
    Public WithEvents o_pp_4 As RadioButton
    Public WithEvents o_pp_3 As RadioButton
    Public WithEvents o_pp_2 As RadioButton
    Public WithEvents o_pp_1 As RadioButton
    Public WithEvents o_pp_0 As RadioButton
    Public WithEvents FrTipoEsf As GroupBox
    Public WithEvents o_esf_0 As RadioButton
    Public WithEvents o_esf_1 As RadioButton
    Public WithEvents P_Fyk As Label
    Public WithEvents l_m_5 As Label
    Public WithEvents l_m_0 As Label
End Class
