<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInfo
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
        Me.FrInfo = New System.Windows.Forms.GroupBox()
        Me.LListInfo = New System.Windows.Forms.ListBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.FrInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrInfo
        '
        Me.FrInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FrInfo.BackColor = System.Drawing.SystemColors.Control
        Me.FrInfo.Controls.Add(Me.LListInfo)
        Me.FrInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrInfo.Location = New System.Drawing.Point(12, 41)
        Me.FrInfo.Name = "FrInfo"
        Me.FrInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrInfo.Size = New System.Drawing.Size(473, 278)
        Me.FrInfo.TabIndex = 4
        Me.FrInfo.TabStop = False
        '
        'LListInfo
        '
        Me.LListInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LListInfo.BackColor = System.Drawing.SystemColors.Window
        Me.LListInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListInfo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LListInfo.ItemHeight = 14
        Me.LListInfo.Location = New System.Drawing.Point(8, 12)
        Me.LListInfo.Name = "LListInfo"
        Me.LListInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListInfo.Size = New System.Drawing.Size(461, 256)
        Me.LListInfo.TabIndex = 2
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(12, 9)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(477, 29)
        Me.LInfo.TabIndex = 5
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(209, 326)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(89, 33)
        Me.BCerrar.TabIndex = 6
        Me.BCerrar.Text = "&Aceptar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 371)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.FrInfo)
        Me.Controls.Add(Me.LInfo)
        Me.MinimizeBox = False
        Me.Name = "FInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.FrInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents FrInfo As System.Windows.Forms.GroupBox
    Public WithEvents LListInfo As System.Windows.Forms.ListBox
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
End Class
