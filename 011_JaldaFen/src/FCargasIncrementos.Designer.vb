<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCargasIncrementos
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.SplitC1 = New System.Windows.Forms.SplitContainer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BQuitar = New System.Windows.Forms.Button()
        Me.BPoner = New System.Windows.Forms.Button()
        Me.ListaTodas = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BAgrupar = New System.Windows.Forms.Button()
        Me.BBajar = New System.Windows.Forms.Button()
        Me.BSubir = New System.Windows.Forms.Button()
        Me.ListaSel = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TCoef = New System.Windows.Forms.TextBox()
        Me.LCoef = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitC1.Panel1.SuspendLayout()
        Me.SplitC1.Panel2.SuspendLayout()
        Me.SplitC1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(537, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(77, 37)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(431, 20)
        Me.TNombre.TabIndex = 6
        '
        'SplitC1
        '
        Me.SplitC1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitC1.Location = New System.Drawing.Point(12, 63)
        Me.SplitC1.Name = "SplitC1"
        '
        'SplitC1.Panel1
        '
        Me.SplitC1.Panel1.Controls.Add(Me.LCoef)
        Me.SplitC1.Panel1.Controls.Add(Me.TCoef)
        Me.SplitC1.Panel1.Controls.Add(Me.Label2)
        Me.SplitC1.Panel1.Controls.Add(Me.BQuitar)
        Me.SplitC1.Panel1.Controls.Add(Me.BPoner)
        Me.SplitC1.Panel1.Controls.Add(Me.ListaTodas)
        '
        'SplitC1.Panel2
        '
        Me.SplitC1.Panel2.Controls.Add(Me.Label3)
        Me.SplitC1.Panel2.Controls.Add(Me.BAgrupar)
        Me.SplitC1.Panel2.Controls.Add(Me.BBajar)
        Me.SplitC1.Panel2.Controls.Add(Me.BSubir)
        Me.SplitC1.Panel2.Controls.Add(Me.ListaSel)
        Me.SplitC1.Size = New System.Drawing.Size(513, 281)
        Me.SplitC1.SplitterDistance = 254
        Me.SplitC1.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Lista de cargas definidas:"
        '
        'BQuitar
        '
        Me.BQuitar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BQuitar.Image = My.Resources.Resources.GoToPrevious
        Me.BQuitar.Location = New System.Drawing.Point(207, 116)
        Me.BQuitar.Name = "BQuitar"
        Me.BQuitar.Size = New System.Drawing.Size(42, 33)
        Me.BQuitar.TabIndex = 10
        Me.BQuitar.UseVisualStyleBackColor = True
        '
        'BPoner
        '
        Me.BPoner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPoner.Image = My.Resources.Resources.GoToNextHS
        Me.BPoner.Location = New System.Drawing.Point(207, 77)
        Me.BPoner.Name = "BPoner"
        Me.BPoner.Size = New System.Drawing.Size(42, 33)
        Me.BPoner.TabIndex = 9
        Me.BPoner.UseVisualStyleBackColor = True
        '
        'ListaTodas
        '
        Me.ListaTodas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaTodas.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaTodas.FormattingEnabled = True
        Me.ListaTodas.ItemHeight = 14
        Me.ListaTodas.Location = New System.Drawing.Point(3, 16)
        Me.ListaTodas.Name = "ListaTodas"
        Me.ListaTodas.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaTodas.Size = New System.Drawing.Size(200, 256)
        Me.ListaTodas.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Secuencia de cargas:"
        '
        'BAgrupar
        '
        Me.BAgrupar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAgrupar.Image = My.Resources.Resources.HtmlBalanceBracesHS
        Me.BAgrupar.Location = New System.Drawing.Point(210, 15)
        Me.BAgrupar.Name = "BAgrupar"
        Me.BAgrupar.Size = New System.Drawing.Size(42, 33)
        Me.BAgrupar.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.BAgrupar, "Omitir resultados parciales de los elementos seleccionados")
        Me.BAgrupar.UseVisualStyleBackColor = True
        '
        'BBajar
        '
        Me.BBajar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBajar.Image = My.Resources.Resources.GoDownHS
        Me.BBajar.Location = New System.Drawing.Point(211, 116)
        Me.BBajar.Name = "BBajar"
        Me.BBajar.Size = New System.Drawing.Size(42, 33)
        Me.BBajar.TabIndex = 12
        Me.BBajar.UseVisualStyleBackColor = True
        '
        'BSubir
        '
        Me.BSubir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSubir.Image = My.Resources.Resources.GoUpHS
        Me.BSubir.Location = New System.Drawing.Point(211, 77)
        Me.BSubir.Name = "BSubir"
        Me.BSubir.Size = New System.Drawing.Size(42, 33)
        Me.BSubir.TabIndex = 11
        Me.BSubir.UseVisualStyleBackColor = True
        '
        'ListaSel
        '
        Me.ListaSel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaSel.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaSel.FormattingEnabled = True
        Me.ListaSel.ItemHeight = 14
        Me.ListaSel.Location = New System.Drawing.Point(3, 15)
        Me.ListaSel.Name = "ListaSel"
        Me.ListaSel.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListaSel.Size = New System.Drawing.Size(205, 256)
        Me.ListaSel.TabIndex = 9
        '
        'TCoef
        '
        Me.TCoef.Location = New System.Drawing.Point(207, 51)
        Me.TCoef.Name = "TCoef"
        Me.TCoef.Size = New System.Drawing.Size(42, 20)
        Me.TCoef.TabIndex = 8
        Me.TCoef.Text = "1"
        '
        'LCoef
        '
        Me.LCoef.AutoSize = True
        Me.LCoef.Location = New System.Drawing.Point(208, 35)
        Me.LCoef.Name = "LCoef"
        Me.LCoef.Size = New System.Drawing.Size(32, 13)
        Me.LCoef.TabIndex = 11
        Me.LCoef.Text = "Coef."
        '
        'FCargasIncrementos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 356)
        Me.Controls.Add(Me.SplitC1)
        Me.Controls.Add(Me.TNombre)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "FCargasIncrementos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Definición de secuencia de cargas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitC1.Panel1.ResumeLayout(False)
        Me.SplitC1.Panel1.PerformLayout()
        Me.SplitC1.Panel2.ResumeLayout(False)
        Me.SplitC1.Panel2.PerformLayout()
        Me.SplitC1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents TNombre As TextBox
    Friend WithEvents SplitC1 As SplitContainer
    Friend WithEvents BQuitar As Button
    Friend WithEvents BPoner As Button
    Friend WithEvents ListaTodas As ListBox
    Friend WithEvents ListaSel As ListBox
    Friend WithEvents BBajar As Button
    Friend WithEvents BSubir As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents BAgrupar As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LCoef As Label
    Friend WithEvents TCoef As TextBox
End Class
