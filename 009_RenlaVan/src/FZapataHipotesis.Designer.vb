<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FZapataHipotesis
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton
        Me.GrDatos = New System.Windows.Forms.GroupBox
        Me.CoSituacion = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TNombre = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(403, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.CoSituacion)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.TNombre)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(12, 28)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(379, 100)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        '
        'CoSituacion
        '
        Me.CoSituacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoSituacion.FormattingEnabled = True
        Me.CoSituacion.Location = New System.Drawing.Point(122, 55)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.Size = New System.Drawing.Size(236, 21)
        Me.CoSituacion.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tipo de situación"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(122, 23)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(236, 20)
        Me.TNombre.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nombre"
        '
        'FZapataHipotesis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FZapataHipotesis"
        Me.Text = "Hipótesis de cálculo de zapata"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
