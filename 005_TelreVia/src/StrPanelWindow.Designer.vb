Partial Class StrPanelWindow
    Inherits System.Windows.Forms.Panel

    'Reemplaza a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents LabelTitulo As System.Windows.Forms.Label
    Friend WithEvents PanelFrontal As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LabelTitulo = New System.Windows.Forms.Label()
        Me.PanelFrontal = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        'LabelTitulo
        Me.LabelTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTitulo.BackColor = System.Drawing.SystemColors.Highlight
        Me.LabelTitulo.ForeColor = System.Drawing.Color.White
        Me.LabelTitulo.Location = New System.Drawing.Point(4, 4)
        Me.LabelTitulo.Name = "LabelTitulo"
        Me.LabelTitulo.Size = New System.Drawing.Size(240, 16)
        Me.LabelTitulo.TabIndex = 4
        Me.LabelTitulo.Text = "StrPanelWindow"
        'PanelFrontal
        Me.PanelFrontal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFrontal.BackColor = System.Drawing.SystemColors.Control
        Me.PanelFrontal.Location = New System.Drawing.Point(4, 20)
        Me.PanelFrontal.Name = "PanelFrontal"
        Me.PanelFrontal.Size = New System.Drawing.Size(240, 96)
        Me.PanelFrontal.TabIndex = 5
        Me.PanelFrontal.Visible = False
        'StrPanelWindow
        Me.BackColor = System.Drawing.SystemColors.Highlight
        Me.Controls.Add(Me.LabelTitulo)
        Me.Controls.Add(Me.PanelFrontal)
        Me.Name = "StrPanelWindow"
        Me.Size = New System.Drawing.Size(248, 120)
        Me.ResumeLayout(False)

    End Sub

End Class
