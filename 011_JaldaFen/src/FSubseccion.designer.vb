<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSubseccion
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
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Nombre = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LvContornos = New System.Windows.Forms.ListView()
        Me.BQuitar = New System.Windows.Forms.Button()
        Me.BPoner = New System.Windows.Forms.Button()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.LvSubseccion = New System.Windows.Forms.ListView()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.TST_Nombre, Me.ToolStripSeparator3, Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(717, 25)
        Me.ToolStrip1.TabIndex = 51
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(125, 22)
        Me.ToolStripLabel3.Text = "Nombre de la subsección"
        '
        'TST_Nombre
        '
        Me.TST_Nombre.Name = "TST_Nombre"
        Me.TST_Nombre.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LvContornos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LvSubseccion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(717, 335)
        Me.SplitContainer1.SplitterDistance = 346
        Me.SplitContainer1.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BQuitar)
        Me.Panel1.Controls.Add(Me.BPoner)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(63, 335)
        Me.Panel1.TabIndex = 0
        '
        'LvContornos
        '
        Me.LvContornos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvContornos.FullRowSelect = True
        Me.LvContornos.GridLines = True
        Me.LvContornos.Location = New System.Drawing.Point(0, 0)
        Me.LvContornos.Name = "LvContornos"
        Me.LvContornos.Size = New System.Drawing.Size(346, 335)
        Me.LvContornos.TabIndex = 0
        Me.LvContornos.UseCompatibleStateImageBehavior = False
        Me.LvContornos.View = System.Windows.Forms.View.Details
        '
        'BQuitar
        '
        Me.BQuitar.Image = My.Resources.Resources.GoToPrevious
        Me.BQuitar.Location = New System.Drawing.Point(0, 112)
        Me.BQuitar.Name = "BQuitar"
        Me.BQuitar.Size = New System.Drawing.Size(60, 32)
        Me.BQuitar.TabIndex = 2
        Me.BQuitar.UseVisualStyleBackColor = True
        '
        'BPoner
        '
        Me.BPoner.Image = My.Resources.Resources.GoToNextHS
        Me.BPoner.Location = New System.Drawing.Point(0, 62)
        Me.BPoner.Name = "BPoner"
        Me.BPoner.Size = New System.Drawing.Size(60, 32)
        Me.BPoner.TabIndex = 1
        Me.BPoner.UseVisualStyleBackColor = True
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
        'LvSubseccion
        '
        Me.LvSubseccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvSubseccion.FullRowSelect = True
        Me.LvSubseccion.GridLines = True
        Me.LvSubseccion.Location = New System.Drawing.Point(63, 0)
        Me.LvSubseccion.Name = "LvSubseccion"
        Me.LvSubseccion.Size = New System.Drawing.Size(304, 335)
        Me.LvSubseccion.TabIndex = 1
        Me.LvSubseccion.UseCompatibleStateImageBehavior = False
        Me.LvSubseccion.View = System.Windows.Forms.View.Details
        '
        'FSubseccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FSubseccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Subsección"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents TST_Nombre As ToolStripTextBox
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents LvContornos As ListView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BPoner As Button
    Friend WithEvents BQuitar As Button
    Friend WithEvents LvSubseccion As ListView
End Class
