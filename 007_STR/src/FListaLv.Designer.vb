<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FListaLv
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.BDiagramaNM = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = My.Resources.Resources.PrintHS
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BImprimir.Location = New System.Drawing.Point(104, 12)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(92, 33)
        Me.BImprimir.TabIndex = 7
        Me.BImprimir.Text = "Imprimir lista"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.HoverSelection = True
        Me.LV.Location = New System.Drawing.Point(12, 51)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(561, 279)
        Me.LV.TabIndex = 8
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = My.Resources.Resources.CopyHS
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiar.Location = New System.Drawing.Point(12, 12)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(86, 33)
        Me.BCopiar.TabIndex = 6
        Me.BCopiar.Text = "Copiar lista"
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Resources.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(500, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(73, 33)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'BDiagramaNM
        '
        Me.BDiagramaNM.BackColor = System.Drawing.SystemColors.Control
        Me.BDiagramaNM.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDiagramaNM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDiagramaNM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BDiagramaNM.Location = New System.Drawing.Point(252, 12)
        Me.BDiagramaNM.Name = "BDiagramaNM"
        Me.BDiagramaNM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDiagramaNM.Size = New System.Drawing.Size(86, 33)
        Me.BDiagramaNM.TabIndex = 9
        Me.BDiagramaNM.Text = "Diagrama N-M"
        Me.BDiagramaNM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BDiagramaNM.UseVisualStyleBackColor = False
        Me.BDiagramaNM.Visible = False
        '
        'FListaLv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 342)
        Me.Controls.Add(Me.BDiagramaNM)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.BImprimir)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.BCerrar)
        Me.MinimizeBox = False
        Me.Name = "FListaLv"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BImprimir As Button
    Public WithEvents BCopiar As Button
    Public WithEvents BCerrar As Button
    Public WithEvents LV As ListView
    Public WithEvents BDiagramaNM As Button
End Class
