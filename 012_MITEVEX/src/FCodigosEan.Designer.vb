<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCodigosEan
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
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.LLongitud = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LDC = New System.Windows.Forms.Label()
        Me.LCodigo = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BPegar = New System.Windows.Forms.Button()
        Me.BActualizar = New System.Windows.Forms.Button()
        Me.DataGr = New System.Windows.Forms.DataGridView()
        Me.Dato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Resultado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(12, 12)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(491, 332)
        Me.TabC.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TCodigo)
        Me.TabPage1.Controls.Add(Me.LLongitud)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.LDC)
        Me.TabPage1.Controls.Add(Me.LCodigo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(483, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Un código"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(153, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "caracteres"
        '
        'TCodigo
        '
        Me.TCodigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodigo.Location = New System.Drawing.Point(6, 35)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(426, 20)
        Me.TCodigo.TabIndex = 0
        '
        'LLongitud
        '
        Me.LLongitud.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLongitud.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLongitud.Location = New System.Drawing.Point(92, 95)
        Me.LLongitud.Name = "LLongitud"
        Me.LLongitud.Size = New System.Drawing.Size(55, 24)
        Me.LLongitud.TabIndex = 6
        Me.LLongitud.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(436, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DC"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Longitud total"
        '
        'LDC
        '
        Me.LDC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDC.Location = New System.Drawing.Point(436, 34)
        Me.LDC.Name = "LDC"
        Me.LDC.Size = New System.Drawing.Size(40, 24)
        Me.LDC.TabIndex = 3
        Me.LDC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LCodigo
        '
        Me.LCodigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodigo.Location = New System.Drawing.Point(6, 63)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.Size = New System.Drawing.Size(470, 24)
        Me.LCodigo.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BPegar)
        Me.TabPage2.Controls.Add(Me.BActualizar)
        Me.TabPage2.Controls.Add(Me.DataGr)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(483, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Varios códigos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BPegar
        '
        Me.BPegar.Location = New System.Drawing.Point(6, 9)
        Me.BPegar.Name = "BPegar"
        Me.BPegar.Size = New System.Drawing.Size(97, 23)
        Me.BPegar.TabIndex = 10
        Me.BPegar.Text = "Pegar datos"
        Me.BPegar.UseVisualStyleBackColor = True
        '
        'BActualizar
        '
        Me.BActualizar.Location = New System.Drawing.Point(118, 9)
        Me.BActualizar.Name = "BActualizar"
        Me.BActualizar.Size = New System.Drawing.Size(144, 23)
        Me.BActualizar.TabIndex = 9
        Me.BActualizar.Text = "Calcular códigos EAN"
        Me.BActualizar.UseVisualStyleBackColor = True
        '
        'DataGr
        '
        Me.DataGr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dato, Me.Resultado})
        Me.DataGr.Location = New System.Drawing.Point(6, 38)
        Me.DataGr.Name = "DataGr"
        Me.DataGr.Size = New System.Drawing.Size(471, 262)
        Me.DataGr.TabIndex = 0
        '
        'Dato
        '
        Me.Dato.HeaderText = "Datos"
        Me.Dato.Name = "Dato"
        Me.Dato.Width = 200
        '
        'Resultado
        '
        Me.Resultado.HeaderText = "Resultado"
        Me.Resultado.Name = "Resultado"
        Me.Resultado.ReadOnly = True
        Me.Resultado.Width = 200
        '
        'FCodigosEan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 356)
        Me.Controls.Add(Me.TabC)
        Me.MinimizeBox = False
        Me.Name = "FCodigosEan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo de dígitos de control en códigos EAN"
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabC As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TCodigo As TextBox
    Friend WithEvents LLongitud As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LDC As Label
    Friend WithEvents LCodigo As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents BPegar As Button
    Friend WithEvents BActualizar As Button
    Friend WithEvents DataGr As DataGridView
    Friend WithEvents Dato As DataGridViewTextBoxColumn
    Friend WithEvents Resultado As DataGridViewTextBoxColumn
End Class
