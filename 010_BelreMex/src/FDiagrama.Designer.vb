<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDiagrama
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.StrGr = New TelreVia.StrGrid()
        Me.Pict1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(684, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 25)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.StrGr)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.Pict1)
        Me.SplitC.Size = New System.Drawing.Size(684, 412)
        Me.SplitC.SplitterDistance = 228
        Me.SplitC.TabIndex = 3
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGr.Location = New System.Drawing.Point(0, 0)
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(228, 412)
        Me.StrGr.TabIndex = 4
        '
        'Pict1
        '
        Me.Pict1.BackColor = System.Drawing.Color.White
        Me.Pict1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pict1.Location = New System.Drawing.Point(0, 0)
        Me.Pict1.Name = "Pict1"
        Me.Pict1.Size = New System.Drawing.Size(452, 412)
        Me.Pict1.TabIndex = 0
        Me.Pict1.TabStop = False
        '
        'FDiagrama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 437)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FDiagrama"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diagrama tensión-deformación del material"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.ResumeLayout(False)
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents StrGr As TelreVia.StrGrid
    Friend WithEvents Pict1 As System.Windows.Forms.PictureBox
End Class
