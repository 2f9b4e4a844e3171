Partial Class StrGrid
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.StrGrPie = New TelreVia.StrGridView()
        Me.MenuPie = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PieSumarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PieContarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PieMediaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LInfoError = New System.Windows.Forms.Label()
        Me.StrGrIni = New TelreVia.StrGridView()
        Me.StrGr = New TelreVia.StrGridView()
        Me.BDesplegable = New System.Windows.Forms.Button()
        Me.PanelInf.SuspendLayout()
        CType(Me.StrGrPie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuPie.SuspendLayout()
        CType(Me.StrGrIni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrGr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(477, 48)
        Me.PanelTop.TabIndex = 2
        '
        'PanelInf
        '
        Me.PanelInf.Controls.Add(Me.StrGrPie)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 328)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(477, 28)
        Me.PanelInf.TabIndex = 7
        Me.PanelInf.Visible = False
        '
        'StrGrPie
        '
        Me.StrGrPie.AllowUserToAddRows = False
        Me.StrGrPie.AllowUserToDeleteRows = False
        Me.StrGrPie.AllowUserToResizeColumns = False
        Me.StrGrPie.AllowUserToResizeRows = False
        Me.StrGrPie.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrPie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrPie.CaracteresSegunTipo = True
        Me.StrGrPie.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StrGrPie.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.StrGrPie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.StrGrPie.ContextMenuStrip = Me.MenuPie
        Me.StrGrPie.Location = New System.Drawing.Point(0, 3)
        Me.StrGrPie.Name = "StrGrPie"
        Me.StrGrPie.Ordenacion = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StrGrPie.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StrGrPie.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.StrGrPie.SaltarCeldasDeSoloLectura = True
        Me.StrGrPie.ShowCellErrors = False
        Me.StrGrPie.ShowEditingIcon = False
        Me.StrGrPie.ShowRowErrors = False
        Me.StrGrPie.Size = New System.Drawing.Size(477, 25)
        Me.StrGrPie.TabIndex = 7
        '
        'MenuPie
        '
        Me.MenuPie.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PieSumarMenuItem, Me.PieContarMenuItem, Me.PieMediaMenuItem})
        Me.MenuPie.Name = "MenuPie"
        Me.MenuPie.Size = New System.Drawing.Size(119, 70)
        '
        'PieSumarMenuItem
        '
        Me.PieSumarMenuItem.Image = My.Resources.Resources.Sumatorio_16
        Me.PieSumarMenuItem.Name = "PieSumarMenuItem"
        Me.PieSumarMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PieSumarMenuItem.Text = "Suma"
        '
        'PieContarMenuItem
        '
        Me.PieContarMenuItem.Name = "PieContarMenuItem"
        Me.PieContarMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PieContarMenuItem.Text = "Contar"
        '
        'PieMediaMenuItem
        '
        Me.PieMediaMenuItem.Name = "PieMediaMenuItem"
        Me.PieMediaMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.PieMediaMenuItem.Text = "Media"
        '
        'LInfoError
        '
        Me.LInfoError.AutoSize = True
        Me.LInfoError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoError.ForeColor = System.Drawing.Color.Red
        Me.LInfoError.Location = New System.Drawing.Point(44, 61)
        Me.LInfoError.Name = "LInfoError"
        Me.LInfoError.Size = New System.Drawing.Size(113, 13)
        Me.LInfoError.TabIndex = 1
        Me.LInfoError.Text = "Formato incorrecto"
        Me.LInfoError.Visible = False
        '
        'StrGrIni
        '
        Me.StrGrIni.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrIni.CaracteresSegunTipo = True
        Me.StrGrIni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StrGrIni.Location = New System.Drawing.Point(8, 178)
        Me.StrGrIni.Name = "StrGrIni"
        Me.StrGrIni.Ordenacion = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StrGrIni.SaltarCeldasDeSoloLectura = True
        Me.StrGrIni.Size = New System.Drawing.Size(184, 102)
        Me.StrGrIni.TabIndex = 5
        Me.StrGrIni.Visible = False
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.CaracteresSegunTipo = True
        Me.StrGr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StrGr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGr.Location = New System.Drawing.Point(0, 48)
        Me.StrGr.Name = "StrGr"
        Me.StrGr.Ordenacion = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StrGr.SaltarCeldasDeSoloLectura = True
        Me.StrGr.Size = New System.Drawing.Size(477, 280)
        Me.StrGr.TabIndex = 1
        '
        'BDesplegable
        '
        Me.BDesplegable.BackColor = System.Drawing.Color.Transparent
        Me.BDesplegable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDesplegable.ForeColor = System.Drawing.Color.Transparent
        Me.BDesplegable.Image = My.Resources.Resources.FillDownHS
        Me.BDesplegable.Location = New System.Drawing.Point(198, 54)
        Me.BDesplegable.Name = "BDesplegable"
        Me.BDesplegable.Size = New System.Drawing.Size(16, 20)
        Me.BDesplegable.TabIndex = 4
        Me.BDesplegable.UseVisualStyleBackColor = False
        Me.BDesplegable.Visible = False
        '
        'StrGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LInfoError)
        Me.Controls.Add(Me.StrGrIni)
        Me.Controls.Add(Me.BDesplegable)
        Me.Controls.Add(Me.StrGr)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelInf)
        Me.Name = "StrGrid"
        Me.Size = New System.Drawing.Size(477, 356)
        Me.PanelInf.ResumeLayout(False)
        CType(Me.StrGrPie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuPie.ResumeLayout(False)
        CType(Me.StrGrIni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrGr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents StrGr As StrGridView
    Public WithEvents StrGrPie As StrGridView
    Public WithEvents StrGrIni As StrGridView
    Public WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents BDesplegable As System.Windows.Forms.Button
    Public WithEvents PanelInf As System.Windows.Forms.Panel
    Friend WithEvents LInfoError As System.Windows.Forms.Label
    Friend WithEvents MenuPie As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PieContarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PieSumarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PieMediaMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
