<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCargasBarraTipo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCargasBarraTipo))
        Me.B0 = New System.Windows.Forms.Button()
        Me.B1 = New System.Windows.Forms.Button()
        Me.B2 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.B3 = New System.Windows.Forms.Button()
        Me.B5 = New System.Windows.Forms.Button()
        Me.B6 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'B0
        '
        Me.B0.Image = CType(resources.GetObject("B0.Image"), System.Drawing.Image)
        Me.B0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B0.Location = New System.Drawing.Point(12, 12)
        Me.B0.Name = "B0"
        Me.B0.Size = New System.Drawing.Size(104, 51)
        Me.B0.TabIndex = 7
        Me.B0.Text = "Carga puntual"
        Me.B0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B0.UseVisualStyleBackColor = True
        '
        'B1
        '
        Me.B1.Image = CType(resources.GetObject("B1.Image"), System.Drawing.Image)
        Me.B1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B1.Location = New System.Drawing.Point(122, 12)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(104, 51)
        Me.B1.TabIndex = 8
        Me.B1.Text = "Carga repartida"
        Me.B1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B1.UseVisualStyleBackColor = True
        '
        'B2
        '
        Me.B2.Image = CType(resources.GetObject("B2.Image"), System.Drawing.Image)
        Me.B2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B2.Location = New System.Drawing.Point(232, 12)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(104, 51)
        Me.B2.TabIndex = 9
        Me.B2.Text = "Repartida en parte"
        Me.B2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B2.UseVisualStyleBackColor = True
        '
        'B4
        '
        Me.B4.Image = CType(resources.GetObject("B4.Image"), System.Drawing.Image)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B4.Location = New System.Drawing.Point(342, 12)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(104, 51)
        Me.B4.TabIndex = 10
        Me.B4.Text = "Trapecial"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B4.UseVisualStyleBackColor = True
        '
        'B3
        '
        Me.B3.Image = CType(resources.GetObject("B3.Image"), System.Drawing.Image)
        Me.B3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B3.Location = New System.Drawing.Point(452, 12)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(104, 51)
        Me.B3.TabIndex = 11
        Me.B3.Text = "Carga térmica"
        Me.B3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B3.UseVisualStyleBackColor = True
        '
        'B5
        '
        Me.B5.Image = CType(resources.GetObject("B5.Image"), System.Drawing.Image)
        Me.B5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B5.Location = New System.Drawing.Point(562, 13)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(104, 51)
        Me.B5.TabIndex = 12
        Me.B5.Text = "Carga superficial"
        Me.B5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B5.UseVisualStyleBackColor = True
        '
        'B6
        '
        Me.B6.Image = CType(resources.GetObject("B6.Image"), System.Drawing.Image)
        Me.B6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.B6.Location = New System.Drawing.Point(672, 12)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(113, 51)
        Me.B6.TabIndex = 13
        Me.B6.Text = "Superficial en parte"
        Me.B6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.B6.UseVisualStyleBackColor = True
        '
        'FCargasBarraTipo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 76)
        Me.ControlBox = False
        Me.Controls.Add(Me.B6)
        Me.Controls.Add(Me.B5)
        Me.Controls.Add(Me.B3)
        Me.Controls.Add(Me.B4)
        Me.Controls.Add(Me.B2)
        Me.Controls.Add(Me.B1)
        Me.Controls.Add(Me.B0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCargasBarraTipo"
        Me.Text = "Tipo de carga en barra"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B0 As Button
    Friend WithEvents B1 As Button
    Friend WithEvents B2 As Button
    Friend WithEvents B4 As Button
    Friend WithEvents B3 As Button
    Friend WithEvents B5 As Button
    Friend WithEvents B6 As Button
End Class
